' Sizes a rainwater downpipe for a roof that carries a waterproofing membrane, and writes the
' result as an RTF calculation note. Calcul_Descente_Etancheite writes a header and the
' assumptions. It works out the plan area from the gross area and the slope when no plan area is
' given, and caps it at 1000 m². It then calls one sizing routine, chosen by the first true
' material flag; that routine fills Desc_Cyl and Desc_Cuv through ByRef. The diameters, an
' optional image, the cone dimensions and a small-diameter warning are appended, and the RTF text
' is saved to a file whose path is returned in note_de_calcul. Diam_Maçonnerie and Diam_Autre are
' step tables keyed on plan area.
Imports System.IO
Imports System.Math
Partial Module code_calcul

    ''' <summary>
    ''' Desc_Cyl and Desc_Cuv keep their incoming values if none of the four material flags is True,
    ''' because no sizing routine runs then. PenteCouv is passed to Math.Tan and Math.Cos, so it is
    ''' an angle in radians.
    ''' </summary>
    Public Sub Calcul_Descente_Etancheite(ByVal SurfPlan As Double, ByRef SurfBrute As Double, ByVal PenteCouv As Double, ByVal Maçonnerie As Boolean, ByVal Acier As Boolean, ByVal Bois As Boolean, ByVal Autre As Boolean, ByRef Desc_Cyl As Integer, ByRef Desc_Cuv As Integer, ByRef note_de_calcul As String, ByRef Verif As Boolean, ByVal Editeur As Boolean)
        ' Reused twice: first for the formatted date in the header, then for the image error
        ' message.
        Dim msgErr As String

        Dim sw As New StringWriter
        ' The RTF writer sends its output into sw, which is read back as text once the note is
        ' finished; the serif 12 pt font is the writer's default.
        Dim rtf_calcul = New To_Rtf.RtfAnsiTextWriter(sw, New Font(FontFamily.GenericSerif, 12, FontStyle.Regular))
        ' Title style (bold, 16 pt, underlined), which is switched back to 10 pt plain text right
        ' after the title.
        rtf_calcul.Bold = True
        rtf_calcul.FontSize = 16
        rtf_calcul.Underline = True
        rtf_calcul.WriteString("Note de calcul de dimensionnement de descente EP")
        rtf_calcul.NewLine()
        rtf_calcul.Bold = False
        rtf_calcul.FontSize = 10
        rtf_calcul.Underline = False
        rtf_calcul.NewParagraph()
        rtf_calcul.WriteString("Note de calcul du : ")
        ' The same Mise_en_Forme(Date.Now) formatting is used again to build the output file name.
        msgErr = Mise_en_Forme(Date.Now)
        rtf_calcul.WriteString(msgErr)
        rtf_calcul.NewLine()
        rtf_calcul.WriteString("Rédacteur : " & Aff.Redacteur)
        rtf_calcul.NewLine()
        rtf_calcul.WriteString("Chantier : " & Aff.Chantier)
        rtf_calcul.NewLine()
        rtf_calcul.WriteString("Logiciel : Calculette Plomberie version " & My.Application.Info.Version.ToString)
        rtf_calcul.NewLine()
        rtf_calcul.NewLine()

        rtf_calcul.FontSize = 12
        rtf_calcul.Bold = True
        rtf_calcul.Underline = True
        rtf_calcul.WriteString("1 - Rappel des hypothèses")
        rtf_calcul.Bold = False
        rtf_calcul.FontSize = 10
        rtf_calcul.Underline = False
        rtf_calcul.NewLine()
        rtf_calcul.NewLine()
        rtf_calcul.WriteString("Code de calculs: suivant chapitre 3,2 - Partie II - DTU 60.11 - Octobre 1988")
        rtf_calcul.NewLine()
        rtf_calcul.WriteString("Couverture comportant un revètement d'étanchéité")
        rtf_calcul.NewLine()
        ' A plan area below 1 m² means no plan area was entered, so it is derived from the gross
        ' area and the slope. Example: SurfBrute = 100 and PenteCouv = 0.1 rad print a slope of
        ' 10.0 % (tan 0.1 ≈ 0.1003) and give SurfPlan ≈ 99.5 m².
        If SurfPlan < 1 Then
            rtf_calcul.WriteString("Surface toiture: " & SurfBrute.ToString("#,##0.0") & " m²")
            rtf_calcul.NewLine()
            rtf_calcul.WriteString("Pente de la toiture: " & (Tan(PenteCouv) * 100).ToString("#0.0") & " %")
            rtf_calcul.NewLine()
            ' Projects the sloped surface onto the horizontal; SurfPlan is ByVal, so the caller's
            ' value is unchanged.
            SurfPlan = SurfBrute * Cos(PenteCouv)
        End If
        rtf_calcul.WriteString("Surface plan: " & SurfPlan.ToString("#,##0.0") & " m²")
        rtf_calcul.NewLine()
        rtf_calcul.NewLine()
        ' The cap keeps every later lookup inside the tables, whose last row ends at 1000. Without
        ' it, a larger area would match no Case and leave the diameters unset.
        If SurfPlan > 1000 Then
            rtf_calcul.WriteString("Le code de calcul DTU 60.11 d'octobre 1988 n'autorise pas une surface plane supérieure à 1000 m². La suite du calcul sera établie pour une surface plane de 1000 m².")
            rtf_calcul.NewLine()
            rtf_calcul.NewLine()
            ' Example: 1250 m² is reported in the note, then sized as 1000 m², which gives 360/300
            ' mm in Diam_Maçonnerie.
            SurfPlan = 1000
        End If
        rtf_calcul.NewLine()

        rtf_calcul.FontSize = 12
        rtf_calcul.Bold = True
        rtf_calcul.Underline = True
        rtf_calcul.WriteString("2 - Diamètre intérieur du tuyau de descente")
        rtf_calcul.Bold = False
        rtf_calcul.FontSize = 10
        rtf_calcul.Underline = False
        rtf_calcul.NewLine()
        rtf_calcul.NewLine()

        ' The flags are tested in this fixed order, so if several are True, masonry wins over
        ' steel, steel over wood, and wood over other.
        If Maçonnerie = True Then
            rtf_calcul.WriteString("Revètement d'étanchéité sur toiture non accessible établie sur éléments porteurs en maçonnerie ( type A,B, C ou D suivant DTU 20.12)")
            rtf_calcul.NewLine()
            rtf_calcul.WriteString("Selon les DTU de la série 43, les toitures non accessibles  sont celles squi ne reçoivent qu'une circulation réduite à l'entretien du revêtement de l'étanchéité ou d'accessoire de toiture.")
            rtf_calcul.NewLine()
            Diam_Maçonnerie(SurfPlan, Desc_Cyl, Desc_Cuv)
        ElseIf Acier = True Then
            rtf_calcul.WriteString("Revètement d'étanchéité établi sur éléments porteurs en tôle d'acier nervurée (cf DTU 43.3)")
            rtf_calcul.NewLine()
            ' Steel and wood decks share the same sizing routine; only the descriptive text
            ' differs.
            Diam_Acier_Bois(SurfPlan, Desc_Cyl, Desc_Cuv)
        ElseIf Bois = True Then
            rtf_calcul.WriteString("Revètement d'étanchéité établi sur éléments porteurs en bois et panneaux dérivés du bois (cf DTU 43.4)")
            rtf_calcul.NewLine()
            Diam_Acier_Bois(SurfPlan, Desc_Cyl, Desc_Cuv)
        ElseIf Autre Then
            rtf_calcul.WriteString("Revètement d'étanchéité établi sur éléments porteurs ne répondant pas aux critères des DTU 43.3 et 43.4 (éléments porteurs en tôle d'acier nervurée ou en bois et panneaux dérivés du bois)")
            rtf_calcul.NewLine()
            rtf_calcul.WriteString("ou revètement d'étanchéité ne répondant pas aux critères du revètement d'étanchéité sur toiture non accessible établie sur éléments porteurs en maçonnerie ( type A,B, C ou D suivant DTU 20.12)")
            rtf_calcul.NewLine()
            Diam_Autre(SurfPlan, Desc_Cyl, Desc_Cuv)
        End If

        rtf_calcul.NewLine()
        ' The "#" format prints nothing for a value of 0, so an unset diameter shows up as an
        ' empty number followed by " mm".
        rtf_calcul.WriteString("Entrée d'eau avec moignon cylindrique - diamètre minimal du tuyau d'évacuation ou du moignon: " & Desc_Cyl.ToString("#") & " mm")
        rtf_calcul.NewLine()
        rtf_calcul.NewLine()
        rtf_calcul.WriteString("Entrée d'eau avec moignon tronconique - diamètre minimal: " & Desc_Cuv.ToString("#") & " mm")
        rtf_calcul.NewLine()
        rtf_calcul.NewLine()
        ' A missing or unreadable image file does not stop the note; the user gets a warning box
        ' and the text continues without the picture.
        Try
            ' image EP tronconique
            Dim env = System.IO.Directory.GetCurrentDirectory()
            ' The image is looked up under an Images folder in the current working directory, not
            ' the executable's folder, so the result depends on where the program was started.
            Dim img As System.Drawing.Image = System.Drawing.Image.FromFile(IO.Path.Combine(env, "Images", "Entrée tronconique.png"))
            rtf_calcul.InsertImage(img)
        Catch EX As Exception
            msgErr = "Le logiciel n'a pas pu chargé l'image correspondante." & System.Environment.NewLine &
                "Erreur: " & EX.Message & EX.StackTrace() & System.Environment.NewLine & "Note de calcul sans image"
            MsgBox(msgErr, MsgBoxStyle.Exclamation, "Logiciel EF_ECS")
        End Try
        rtf_calcul.NewLine()
        ' Cone dimensions are derived from the conical outlet diameter d. Example: Desc_Cuv = 170
        ' gives D = 340 and h = Fix(255.0) = 255; Desc_Cuv = 75 would give h = Fix(112.5) = 112.
        rtf_calcul.WriteString("D : " & (2 * Desc_Cuv).ToString)
        rtf_calcul.NewLine()
        rtf_calcul.WriteString("d : " & (Desc_Cuv).ToString)
        rtf_calcul.NewLine()
        rtf_calcul.WriteString("h : " & (Fix(1.5 * Desc_Cuv)).ToString)
        rtf_calcul.NewLine()
        ' Diam_Maçonnerie never returns less than 80, so this warning can only come from the other
        ' routines. In Diam_Autre, any plan area up to 50 m² gives a conical diameter of 60 or 70
        ' mm.
        If Desc_Cuv < 80 Or Desc_Cyl < 80 Then
            rtf_calcul.NewLine()
            rtf_calcul.WriteString("Attention:")
            rtf_calcul.NewLine()
            rtf_calcul.WriteString("Les diamètres de 60 et 70 mm ne sont autorisés que pour les balcons et logias (cf DTU 43.1).")
            rtf_calcul.NewLine()
        End If

        ' Aff.msgResult is used as the output folder; the timestamp from Mise_en_Forme keeps each
        ' note in a separate file.
        note_de_calcul = Aff.msgResult & "\Ndc_EP_" & Mise_en_Forme(Date.Now) & ".rtf"
        ' The RTF text is read from sw only after Generate has been called on the writer.
        rtf_calcul.Generate()

        Dim ndc As String = sw.ToString
        ' WriteAllText overwrites any file already at that path; an I/O error here is not caught
        ' and goes back to the caller.
        IO.File.WriteAllText(note_de_calcul, ndc)

    End Sub

    ''' <summary>
    ''' Step table: Select Case takes the first row whose upper bound is at least SurfPlan, so each
    ''' bound is inclusive. Areas of 0 or less fall into the first row, and an area above 1000
    ''' matches nothing and leaves both outputs unchanged. Example: 300 m² skips the ≤ 287 row and
    ''' lands on ≤ 314, giving 200 mm cylindrical and 170 mm conical.
    ''' </summary>
    Private Sub Diam_Maçonnerie(ByVal SurfPlan As Double, ByRef Desc_Cyl As Integer, ByRef Desc_Cuv As Integer)
        Select Case SurfPlan
            Case Is <= 71
                Desc_Cyl = 80 : Desc_Cuv = 80
            Case Is <= 91
                Desc_Cyl = 90 : Desc_Cuv = 90
            Case Is <= 113
                Desc_Cyl = 100 : Desc_Cuv = 100
            Case Is <= 136
                Desc_Cyl = 110 : Desc_Cuv = 110
            Case Is <= 161
                Desc_Cyl = 120 : Desc_Cuv = 120
            Case Is <= 190
                Desc_Cyl = 130 : Desc_Cuv = 130
            Case Is <= 220
                Desc_Cyl = 140 : Desc_Cuv = 140
            Case Is <= 253
                Desc_Cyl = 150 : Desc_Cuv = 150
            Case Is <= 287
                Desc_Cyl = 160 : Desc_Cuv = 160
            ' From this row on, the cylindrical and conical diameters differ; below 287 m² they
            ' are equal. Every row from here down matches the rows of Diam_Autre.
            Case Is <= 314
                Desc_Cyl = 200 : Desc_Cuv = 170
            Case Is <= 324
                Desc_Cyl = 210 : Desc_Cuv = 170
            Case Is <= 346
                Desc_Cyl = 210 : Desc_Cuv = 180
            Case Is <= 363
                Desc_Cyl = 220 : Desc_Cuv = 180
            Case Is <= 380
                Desc_Cyl = 220 : Desc_Cuv = 190
            Case Is <= 406
                Desc_Cyl = 230 : Desc_Cuv = 190
            Case Is <= 415
                Desc_Cyl = 230 : Desc_Cuv = 200
            Case Is <= 449
                Desc_Cyl = 240 : Desc_Cuv = 200
            Case Is <= 452
                Desc_Cyl = 240 : Desc_Cuv = 210
            Case Is <= 490
                Desc_Cyl = 250 : Desc_Cuv = 210
            Case Is <= 494
                Desc_Cyl = 260 : Desc_Cuv = 210
            Case Is <= 530
                Desc_Cyl = 260 : Desc_Cuv = 220
            Case Is <= 543
                Desc_Cyl = 270 : Desc_Cuv = 220
            Case Is <= 570
                Desc_Cyl = 270 : Desc_Cuv = 230
            Case Is <= 593
                Desc_Cyl = 280 : Desc_Cuv = 230
            Case Is <= 615
                Desc_Cyl = 280 : Desc_Cuv = 240
            Case Is <= 646
                Desc_Cyl = 290 : Desc_Cuv = 240
            Case Is <= 660
                Desc_Cyl = 290 : Desc_Cuv = 250
            Case Is <= 700
                Desc_Cyl = 300 : Desc_Cuv = 250
            Case Is <= 755
                Desc_Cyl = 310 : Desc_Cuv = 260
            Case Is <= 758
                Desc_Cyl = 320 : Desc_Cuv = 260
            Case Is <= 805
                Desc_Cyl = 320 : Desc_Cuv = 270
            Case Is <= 815
                Desc_Cyl = 330 : Desc_Cuv = 270
            Case Is <= 855
                Desc_Cyl = 330 : Desc_Cuv = 280
            Case Is <= 880
                Desc_Cyl = 340 : Desc_Cuv = 280
            Case Is <= 908
                Desc_Cyl = 340 : Desc_Cuv = 290
            Case Is <= 945
                Desc_Cyl = 350 : Desc_Cuv = 290
            Case Is <= 960
                Desc_Cyl = 350 : Desc_Cuv = 300
            Case Is <= 1000
                Desc_Cyl = 360 : Desc_Cuv = 300
        End Select
    End Sub

    ''' <summary>
    ''' The same first-match step lookup as Diam_Maçonnerie, but with finer bands and smaller
    ''' diameters for small areas. Example: 45 m² fails ≤ 40 and matches ≤ 50, giving 80 mm
    ''' cylindrical and 70 mm conical, which triggers the small-diameter warning.
    ''' </summary>
    Private Sub Diam_Autre(ByVal SurfPlan As Double, ByRef Desc_Cyl As Integer, ByRef Desc_Cuv As Integer)
        Select Case SurfPlan
            Case Is <= 28
                Desc_Cyl = 60 : Desc_Cuv = 60
            Case Is <= 38
                Desc_Cyl = 70 : Desc_Cuv = 60
            Case Is <= 40
                Desc_Cyl = 80 : Desc_Cuv = 60
            Case Is <= 50
                Desc_Cyl = 80 : Desc_Cuv = 70
            Case Is <= 55
                Desc_Cyl = 90 : Desc_Cuv = 70
            Case Is <= 64
                Desc_Cyl = 90 : Desc_Cuv = 80
            Case Is <= 71
                Desc_Cyl = 100 : Desc_Cuv = 80
            Case Is <= 79
                Desc_Cyl = 100 : Desc_Cuv = 90
            Case Is <= 91
                Desc_Cyl = 110 : Desc_Cuv = 90
            Case Is <= 95
                Desc_Cyl = 110 : Desc_Cuv = 100
            Case Is <= 113
                Desc_Cyl = 120 : Desc_Cuv = 100
            Case Is <= 133
                Desc_Cyl = 130 : Desc_Cuv = 110
            Case Is <= 136
                Desc_Cyl = 140 : Desc_Cuv = 110
            Case Is <= 154
                Desc_Cyl = 140 : Desc_Cuv = 120
            Case Is <= 161
                Desc_Cyl = 150 : Desc_Cuv = 120
            Case Is <= 177
                Desc_Cyl = 150 : Desc_Cuv = 130
            Case Is <= 190
                Desc_Cyl = 160 : Desc_Cuv = 130
            Case Is <= 201
                Desc_Cyl = 160 : Desc_Cuv = 140
            Case Is <= 220
                Desc_Cyl = 170 : Desc_Cuv = 140
            Case Is <= 227
                Desc_Cyl = 170 : Desc_Cuv = 150
            Case Is <= 253
                Desc_Cyl = 180 : Desc_Cuv = 150
            Case Is <= 254
                Desc_Cyl = 180 : Desc_Cuv = 160
            Case Is <= 284
                Desc_Cyl = 190 : Desc_Cuv = 160
            Case Is <= 287
                Desc_Cyl = 200 : Desc_Cuv = 160
            ' From 287 m² upward, this table gives the same values as Diam_Maçonnerie row for row,
            ' so a change to the upper bands has to be made in both tables.
            Case Is <= 314
                Desc_Cyl = 200 : Desc_Cuv = 170
            Case Is <= 324
                Desc_Cyl = 210 : Desc_Cuv = 170
            Case Is <= 346
                Desc_Cyl = 210 : Desc_Cuv = 180
            Case Is <= 363
                Desc_Cyl = 220 : Desc_Cuv = 180
            Case Is <= 380
                Desc_Cyl = 220 : Desc_Cuv = 190
            Case Is <= 406
                Desc_Cyl = 230 : Desc_Cuv = 190
            Case Is <= 415
                Desc_Cyl = 230 : Desc_Cuv = 200
            Case Is <= 449
                Desc_Cyl = 240 : Desc_Cuv = 200
            Case Is <= 452
                Desc_Cyl = 240 : Desc_Cuv = 210
            Case Is <= 490
                Desc_Cyl = 250 : Desc_Cuv = 210
            Case Is <= 494
                Desc_Cyl = 260 : Desc_Cuv = 210
            Case Is <= 530
                Desc_Cyl = 260 : Desc_Cuv = 220
            Case Is <= 543
                Desc_Cyl = 270 : Desc_Cuv = 220
            Case Is <= 570
                Desc_Cyl = 270 : Desc_Cuv = 230
            Case Is <= 593
                Desc_Cyl = 280 : Desc_Cuv = 230
            Case Is <= 615
                Desc_Cyl = 280 : Desc_Cuv = 240
            Case Is <= 646
                Desc_Cyl = 290 : Desc_Cuv = 240
            Case Is <= 660
                Desc_Cyl = 290 : Desc_Cuv = 250
            Case Is <= 700
                Desc_Cyl = 300 : Desc_Cuv = 250
            Case Is <= 755
                Desc_Cyl = 310 : Desc_Cuv = 260
            Case Is <= 758
                Desc_Cyl = 320 : Desc_Cuv = 260
            Case Is <= 805
                Desc_Cyl = 320 : Desc_Cuv = 270
            Case Is <= 815
                Desc_Cyl = 330 : Desc_Cuv = 270
            Case Is <= 855
                Desc_Cyl = 330 : Desc_Cuv = 280
            Case Is <= 880
                Desc_Cyl = 340 : Desc_Cuv = 280
            Case Is <= 908
                Desc_Cyl = 340 : Desc_Cuv = 290
            Case Is <= 945
                Desc_Cyl = 350 : Desc_Cuv = 290
            Case Is <= 960
                Desc_Cyl = 350 : Desc_Cuv = 300
            ' Last band: areas are already capped at 1000 before this call, so this is the largest
            ' size either table can return.
            Case Is <= 1000
                Desc_Cyl = 360 : Desc_Cuv = 300
        End Select
    End Sub

End Module
