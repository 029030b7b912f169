' Builds RTF calculation notes for rainwater drainage and writes each one to a file in the
' Aff.msgResult folder. Calcul_EP_Gouttiere sizes gutters and valley gutters. It takes a plan roof
' area, or derives one from the sloped area and angle, and caps it at 1000 m². From that area it
' derives a design flow and calls Calcul_Collecteur_Separatif once per slope.
' Calcul_Descente_Tuile runs the same header and area steps, then reads the downpipe diameters
' from a stepped area table. Both methods take the editor, site and output folder from the shared
' Aff object and build the file name from Mise_en_Forme(Now). Tab_EP_Couv writes one row of a
' two-column slope/section table into a writer passed by the caller.
Option Explicit On
Option Infer Off
Imports System.Math
Partial Module code_calcul

#Region "Pluviale"

#Region "Gouttière"

    ''' <summary>
    ''' Sizes a gutter for a roof area and returns three minimum sections in cm² (half-round,
    ''' rectangular/trapezoidal, triangular), the flow in L/min and the note's file name. When
    ''' Pente_Impose is True, only the given slope in mm/m is computed. Otherwise the default 10
    ''' mm/m slope sets the outputs, and a table covering eight fixed slopes goes into the note.
    ''' </summary>
    Public Sub Calcul_EP_Gouttiere(ByVal SurfPlan As Double, ByVal SurfBrute As Double, ByVal PenteCouv As Double, ByVal PenteConduit As Double,
                                   ByVal Pente_Impose As Boolean,
                                   ByRef Gout_Cir As Double, ByRef Gout_Rect As Double, ByRef Gout_Trian As Double, ByRef debit As Double,
                                   ByRef Note_de_Calcul As String, ByRef Verif As Boolean)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '       Déclaration des variables locales
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim s1 As Double
        ' Both arrays have indices 0 to 8, matching the nine entries of Pente. Index 0 is the
        ' working slope; ligne gets the value printed in the velocity column.
        Dim S_mini(8) As Double
        Dim ligne(8) As Double
        Dim PerimeteToiture As Double
        Dim Resultat As String

        ' The RTF text builds up in memory in sw. Both exit paths call rtf.Generate() before
        ' reading sw.ToString() and writing the file.
        Dim sw As New IO.StringWriter
        Dim rtf As New To_Rtf.RtfAnsiTextWriter(
            sw, New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '               Ligne de commande
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        rtf.Bold = True
        rtf.FontSize = 16
        rtf.Underline = True
        rtf.WriteString("Note de calcul de dimensionnement de gouttières et chéneaux")
        rtf.NewLine()
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewParagraph()

        'Gestion de l'objet de la demande de prix
        'Chapitre : Affaire
        rtf.WriteString("Note de calcul du : ")
        Resultat = Mise_en_Forme(Now)
        rtf.WriteString(Resultat)
        rtf.NewLine()
        rtf.WriteString("Rédacteur : " & Aff.Redacteur)
        rtf.NewLine()
        rtf.WriteString("Chantier : " & Aff.Chantier)
        rtf.NewLine()
        rtf.WriteString("Logiciel : Calculette Plomberie version " & My.Application.Info.Version.ToString)
        rtf.NewLine()
        rtf.NewLine()

        'Hypothèses de départ
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("1 - Rappel des hypothèses")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False

        'Code de calculs
        rtf.NewLine()
        rtf.NewLine()
        rtf.WriteString("Code de calculs: suivant chapitre 2 - Partie II - DTU 60.11 - Octobre 1988")
        rtf.NewLine()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   Saisie de la surface plane de la couverture PlanToiture, en m²
        '           Si le code de calcul est la pente ( Option de menu )
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If SurfPlan < 1 Then
            ' A plan area below 1 m² counts as not entered. It is then derived from SurfBrute and
            ' PenteCouv, which is in radians because it goes to Tan and Cos. For example, 100 m²
            ' at 0.5 rad gives a slope of 54.6 % and a plan area of 100 × cos 0.5 = 87.8 m².
            rtf.WriteString("Surface toiture: " & SurfBrute.ToString("#,##0.0") & " m²")
            rtf.NewLine()
            rtf.WriteString("Pente de la toiture: " & (Tan(PenteCouv) * 100).ToString("#0.0") & " %")
            rtf.NewLine()
            SurfPlan = SurfBrute * Cos(PenteCouv)
        End If
        rtf.WriteString("Surface plan: " & SurfPlan.ToString("#,##0.0") & " m²")
        rtf.NewLine()
        rtf.NewLine()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '       Formule F3 du fichier XVLSVL6   du 08/05/92
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '           Calcul du débit maximal de l'ecoulement
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If SurfPlan > 1000 Then
            rtf.WriteString("Le code de calcul DTU 60.11 d'octobre 1988 n'autorise pas une " &
                            "surface plane supérieure à 1000 m². " &
                            "La suite du calcul sera établie pour une surface plane de 1000 m².")
            rtf.NewLine()
            rtf.NewLine()
            ' Later steps use the capped area. SurfPlan is ByVal, so the caller's value is
            ' unchanged.
            SurfPlan = 1000
        End If

        'Section de la gouttière
        rtf.NewLine()
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("2 - Section de gouttière et chéneau")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        ' After this heading, the flow is set to SurfPlan × 3 / 60000 m³/s, which is 3 L/min per
        ' m² of plan area; 100 m² gives 0.005 m³/s.
        rtf.NewLine()

        'Formule F3 : en m3/s
        debit = SurfPlan * 3 / 60000

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '               Dimensionnement de la gouttière
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Pente_Impose And PenteConduit < 1.0 Then
            ' A requested slope under 1 mm/m is replaced by 10 mm/m after a warning. When no slope
            ' is requested, 10 mm/m is used directly.
            MsgBox("Note de calcul incomplète." & System.Environment.NewLine & "Edition sur valeur par défaut.", MsgBoxStyle.Information, "Calcul EP gouttiere")
            PenteConduit = 10  'mm/m valeur par défaut
        ElseIf Pente_Impose = False Then
            PenteConduit = 10  'mm/m
        End If

        ' Converts mm/m to m/m (10 → 0.01). In the Pente array that follows, index 0 holds this
        ' slope and indices 1 to 8 hold fixed slopes from 1 to 20 mm/m.
        PenteConduit = PenteConduit / 1000

        'Code de calculs: page C3 Jander - DIETERICHS
        Dim Pente() As Double = {PenteConduit, 0.001, 0.002, 0.003, 0.005, 0.007, 0.01, 0.015, 0.02}

        'Parmètres à saisir
        'Périmétre utile maximal de la gouttière (en rapport avec l'incidence du vent)
        'Code de calculs: page C2 Jander - DIETERICHS
        PerimeteToiture = 0.38
        ' Each slope gets its own section and velocity computed for the same flow and a fixed
        ' useful perimeter of 0.38. With an imposed slope, the loop stops after index 0, so
        ' indices 1 to 8 are never filled.
        Dim codeur As Integer
        For codeur = 0 To 8
            'Calcul de la section minimale S_mini du gouttière en fonction de Debit,
            'Pente, Perimetretoiture
            Calcul_Collecteur_Separatif(PerimeteToiture, Pente(codeur), debit, S_mini(codeur), s1, ligne(codeur))
            ' A negative s1 from the collector routine stops the whole calculation. The partial
            ' note is still written, Verif is set False, and Note_de_Calcul holds only the file
            ' name, not the folder path as on the normal path.
            If s1 < 0 Then
                MessageBox.Show("Défaut dans les données - Exécution arrêtée.",
                                "Calcul EP gouttière",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Note_de_Calcul = "Ndc_EP_" & Mise_en_Forme(Now) & ".rtf"
                rtf.Generate()
                Resultat = sw.ToString()
                System.IO.File.WriteAllText(
                    Aff.msgResult & "\" & Note_de_Calcul,
                    Resultat)
                Verif = False
                Exit Sub
            End If
            If Pente_Impose = True Then
                Exit For
            End If
        Next codeur

        'Récupération résultat et conversion en L/min
        debit = debit * 1000 * 60
        ' debit has just been turned from m³/s into L/min (× 1000 × 60); this line rounds it up to
        ' one decimal. 0.005 m³/s gives 300 L/min, then Fix(3000) + 1 = 3001, so 300.1. An exact
        ' value still gains 0.1.
        debit = (Fix(debit * 10) + 1) / 10

        If Pente_Impose Then
            'Section gouttière
            S_mini(0) = S_mini(0) * 1000 + 1
            ' The code treats S_mini(0) as a diameter, scaling it by 1000, adding 1, truncating
            ' and dividing by 10. For example, 0.0853 becomes 85.3 + 1 = 86.3, then 86, then 8.6.
            S_mini(0) = Fix(S_mini(0)) / 10
            'Conversion en cm2, diamétre puis surface sachant que ce sont
            'des gouttières semi-circulaires
            Gout_Cir = PI * S_mini(0) ^ 2 / 4
            ' The full-circle area is halved because the gutter is half-round. For a diameter of
            ' 8.6: π × 8.6² / 4 = 58.09, halved to 29.04 cm².
            Gout_Cir = Gout_Cir / 2
            'Section mini des autres types de gouttière
            Gout_Rect = Gout_Cir * 1.1
            ' The other shapes use fixed multipliers of the half-round section: 29.04 gives 31.95
            ' (× 1.1) and 34.85 (× 1.2).
            Gout_Trian = Gout_Cir * 1.2

            'Arrondi entier supérieur
            Gout_Cir = Fix(Gout_Cir) + 1
            ' Rounding up to the next whole cm² turns 29.04, 31.95 and 34.85 into 30, 32 and 35.
            ' An exact whole number also gains 1.
            Gout_Rect = Fix(Gout_Rect) + 1
            Gout_Trian = Fix(Gout_Trian) + 1

            ' PenteConduit is now in m/m, so it is multiplied back by 1000 for display in mm/m.
            rtf.WriteString("Pente appliquée à la gouttière: " &
                            (1000 * PenteConduit).ToString("#,##0") & " mm/m")
            rtf.NewLine()
            rtf.NewLine()
            rtf.WriteString("Section minimale de la gouttière/cheneau de type: ")
            rtf.NewLine()
            rtf.WriteString(" - demi-circulaire: " & Gout_Cir.ToString("#,##0.0") & " cm²")
            rtf.NewLine()
            rtf.WriteString(" - rectangulaire/trapézoidale: " & Gout_Rect.ToString("#,##0.0") & " cm²")
            rtf.NewLine()
            rtf.WriteString(" - triangulaire: " & Gout_Trian.ToString("#,##0.0") & " cm²")
            rtf.NewLine()
            rtf.NewLine()

            'Calcul débit
            rtf.FontSize = 12
            rtf.Bold = True
            rtf.Underline = True
            rtf.WriteString("3 - Débit")
            rtf.Bold = False
            rtf.FontSize = 10
            rtf.Underline = False
            rtf.NewLine()
            rtf.NewLine()
            rtf.WriteString("débit: " & debit.ToString("#,##0.0") & " L/mn")
            rtf.NewLine()
        Else
            ' Without an imposed slope, the note shows a table with a header row and then one row
            ' for each fixed slope at indices 1 to 8.
            rtf.NewParagraph()
            rtf.FontSize = 8
            rtf.BeginRow(70, 70, 70, 70, 70)
            rtf.DeclareCell(1500, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Pente (mm/m)")
            rtf.EndCell()
            rtf.DeclareCell(1500, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Débit (L/mn)")
            rtf.EndCell()
            rtf.DeclareCell(2500, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Section gouttière (cm²)")
            rtf.EndCell()
            rtf.DeclareCell(2500, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Vitesse ecoulement (m/s)")
            rtf.EndCell()
            rtf.EndRow()
            Dim j As Integer
            ' The flow column repeats the same debit on every row, because the flow depends only
            ' on the area. Only the section and velocity vary with slope.
            For j = 1 To 8
                rtf.BeginRow(70, 70, 70, 70, 70)
                rtf.DeclareCell(1500, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((1000 * Pente(j)).ToString("#0.0"))
                rtf.EndCell()
                rtf.DeclareCell(1500, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString(debit.ToString("##0.0"))
                rtf.EndCell()
                ' Uses the same diameter rounding and half-round area as the imposed-slope branch,
                ' but without rounding up to a whole cm². Gout_Cir is overwritten on every row.
                S_mini(j) = S_mini(j) * 1000 + 1
                S_mini(j) = Fix(S_mini(j)) / 10
                'Conversion en cm2
                Gout_Cir = PI * S_mini(j) ^ 2 / 4
                Gout_Cir = Gout_Cir / 2
                rtf.DeclareCell(2500, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString(Gout_Cir.ToString("#,##0.0"))
                rtf.EndCell()
                rtf.DeclareCell(2500, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString(ligne(j).ToString("##0.0"))
                rtf.EndCell()
                rtf.EndRow()
            Next
            'Section gouttière
            S_mini(0) = S_mini(0) * 1000 + 1
            ' The returned sections are recomputed from index 0, which holds the 10 mm/m default,
            ' after the table rows overwrote Gout_Cir. In this branch the three values stay
            ' unrounded.
            S_mini(0) = Fix(S_mini(0)) / 10
            'Conversion en cm2
            Gout_Cir = PI * S_mini(0) ^ 2 / 4
            Gout_Cir = Gout_Cir / 2
            'Section mini gouttière rectangulaire et triangulaire
            Gout_Rect = Gout_Cir * 1.1
            Gout_Trian = Gout_Cir * 1.2
        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '       Edition de la note de calcul
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        Note_de_Calcul = Aff.msgResult & "\Ndc_EP_" & Mise_en_Forme(Now) & ".rtf"
        ' On the normal path Note_de_Calcul gets the full path, folder included, before the
        ' document is generated and written.
        rtf.Generate()
        Resultat = sw.ToString()
        System.IO.File.WriteAllText(
            Note_de_Calcul,
            Resultat)

    End Sub

    ''' <summary>
    ''' Writes one row into the caller's writer, wrapped in its own group at font size 8. When i is
    ''' 1, a header row comes first, so calling with i = 1, 2, … builds a single table. PenteConduit
    ''' is expected in m/m, and both values are shown multiplied by 1000.
    ''' </summary>
    Private Sub Tab_EP_Couv(ByVal i As Integer, ByVal PenteConduit As Double, ByVal Gout_Cir As Double, ByRef rtf As To_Rtf.RtfAnsiTextWriter)
        rtf.WriteStartGroup()
        rtf.FontSize = 8
        If i = 1 Then
            rtf.BeginRow(70, 70, 70, 70, 70)
            rtf.DeclareCell(1000, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Pente du conduit (mm/m)")
            rtf.EndCell()
            rtf.DeclareCell(1000, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Section gouttière demi-circulaire (cm²)")
            rtf.EndCell()
            rtf.EndRow()
        End If
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(1000, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString((PenteConduit * 1000).ToString("##0.0"))
        rtf.EndCell()
        rtf.DeclareCell(1000, -16777216, To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString((Gout_Cir * 1000).ToString("##0.0"))
        rtf.EndCell()
        rtf.EndRow()
        rtf.WriteEndGroup()
    End Sub

#End Region

#Region "Descente"

    ''' <summary>
    ''' Picks the minimum downpipe diameters in mm for a plan roof area, one for a cylindrical
    ''' outlet and one for a wide cone or hopper. It writes the note and returns its full path in
    ''' note_de_calcul.
    ''' </summary>
    Public Sub Calcul_Descente_Tuile(ByVal SurfPlan As Double, ByRef SurfBrute As Double, ByVal PenteCouv As Double, ByRef Desc_Cyl As Integer, ByRef Desc_Cuv As Integer, ByRef note_de_calcul As String, ByRef Verif As Boolean, ByVal Editeur As Boolean)

        Dim resultat As String

        Dim sw As New IO.StringWriter
        Dim rtf As New To_Rtf.RtfAnsiTextWriter(
            sw, New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '               Ligne de commande
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        rtf.Bold = True
        rtf.FontSize = 16
        rtf.Underline = True
        rtf.WriteString("Note de calcul de dimensionnement de descente EP")
        rtf.NewLine()
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewParagraph()

        'Gestion de l'objet de la demande de prix
        'Chapitre : Affaire
        rtf.WriteString("Note de calcul du : ")
        resultat = Mise_en_Forme(Now)
        rtf.WriteString(resultat)
        rtf.NewLine()
        rtf.WriteString("Rédacteur : " & Aff.Redacteur)
        rtf.NewLine()
        rtf.WriteString("Chantier : " & Aff.Chantier)
        rtf.NewLine()
        rtf.WriteString("Logiciel : Calculette Plomberie version " & My.Application.Info.Version.ToString)
        rtf.NewLine()
        rtf.NewLine()

        'Hypothèses de départ
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("1 - Rappel des hypothèses")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False

        'Code de calculs
        rtf.NewLine()
        rtf.NewLine()
        rtf.WriteString("Code de calculs: suivant chapitre 3,1 - Partie II - DTU 60.11 - Octobre 1988")
        rtf.NewLine()
        rtf.WriteString("Couverture ne comportant pas un revètement d'étanchéité")
        rtf.NewLine()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   Saisie de la surface plane de la couverture PlanToiture, en m²
        '           Si le code de calcul est la pente ( Option de menu )
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If SurfPlan < 1 Then
            rtf.WriteString("Surface toiture: " & SurfBrute.ToString("#,##0.0") & " m²")
            rtf.NewLine()
            rtf.WriteString("Pente de la toiture: " & (Tan(PenteCouv) * 100).ToString("#0.0") & " %")
            rtf.NewLine()
            ' Follows the same rule as the gutter note: a plan area under 1 m² is derived from the
            ' sloped area and the angle in radians.
            SurfPlan = SurfBrute * Math.Cos(PenteCouv)
        End If
        rtf.WriteString("Surface plan: " & SurfPlan.ToString("#,##0.0") & " m²")
        rtf.NewLine()
        rtf.NewLine()

        If SurfPlan > 1000 Then
            rtf.WriteString("Le code de calcul DTU 60.11 d'octobre 1988 n'autorise pas une " &
                            "surface plane supérieure à 1000 m². " &
                            "La suite du calcul sera établie pour une surface plane de 1000 m².")
            rtf.NewLine()
            rtf.NewLine()
            ' The cap keeps SurfPlan inside the table below, whose last bound is 1000.
            SurfPlan = 1000
        End If

        'Calcul diamètre minimal descente
        rtf.NewLine()
        rtf.FontSize = 12
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("2 - Diamètre intérieur du tuyau de descente")
        rtf.Bold = False
        rtf.FontSize = 10
        rtf.Underline = False
        rtf.NewLine()
        rtf.NewLine()

        ' Each case is an upper bound on the plan area in m², and the first bound at or above
        ' SurfPlan wins. Up to 287 m² both diameters are equal; above that the cone or hopper
        ' diameter is smaller. For example, 300 m² falls under 314, giving 200 mm cylindrical and
        ' 170 mm cone.
        Select Case SurfPlan
            Case Is <= 40
                Desc_Cyl = 60
                Desc_Cuv = 60
            Case Is <= 55
                Desc_Cyl = 70
                Desc_Cuv = 70
            Case Is <= 71
                Desc_Cyl = 80
                Desc_Cuv = 80
            Case Is <= 91
                Desc_Cyl = 90
                Desc_Cuv = 90
            Case Is <= 113
                Desc_Cyl = 100
                Desc_Cuv = 100
            Case Is <= 136
                Desc_Cyl = 110
                Desc_Cuv = 110
            Case Is <= 161
                Desc_Cyl = 120
                Desc_Cuv = 120
            Case Is <= 190
                Desc_Cyl = 130
                Desc_Cuv = 130
            Case Is <= 220
                Desc_Cyl = 140
                Desc_Cuv = 140
            Case Is <= 253
                Desc_Cyl = 150
                Desc_Cuv = 150
            Case Is <= 287
                Desc_Cyl = 160
                Desc_Cuv = 160
            Case Is <= 314
                Desc_Cyl = 200
                Desc_Cuv = 170
            Case Is <= 324
                Desc_Cyl = 210
                Desc_Cuv = 170
            Case Is <= 346
                Desc_Cyl = 210
                Desc_Cuv = 180
            Case Is <= 363
                Desc_Cyl = 220
                Desc_Cuv = 180
            Case Is <= 380
                Desc_Cyl = 220
                Desc_Cuv = 190
            Case Is <= 406
                Desc_Cyl = 230
                Desc_Cuv = 190
            Case Is <= 415
                Desc_Cyl = 230
                Desc_Cuv = 200
            Case Is <= 449
                Desc_Cyl = 240
                Desc_Cuv = 200
            Case Is <= 452
                Desc_Cyl = 240
                Desc_Cuv = 210
            Case Is <= 490
                Desc_Cyl = 250
                Desc_Cuv = 210
            Case Is <= 494
                Desc_Cyl = 260
                Desc_Cuv = 210
            Case Is <= 530
                Desc_Cyl = 260
                Desc_Cuv = 220
            Case Is <= 543
                Desc_Cyl = 270
                Desc_Cuv = 220
            Case Is <= 570
                Desc_Cyl = 270
                Desc_Cuv = 230
            Case Is <= 593
                Desc_Cyl = 280
                Desc_Cuv = 230
            Case Is <= 615
                Desc_Cyl = 280
                Desc_Cuv = 240
            Case Is <= 646
                Desc_Cyl = 290
                Desc_Cuv = 240
            Case Is <= 660
                Desc_Cyl = 290
                Desc_Cuv = 250
            Case Is <= 700
                Desc_Cyl = 300
                Desc_Cuv = 250
            Case Is <= 755
                Desc_Cyl = 310
                Desc_Cuv = 260
            Case Is <= 758
                Desc_Cyl = 320
                Desc_Cuv = 260
            Case Is <= 805
                Desc_Cyl = 320
                Desc_Cuv = 270
            Case Is <= 815
                Desc_Cyl = 330
                Desc_Cuv = 270
            Case Is <= 855
                Desc_Cyl = 330
                Desc_Cuv = 280
            Case Is <= 880
                Desc_Cyl = 340
                Desc_Cuv = 280
            Case Is <= 908
                Desc_Cyl = 340
                Desc_Cuv = 290
            Case Is <= 945
                Desc_Cyl = 350
                Desc_Cuv = 290
            Case Is <= 960
                Desc_Cyl = 350
                Desc_Cuv = 300
            Case Is <= 1000
                Desc_Cyl = 360
                Desc_Cuv = 300
        End Select

        ' Only the diameters from the table are written here; no flow or section is computed for
        ' downpipes.
        rtf.WriteString("Tuyau raccordé au chéneau ou à la gouttière par un moignon cylindrique - diamètre minimal: " & Desc_Cyl.ToString("#") & " mm")
        rtf.NewLine()
        rtf.WriteString("Tuyau raccordé par un large cône ou une cuvette - diamètre minimal: " & Desc_Cuv.ToString("#") & " mm")
        rtf.NewLine()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        '       Edition de la note de calcul
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        note_de_calcul = Aff.msgResult & "\Ndc_EP_" & Mise_en_Forme(Now) & ".rtf"
        ' The RTF is generated into sw first, then written to the path in note_de_calcul.
        rtf.Generate()
        resultat = sw.ToString()
        System.IO.File.WriteAllText(
            note_de_calcul,
            resultat)
    End Sub

#End Region

#End Region

End Module
