' Sizes rainwater pipework and records each result as an RTF calculation note.
' Calcul_Regroup_Descente turns a roof area into a flow of 3 L/min per m² and then picks a
' downpipe diameter. The flag Etancheite decides the source of that diameter: without it the flow
' goes to the Diam_SU_5 table, and with it the plan area goes to the Diam_Acier_Bois table.
' Calcul_Collecteur_EP converts the same kind of flow to m³/s and asks Calcul_Collecteur_Unitaire
' for a collector diameter and velocity, either at one imposed slope or at each slope from 1% to
' 5%, and tabulates them. Both public routines build the note in a StringWriter through an
' RtfAnsiTextWriter. They save it in the Aff.msgResult folder only when Editeur is set, except
' that a failed collector computation always saves its partial note.
Option Strict Off
Option Explicit On

Imports System.Math
Imports To_Rtf
Imports VB = Microsoft.VisualBasic

Partial Module code_calcul
    ''' <summary>
    ''' Returns two diameters from the plan area in m², taking the first band whose upper limit is
    ''' not below SurfPlan. For example, 50 m² fails &lt;=47 and matches &lt;=53, giving Desc_Cyl =
    ''' 100 and Desc_Cuv = 90. Any value at or under 33, including zero or negative, falls in the
    ''' first band. Above 1000 no case matches and both ByRef arguments keep whatever the caller
    ''' passed in, which is why Calcul_Regroup_Descente caps the area at 1000 before calling.
    ''' </summary>
    Private Sub Diam_Acier_Bois(ByVal SurfPlan As Double, ByRef Desc_Cyl As Integer, ByRef Desc_Cuv As Integer)
        Select Case SurfPlan
            Case Is <= 33
                Desc_Cyl = 80
                Desc_Cuv = 70
            Case Is <= 37
                Desc_Cyl = 90
                Desc_Cuv = 70
            Case Is <= 43
                Desc_Cyl = 90
                Desc_Cuv = 80
            Case Is <= 47
                Desc_Cyl = 100
                Desc_Cuv = 80
            Case Is <= 53
                Desc_Cyl = 100
                Desc_Cuv = 90
            Case Is <= 61
                Desc_Cyl = 110
                Desc_Cuv = 90
            Case Is <= 63
                Desc_Cyl = 110
                Desc_Cuv = 90
            Case Is <= 75
                Desc_Cyl = 120
                Desc_Cuv = 100
            Case Is <= 88
                Desc_Cyl = 130
                Desc_Cuv = 110
            Case Is <= 91
                Desc_Cyl = 140
                Desc_Cuv = 110
            Case Is <= 103
                Desc_Cyl = 140
                Desc_Cuv = 120
            Case Is <= 107
                Desc_Cyl = 150
                Desc_Cuv = 120
            Case Is <= 118
                Desc_Cyl = 150
                Desc_Cuv = 130
            Case Is <= 127
                Desc_Cyl = 160
                Desc_Cuv = 130
            Case Is <= 134
                Desc_Cyl = 160
                Desc_Cuv = 140
            Case Is <= 147
                Desc_Cyl = 170
                Desc_Cuv = 140
            Case Is <= 151
                Desc_Cyl = 170
                Desc_Cuv = 150
            Case Is <= 168
                Desc_Cyl = 180
                Desc_Cuv = 150
            Case Is <= 169
                Desc_Cyl = 180
                Desc_Cuv = 160
            Case Is <= 189
                Desc_Cyl = 190
                Desc_Cuv = 160
            Case Is <= 191
                Desc_Cyl = 200
                Desc_Cuv = 160
            Case Is <= 209
                Desc_Cyl = 200
                Desc_Cuv = 170
            Case Is <= 216
                Desc_Cyl = 210
                Desc_Cuv = 170
            Case Is <= 230
                Desc_Cyl = 210
                Desc_Cuv = 180
            Case Is <= 242
                Desc_Cyl = 220
                Desc_Cuv = 180
            Case Is <= 253
                Desc_Cyl = 220
                Desc_Cuv = 190
            Case Is <= 270
                Desc_Cyl = 230
                Desc_Cuv = 190
            Case Is <= 277
                Desc_Cyl = 230
                Desc_Cuv = 200
            Case Is <= 300
                Desc_Cyl = 240
                Desc_Cuv = 200
            Case Is <= 302
                Desc_Cyl = 240
                Desc_Cuv = 210
            Case Is <= 327
                Desc_Cyl = 250
                Desc_Cuv = 210
            Case Is <= 329
                Desc_Cyl = 260
                Desc_Cuv = 210
            Case Is <= 362
                Desc_Cyl = 260
                Desc_Cuv = 220
            Case Is <= 394
                Desc_Cyl = 260
                Desc_Cuv = 230
            Case Is <= 400
                Desc_Cyl = 260
                Desc_Cuv = 240
            Case Is <= 466
                Desc_Cyl = 270
                Desc_Cuv = 250
            Case Is <= 472
                Desc_Cyl = 270
                Desc_Cuv = 260
            Case Is <= 550
                Desc_Cyl = 280
                Desc_Cuv = 260
            Case Is <= 570
                Desc_Cyl = 290
                Desc_Cuv = 260
            Case Is <= 625
                Desc_Cyl = 290
                Desc_Cuv = 270
            Case Is <= 680
                Desc_Cyl = 300
                Desc_Cuv = 270
            Case Is <= 700
                Desc_Cyl = 300
                Desc_Cuv = 280
            Case Is <= 755
                Desc_Cyl = 310
                Desc_Cuv = 280
            Case Is <= 785
                Desc_Cyl = 320
                Desc_Cuv = 280
            Case Is <= 805
                Desc_Cyl = 320
                Desc_Cuv = 290
            Case Is <= 855
                Desc_Cyl = 330
                Desc_Cuv = 290
            Case Is <= 890
                Desc_Cyl = 340
                Desc_Cuv = 290
            Case Is <= 908
                Desc_Cyl = 340
                Desc_Cuv = 300
            Case Is <= 960
                Desc_Cyl = 350
                Desc_Cuv = 300
            ' Last band; it ends at the same 1000 m² that the caller uses as its cap, so a capped
            ' area always lands here or lower.
            Case Is <= 1000
                Desc_Cyl = 360
                Desc_Cuv = 300
        End Select
    End Sub

    ''' <summary>
    ''' SurfPlan and SurfBrute are in m², and a SurfPlan below 1 means no plan area was given.
    ''' PenteCouv is an angle in radians, since it goes straight into Tan and Cos. Results come back
    ''' by reference: Desc_Cyl in mm, Debit in L/min and, when Editeur is true, note_de_calcul as
    ''' the full path of the saved RTF file.
    ''' </summary>
    Public Sub Calcul_Regroup_Descente(ByVal SurfPlan As Double, ByVal SurfBrute As Double, ByVal PenteCouv As Double, ByVal Etancheite As Boolean, ByRef Desc_Cyl As Integer, ByRef Debit As Double, ByVal Editeur As Boolean, ByRef note_de_calcul As String, ByRef Verif As Boolean)
        '---------------------------------------------------------------------
        '- Dimensionnement du réseau de collecte des eaux pluviales
        '---------------------------------------------------------------------

        Dim ligne As String
        Dim str_sortie As New System.IO.StringWriter
        ' Each heading switches Bold, FontSize and Underline on, writes, then switches back to
        ' plain 10 pt. Later text inherits whatever state was last set, so a new section must
        ' restore it the same way.
        Dim w As New RtfAnsiTextWriter(str_sortie, New Font(FontFamily.GenericSerif, 12))
        w.Bold = True
        w.FontSize = 16
        w.Underline = True
        w.WriteString("Note de calcul de dimensionnement de regroupement des descentes EP")
        w.NewLine()
        w.Bold = False
        w.FontSize = 10
        w.Underline = False
        w.NewParagraph()
        '
        w.WriteString("Note de calcul du : ")
        ' The file name further down calls Mise_en_Forme again with a fresh DateTime.Now, so the
        ' printed time and the name come from two separate readings of the clock.
        ligne = Mise_en_Forme(System.DateTime.Now)
        w.WriteString(ligne)
        w.NewLine()
        w.WriteString("Rédacteur : " & Aff.Redacteur)
        w.NewLine()
        w.WriteString("Chantier : " & Aff.Chantier)
        w.NewLine()
        w.WriteString("Logiciel : Calculette Plomberie version " + My.Application.Info.Version.ToString())
        w.NewLine()
        '
        w.NewLine()
        '---------------------------------------------------------------------
        '- Rappel des données
        '---------------------------------------------------------------------
        w.FontSize = 12
        w.Bold = True
        w.Underline = True
        w.WriteString("1 - Rappel des hypothèses")
        w.Bold = False
        w.FontSize = 10
        w.Underline = False
        w.NewLine()
        w.NewLine()
        w.WriteString("Code de calculs: suivant chapitre 5 - Partie II - DTU 60.11 - Octobre 1988")
        w.NewLine()
        If Not Etancheite Then
            w.WriteString("Couverture ne comportant pas un revètement d'étanchéité")
            w.NewLine()
        Else
            w.WriteString("Couverture comportant un revètement d'étanchéité")
            w.NewLine()
        End If
        ' A plan area under 1 m² is projected from the gross roof area. For example, 100 m² at
        ' PenteCouv = 0.3 rad gives 100 × cos 0.3 ≈ 95.5 m², and the slope is printed as tan 0.3 ×
        ' 100 ≈ 30.9 %.
        If SurfPlan < 1 Then
            w.WriteString("Surface toiture: " & SurfBrute.ToString("#,##0.0") & " m²")
            w.NewLine()
            w.WriteString("Pente de la toiture: " & (Tan(PenteCouv) * 100).ToString("#0.0") & " %")
            w.NewLine()
            SurfPlan = SurfBrute * Cos(PenteCouv)
        End If
        w.WriteString("Surface plan: " & SurfPlan.ToString("#,##0.0") & " m²")
        w.NewLine()
        w.NewLine()
        ' Clamping keeps Diam_Acier_Bois inside its bands and limits the flow to 3000 L/min, which
        ' is 50 L/s and falls in the 191 mm band of Diam_SU_5.
        If SurfPlan > 1000.0# Then
            w.WriteString("Le code de calcul DTU 60.11 d'octobre 1988 n'autorise pas une surface plane supérieure à 1000 m². La suite du calcul sera établie pour une surface plane de 1000 m².")
            w.NewLine()
            w.NewLine()
            SurfPlan = 1000.0#
        End If
        w.NewLine()
        '---------------------------------------------------------------------
        '- Surface plane desservie - diamètre intérieur des descentes - EP
        '---------------------------------------------------------------------
        w.FontSize = 12
        w.Bold = True
        w.Underline = True
        w.WriteString("2 - Diamètre intérieur du tuyau de descente")
        w.Bold = False
        w.FontSize = 10
        w.Underline = False
        w.NewLine()
        w.NewLine()
        ' Debit must be set before the lookup because the case without waterproofing sizes from
        ' flow, not area. Example: 100 m² gives 300 L/min, which Diam_SU_5 turns into 5 L/s and 84
        ' mm.
        Debit = SurfPlan * 3.0# ' 3 L/m/min correspond à la quantité de pluie - intensité oragreuse : 180 L/m/h (SNF.xls)
        Select Case Etancheite
            Case False '- pour des couvertures ne comportant pas de revêtement d'étanchéité:
                Diam_SU_5(Debit, Desc_Cyl)
            Case True ' - pour des couvertures comportant un revêtement d'étanchéité:
                ' A literal 0 is passed for the ByRef Desc_Cuv, so only Desc_Cyl comes back from
                ' the area table.
                Call Diam_Acier_Bois(SurfPlan, Desc_Cyl, 0)
        End Select

        ' Desc_Cyl is printed as whole millimetres, the unit both lookup tables return.
        w.WriteString("Diamètre intérieur : " & Desc_Cyl.ToString("#,##0") & " mm")
        w.NewLine()
        w.NewLine()
        '---------------------------------------------------------------------
        '- Débit EP
        '---------------------------------------------------------------------
        w.FontSize = 12
        w.Bold = True
        w.Underline = True
        w.WriteString("3 - Débit")
        w.Bold = False
        w.FontSize = 10
        w.Underline = False
        w.NewLine()
        w.NewLine()
        ' Unlike the collector note, this flow is printed as computed, without rounding up to the
        ' next tenth.
        w.WriteString("débit: " & Debit.ToString("#,##0.0") & " L/mn")
        w.NewLine()
        '
        '---------------------------------------------------------------------
        '- Edition de la note de calcul au 'Tableau de résultats'
        '---------------------------------------------------------------------
        If Editeur Then
            ' note_de_calcul holds the full path here. WriteAllText needs the Aff.msgResult folder
            ' to exist already.
            note_de_calcul = Aff.msgResult & "\Ndc_EP_" & Mise_en_Forme(System.DateTime.Now) & ".rtf"
            ' Generate runs before str_sortie is read, so the saved text is the finished RTF
            ' document.
            w.Generate()
            Dim sortie As String = str_sortie.ToString()
            System.IO.File.WriteAllText(note_de_calcul, sortie)
        End If
    End Sub

    ''' <summary>
    ''' Converts the flow from L/min to L/s, then returns the diameter in mm of the first band whose
    ''' limit the flow is strictly below. For example, 300 L/min becomes 5 L/s, which is not below
    ''' 4.97 but is below 6.31, giving 84 mm. A flow of 231.12 L/s or more matches no band and
    ''' leaves diam unchanged. The comparison is strict here, whereas the area table uses &lt;=.
    ''' </summary>
    Private Sub Diam_SU_5(ByVal debit As Double, ByRef diam As Integer)
        ' debit is passed ByVal, so this conversion leaves the caller's L/min value untouched.
        debit = debit / 60
        Select Case debit
            Case Is < 3.67
                diam = 69
            Case Is < 4.97
                diam = 77
            Case Is < 6.31
                diam = 84
            Case Is < 8.6
                diam = 94
            Case Is < 11.35
                diam = 104
            Case Is < 16.4
                diam = 119
            Case Is < 20.44
                diam = 129
            Case Is < 22.67
                diam = 134
            Case Is < 32.5
                diam = 153
            Case Is < 33.08
                diam = 154
            Case Is < 59.27
                diam = 191
            Case Is < 69.86
                diam = 203
            Case Is < 107.21
                diam = 238
            Case Is < 144.52
                diam = 266
            Case Is < 199.45
                diam = 300
            Case Is < 231.12
                diam = 317
        End Select
    End Sub

    ''' <summary>
    ''' Diam_Col and V_col are filled in place: index 0 when the slope is imposed, and indices 1 to
    ''' 5 otherwise, so the caller's arrays need at least six elements in that case. Diam_Col
    ''' returns metres and V_col m/s. On success Debit returns in L/min, rounded upward as shown
    ''' below. Verif is set only on failure, to False.
    ''' </summary>
    Public Sub Calcul_Collecteur_EP(ByVal SurfPlan As Double, ByVal SurfBrute As Double, ByVal PenteCouv As Double, ByVal Separatif As Boolean, _
                                    ByVal Pente_Impose As Boolean, ByVal PenteCollecteur As Double, _
                                    ByRef Diam_Col() As Double, ByRef Debit As Double, ByRef V_col() As Double, ByVal Editeur As Boolean, _
                                    ByRef note_de_calcul As String, ByRef Verif As Boolean)
        '---------------------------------------------------------------------
        '- Dimensionnement du réseau de collecte des eaux pluviales
        '---------------------------------------------------------------------

        Dim ligne As String
        Dim str_sortie As New System.IO.StringWriter
        Dim w As New RtfAnsiTextWriter(str_sortie, New Font(FontFamily.GenericSerif, 12))
        w.Bold = True
        w.FontSize = 16
        w.Underline = True
        w.WriteString("Note de calcul de dimensionnement du collecteur des descentes EP")
        w.NewLine()
        w.Bold = False
        w.FontSize = 10
        w.Underline = False
        w.NewParagraph()
        '
        w.WriteString("Note de calcul du : ")
        ligne = Mise_en_Forme(System.DateTime.Now)
        w.WriteString(ligne)
        w.NewLine()
        w.WriteString("Rédacteur : " & Aff.Redacteur)
        w.NewLine()
        w.WriteString("Chantier : " & Aff.Chantier)
        w.NewLine()
        w.WriteString("Logiciel : Calculette Plomberie version " + My.Application.Info.Version.ToString())
        w.NewLine()
        '
        w.NewLine()
        '---------------------------------------------------------------------
        '- Rappel des données
        '---------------------------------------------------------------------
        w.FontSize = 12
        w.Bold = True
        w.Underline = True
        w.WriteString("1 - Rappel des hypothèses")
        w.Bold = False
        w.FontSize = 10
        w.Underline = False
        w.NewLine()
        w.NewLine()
        w.WriteString("Code de calculs: suivant chapitre 6 - Partie II - DTU 60.11 - Octobre 1988")
        w.NewLine()
        If Not Pente_Impose Then
            w.WriteString("Pas de pente de collecteur imposée. Le calcul sera établi pour les valeurs 1%, 2%, 3%, 4% et 5% pour permettre de comparer les résultats avec les valeurs du tableau 7 de la partie 1 du DTU 60.11.")
            w.NewLine()
            ' Without an imposed slope this value only fills slot 0 of Tab_PenteCollecteur, which
            ' the 1-to-5 loop never reads.
            PenteCollecteur = 1
        Else
            ' PenteCollecteur arrives in cm/m, i.e. percent, and is divided by 100 further down to
            ' get m/m.
            w.WriteString("Pente du collecteur imposée: " & PenteCollecteur.ToString("#0.00") & " cm/m (= %)")
            w.NewLine()
        End If
        ' When both areas are under 1 m², no surface is printed and the caller's Debit in L/min is
        ' used as the flow. Otherwise the plan area drives the flow, or the gross area projected
        ' with Cos(PenteCouv) when the plan area is missing.
        If SurfPlan < 1.0# And SurfBrute < 1.0# Then

        ElseIf SurfPlan < 1.0# And SurfBrute >= 1.0# Then
            w.WriteString("Surface toiture: " & SurfBrute.ToString("#,##0.0") & " m²")
            w.NewLine()
            w.WriteString("Pente de la toiture: " & (Tan(PenteCouv) * 100).ToString("#0.0") & " %")
            w.NewLine()
            SurfPlan = SurfBrute * Cos(PenteCouv)
            w.WriteString("Surface plan: " & SurfPlan.ToString("#,##0.0") & " m²")
            w.NewLine()
        Else
            w.WriteString("Surface plan: " & SurfPlan.ToString("#,##0.0") & " m²")
            w.NewLine()
        End If
        w.NewLine()
        '---------------------------------------------------------------------
        '- Surface plane desservie - diamètre intérieur des descentes - EP
        '---------------------------------------------------------------------
        w.FontSize = 12
        w.Bold = True
        w.Underline = True
        w.WriteString("2 - Diamètre intérieur du tuyau du collecteur")
        w.Bold = False
        w.FontSize = 10
        w.Underline = False
        w.NewLine()
        w.NewLine()
        '
        w.WriteString("Calcul établi suivant la formule de Bazin avec tuyau coulant à 7/10 pleins et un coefficient de frottement égal à 0,16.")
        w.NewLine()
        w.NewLine()
        ' Pour le collecteur
        If SurfPlan < 1.0# And SurfBrute < 1.0# Then
            ' ok au dessous déjà renseigné en L/mn dans form EP
            Debit = Debit / 60000.0#
        Else
            ' Both branches give m³/s: L/min ÷ 1000 ÷ 60. For example, 100 m² gives 300 L/min,
            ' which is 0.005 m³/s.
            Debit = SurfPlan * 3.0# / 60000.0# ' 3 L/m/min correspond à la quantité de pluie - intensité oragreuse : 180 L/m/h (SNF.xls)
        End If
        ' Converts percent to m/m, e.g. 2 becomes 0.02, the same unit as the literal slopes in
        ' Tab_PenteCollecteur.
        PenteCollecteur = PenteCollecteur / 100.0#
        Dim tmp_pente As Double
        Dim i As Integer
        If Pente_Impose Then
            i = 0
            ' 0.16 is the friction coefficient named in the note above. Diam_Col(0), tmp_pente and
            ' V_col(0) are outputs. A negative tmp_pente is the failure signal that stops the run.
            Calcul_Collecteur_Unitaire(0.16, PenteCollecteur, 1.159279481, Debit, Diam_Col(i), tmp_pente, V_col(i))
            If tmp_pente < 0 Then
                MessageBox.Show("Défaut dans les données - Exécution arrêtée.", "Calcul collecteur EP", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                ' On failure the partial note is saved whatever Editeur says. note_de_calcul gets
                ' only the file name, while the write itself prefixes Aff.msgResult. The caller
                ' sees Verif = False, and Debit is left in m³/s because the routine exits before
                ' the conversion back.
                note_de_calcul = "Ndc_EP_" & Mise_en_Forme(System.DateTime.Now) & ".rtf"
                w.Generate()
                Dim sortie As String = str_sortie.ToString()
                System.IO.File.WriteAllText(Aff.msgResult & "\" & note_de_calcul, sortie)
                Verif = False
                Exit Sub
            End If
        Else
            ' Slot i holds i % as m/m, e.g. Tab_PenteCollecteur(3) = 0.03, so the loop index also
            ' serves as the printed slope.
            Dim Tab_PenteCollecteur() As Double = {PenteCollecteur, 0.01, 0.02, 0.03, 0.04, 0.05}
            For i = 1 To 5
                ' Each pass writes Diam_Col(i) and V_col(i) for slope i %. The first failing slope
                ' aborts the routine and leaves the later indices as they were.
                Calcul_Collecteur_Unitaire(0.16, Tab_PenteCollecteur(i), 1.159279481, Debit, Diam_Col(i), tmp_pente, V_col(i))
                If tmp_pente < 0 Then
                    MessageBox.Show("Défaut dans les données - Exécution arrêtée.", "Calcul collecteur EP", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                    note_de_calcul = "Ndc_EP_" & Mise_en_Forme(System.DateTime.Now) & ".rtf"
                    w.Generate()
                    Dim sortie As String = str_sortie.ToString()
                    System.IO.File.WriteAllText(Aff.msgResult & "\" & note_de_calcul, sortie)
                    Verif = False
                    Exit Sub
                End If
            Next i
        End If
        '
        Debit = Debit * 1000.0# * 60.0#
        ' Truncates to tenths, then adds one tenth, so the flow is pushed upward. For example,
        ' 123.45 × 10 = 1234.5, Fix gives 1234, plus 1 gives 1235, and ÷ 10 gives 123.5.
        Debit = (Microsoft.VisualBasic.Fix(Debit * 10.0#) + 1.0#) / 10.0#
        '
        '- Rédaction du rapport de calcul
        '-----------------------------------------------------
        w.NewParagraph()
        w.FontSize = 8
        ' Each row declares one cell before every BeginCell/EndCell pair, five per row in the same
        ' order as this header. A new column therefore needs a cell in the header and in both
        ' value branches.
        w.BeginRow(70, 70, 70, 70, 70)
        w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        w.BeginCell(True)
        w.WriteString("Pente (cm/m)")
        w.EndCell()
        w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        w.BeginCell(True)
        w.WriteString("Débit (L/mn)")
        w.EndCell()
        w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        w.BeginCell(True)
        w.WriteString("Diamètre (mm)")
        w.EndCell()
        w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        w.BeginCell(True)
        w.WriteString("Vitesse ecoulement (m/s)")
        w.EndCell()
        w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        w.BeginCell(True)
        w.WriteString("Tube PVC retenu")
        w.EndCell()
        w.EndRow()
        '
        If Pente_Impose Then
            w.BeginRow(70, 70, 70, 70, 70)
            w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            w.BeginCell(True)
            ' PenteCollecteur is in m/m at this point, so multiplying by 100 shows cm/m again.
            w.WriteString((PenteCollecteur * 100.0#).ToString("#0.0"))
            w.EndCell()
            w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            w.BeginCell(True)
            w.WriteString(Debit.ToString("##0.0"))
            w.EndCell()
            w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            w.BeginCell(True)
            ' Diam_Col is in metres, so multiplying by 1000 prints millimetres.
            w.WriteString((Diam_Col(0) * 1000).ToString("##0.0"))
            w.EndCell()
            w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            w.BeginCell(True)
            w.WriteString(V_col(0).ToString("##0.0"))
            w.EndCell()
            w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            w.BeginCell(True)
            ' libel_diametre_PVC is given metres, like Diam_Col; the column shows millimetres.
            w.WriteString(libel_diametre_PVC(Diam_Col(0)))
            w.EndCell()
            w.EndRow()
        Else
            For i = 1 To 5
                w.BeginRow(70, 70, 70, 70, 70)
                w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                w.BeginCell(True)
                ' The loop index is printed as the slope because row i was computed at i %, e.g. i
                ' = 2 prints 2.0 for 0.02.
                w.WriteString(i.ToString("#0.0"))
                w.EndCell()
                w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                w.BeginCell(True)
                ' Every row shows the same rounded flow, since only the slope changes between
                ' rows.
                w.WriteString(Debit.ToString("##0.0"))
                w.EndCell()
                w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                w.BeginCell(True)
                w.WriteString((Diam_Col(i) * 1000).ToString("##0.0"))
                w.EndCell()
                w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                w.BeginCell(True)
                w.WriteString(V_col(i).ToString("##0.0"))
                w.EndCell()
                w.DeclareCell(1000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                w.BeginCell(True)
                w.WriteString(libel_diametre_PVC(Diam_Col(i)))
                w.EndCell()
                w.EndRow()
            Next i
        End If
        w.WriteString("Le diamètre indiquée est le diamètre minimal pour satisfaire au débit demandé.")
        w.NewLine()
        w.WriteString("La vitesse indiquée est celle correspondant à une tuyauterie au diamètre minimal.")
        w.NewLine()
        '
        '---------------------------------------------------------------------
        '- Edition de la note de calcul au 'Tableau de résultats'
        '---------------------------------------------------------------------
        If Editeur Then
            ' Only here is the complete note saved. note_de_calcul then holds the full path,
            ' unlike in the failure branches.
            note_de_calcul = Aff.msgResult & "\Ndc_EP_" & Mise_en_Forme(System.DateTime.Now) & ".rtf"
            w.Generate()
            Dim sortie As String = str_sortie.ToString()
            System.IO.File.WriteAllText(note_de_calcul, sortie)
        End If

    End Sub

End Module
