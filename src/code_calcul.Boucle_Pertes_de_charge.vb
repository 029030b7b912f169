' Builds the RTF calculation note for loop pressure losses from the shared Reseau model.
' Tab_Debit_Recyclage writes two flow summary tables, one for the distribution pipes (_Tuyau) and
' one for the return pipes (_TuyauR). Dim_Ppe_Boucle_ECS handles one column. It finds the tube at
' the head of that column and walks the distribution pipes through their upstream links. It then
' walks the return pipes through their downstream links, writing one row per tube. Per-tube links
' are 1-based tube numbers where 0 ends the chain, and the totals are stored in Reseau.Pdc_Col and
' Reseau.Pdc_Tot.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports To_Rtf
Imports System.Math
Partial Module code_calcul

#Region "Note de calcul perte de charge par boucle"
    ''' <summary>
    ''' Writes the flow summary. Each table lists tube number and flow in L/h, packing up to five
    ''' tube/flow pairs per row so that a long network stays compact; the distribution table comes
    ''' first, then the return table.
    ''' </summary>
    Private Sub Tab_Debit_Recyclage(ByRef rtf As RtfAnsiTextWriter)
        rtf.WriteStartGroup()

        rtf.NewParagraph()
        rtf.Bold = True
        rtf.Underline = True
        rtf.WriteString("Récapitulatif des débits:")
        rtf.NewLine()
        rtf.Bold = False
        rtf.Underline = False
        rtf.NewParagraph()
        rtf.WriteString("Circuit Distribution")
        rtf.NewLine()
        rtf.NewParagraph()
        rtf.FontSize = 8
        ' The header row holds five Tronçon / Q pairs, ten cells in all, matching the most pairs a
        ' data row below can hold.
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.EndRow()

        ' Starting at -1 lets the Do's own increment give index 0 on the first pass. Each pass
        ' writes up to five pairs, and the row is closed as soon as the index reaches Count. With
        ' 7 tubes, row one holds tubes 1 to 5 and row two holds tubes 6 and 7, then closes when
        ' the index hits 7. With 5 tubes, the next pass reaches 5 and exits before BeginRow, so no
        ' empty row is opened. With 0 tubes, only the header is written.
        Dim i_tronc_dist As Integer = -1
        Do
            i_tronc_dist += 1
            With Reseau._Tuyau
                If i_tronc_dist = .Count Then Exit Do
                ' Premier tronçon de la ligne --------------------------------------------------------
                rtf.BeginRow(70, 70, 70, 70, 70)
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                ' Tube numbers are printed 1-based. The flow is multiplied by 3600 to turn a
                ' per-second value into the L/h of the header, so Qbcl = 0.05 prints as "180.00".
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()

                ' Second tronçon ---------------------------------------------------------------------------------
                i_tronc_dist += 1
                ' When the list ends part way through a row, the row is closed with fewer cells
                ' than the header and the loop stops.
                If i_tronc_dist = .Count Then
                    rtf.EndRow()
                    Exit Do
                End If
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()

                ' Troisième tronçon -----------------------------------------------------------------------------------
                i_tronc_dist += 1
                If i_tronc_dist = .Count Then
                    rtf.EndRow()
                    Exit Do
                End If
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()

                i_tronc_dist += 1
                If i_tronc_dist = .Count Then
                    rtf.EndRow()
                    Exit Do
                End If
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()

                i_tronc_dist += 1
                If i_tronc_dist = .Count Then
                    rtf.EndRow()
                    Exit Do
                End If
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()
                ' A full row of five pairs is closed here, and the Do's increment moves on to the
                ' first tube of the next row.
                rtf.EndRow()
            End With
        Loop
        rtf.WriteEndGroup()
        rtf.WriteStartGroup()
        rtf.NewParagraph()
        rtf.WriteString("Circuit Retour boucle")
        rtf.NewLine()
        rtf.NewParagraph()
        rtf.FontSize = 12

        rtf.FontSize = 8
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.EndRow()

        ' The same index and the same five-pairs-per-row layout are reused for the return pipes.
        ' The numbers printed here are positions in _TuyauR plus one, a separate numbering from
        ' the distribution table.
        i_tronc_dist = -1
        Do
            i_tronc_dist += 1
            With Reseau._TuyauR
                If i_tronc_dist = .Count Then Exit Do
                ' Premier tronçon de la ligne --------------------------------------------------------
                rtf.BeginRow(70, 70, 70, 70, 70)
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()

                ' Second tronçon ---------------------------------------------------------------------------------
                i_tronc_dist += 1
                If i_tronc_dist = .Count Then
                    rtf.EndRow()
                    Exit Do
                End If
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()

                ' Troisième tronçon -----------------------------------------------------------------------------------
                i_tronc_dist += 1
                If i_tronc_dist = .Count Then
                    rtf.EndRow()
                    Exit Do
                End If
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()

                i_tronc_dist += 1
                If i_tronc_dist = .Count Then
                    rtf.EndRow()
                    Exit Do
                End If
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()

                i_tronc_dist += 1
                If i_tronc_dist = .Count Then
                    rtf.EndRow()
                    Exit Do
                End If
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((i_tronc_dist + 1).ToString)
                rtf.EndCell()
                rtf.DeclareCell(800, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
                rtf.BeginCell(True)
                rtf.WriteString((.Item(i_tronc_dist).Qbcl * 3600).ToString("#0.00"))
                rtf.EndCell()
                rtf.EndRow()
            End With
        Loop
        rtf.WriteEndGroup()
    End Sub
    ''' <summary>
    ''' Computes and prints the head loss of one column's loop. It reads Reseau and adds to
    ''' Reseau.Pdc_Col and Reseau.Pdc_Tot. Verif is set by J_Flamant and is set to False here when
    ''' no return tube is found, so a caller can see that the result is incomplete. On any failure
    ''' the sub exits after a message, without a total row and without a Pdc_Tot entry.
    ''' </summary>
    Private Sub Dim_Ppe_Boucle_ECS(ByVal i_colo As Integer, ByRef Verif As Boolean, ByRef rtf As RtfAnsiTextWriter)
        Dim Reynolds As Double = 0
        Dim i_tronc_dist, i_tronc_dist_Deb As Integer
        Dim PdcLinTot, PdcSingTot, PdcTot As Double
        Dim velocity As Double
        ' *** Trouver le tronçon de tête de colonne ***
        i_tronc_dist_Deb = Nothing
        For Each tub In Reseau._Tuyau
            If tub.i_colonne = i_colo Then
                If tub.Tete_Colonne Then
                    i_tronc_dist_Deb = Reseau._Tuyau.IndexOf(tub)
                    Exit For
                End If
            End If
        Next
        i_tronc_dist = i_tronc_dist_Deb
        rtf.WriteStartGroup()
        ' In VB, + binds tighter than &, so the 1-based tube number is computed before being
        ' appended to the text.
        rtf.WriteString("Colonne n°" & i_colo.ToString & " - Tronçon d'extrémité de colonne: " & i_tronc_dist_Deb + 1)
        rtf.NewLine()
        rtf.WriteEndGroup()

        ' The header row has to come before the per-tube rows, which follow in walk order and end
        ' with the total row from AffichageFinal_Tab_Pdc_Colonne.
        Affichage_Tab_Pdc_TêteColonne(rtf)
        ' *** Tronçons "Colonne Distribution" *** 
        Do
            With Reseau._Tuyau(i_tronc_dist)
                ' The value returned by J_Flamant is used as a loss per metre. It is multiplied by
                ' L and 1.15 for the "1.15JL (mCE)" column and by 1000 for the "J (mmCE/m)"
                ' column. The flow passed in is Qbcl scaled by 0.001.
                Reynolds = J_Flamant(.Qbcl * 0.001, .Øint, Verif)
                If Verif = False Then
                    MessageBox.Show("Défaut calcul Pdc suivant formule de Flamant - Sub Dim_Ppe_Boucle_ECS", "Note de calcul", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' PdcLinTot holds only this tube's linear loss and is overwritten on each pass.
                ' The running sums are PdcTot for linear losses and PdcSingTot for the singular
                ' losses (PdcLoc).
                PdcLinTot = .L * Reynolds * 1.15
                PdcTot += PdcLinTot
                PdcSingTot += .PdcLoc
                ' Uses the flow divided by 1000 and Øint in metres. For example, Qbcl = 0.1 and
                ' Øint = 0.02 give an area of 3.14e-4 m² and about 0.32 m/s.
                velocity = .Qbcl / 1000.0# / (PI * (.Øint) ^ 2 / 4) 'm/s

                Affichage_Tab_Pdc_Colonne(i_tronc_dist + 1, .Qbcl * 3600, .Øint * 1000.0#, Reynolds * 1000, .L, PdcLinTot, velocity, .PdcLoc, rtf)
                ' Incrément de la perte de charge sur chaque colonne
                If .i_colonne = i_colo Then
                    If Not Reseau.Pdc_Col.ContainsKey(i_colo) Then
                        Reseau.Pdc_Col.Add(i_colo, PdcLinTot + .PdcLoc)
                    Else
                        Reseau.Pdc_Col(i_colo) += PdcLinTot + .PdcLoc
                    End If
                End If

                ' Links are 1-based tube numbers. Subtracting 1 gives the list index, and a link
                ' of 0 gives -1, which ends the walk.
                i_tronc_dist = .Tronçon_Amont(0) - 1
            End With
            If i_tronc_dist = -1 Then Exit Do
        Loop
        ' *** Tronçon(s) "Colonne Retour" ***
        For Each tube In Reseau._TuyauR
            ' The return leg starts at the first return tube whose Tronçon_Distrib equals the
            ' 1-based number of the column's head tube.
            If tube.Tronçon_Distrib = i_tronc_dist_Deb + 1 Then
                i_tronc_dist = Reseau._TuyauR.IndexOf(tube)
                Exit For
            End If
        Next
        ' The distribution walk only stops when i_tronc_dist is -1, and a match would have
        ' replaced that value. Still being -1 here therefore means no return tube is linked to
        ' this column.
        If i_tronc_dist = -1 Then
            MessageBox.Show("Pb modélisation tuyau retour boucle - Sub Dim_Ppe_Boucle_ECS", "Note de calcul", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Verif = False
            Exit Sub
        End If

        Do
            With Reseau._TuyauR(i_tronc_dist)
                ' Same per-tube calculation as on the distribution side, using the same PdcTot,
                ' PdcSingTot and Pdc_Col sums.
                Reynolds = J_Flamant(.Qbcl * 0.001, .Øint, Verif)
                If Verif = False Then
                    MessageBox.Show("Défaut Retour Bcl calcul Pdc suivant formule de Flamant - Sub Dim_Ppe_Boucle_ECS", "Note de calcul", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                PdcLinTot = .L * Reynolds * 1.15
                PdcTot += PdcLinTot
                PdcSingTot += .PdcLoc
                velocity = .Qbcl / 1000.0# / (PI * (.Øint) ^ 2 / 4) 'm/s

                Affichage_Tab_Pdc_Colonne(i_tronc_dist + 1, .Qbcl * 3600, .Øint * 1000.0#, Reynolds * 1000, .L, PdcLinTot, velocity, .PdcLoc, rtf)
                ' Incrément de la perte de charge sur chaque colonne
                If .i_colonne = i_colo Then
                    If Not Reseau.Pdc_Col.ContainsKey(i_colo) Then
                        Reseau.Pdc_Col.Add(i_colo, PdcLinTot + .PdcLoc)
                    Else
                        Reseau.Pdc_Col(i_colo) += PdcLinTot + .PdcLoc
                    End If
                End If

                ' The return walk follows the first downstream link until a link of 0 turns into
                ' -1.
                i_tronc_dist = .Tronçon_Aval(0) - 1
            End With
            If i_tronc_dist = -1 Then Exit Do
        Loop
        ' Stores the column's full loop loss, linear plus singular, over every tube walked. One
        ' entry is added per call that reaches this line.
        Reseau.Pdc_Tot.Add(i_colo, PdcTot + PdcSingTot)
        AffichageFinal_Tab_Pdc_Colonne(PdcTot, PdcSingTot, PdcTot + PdcSingTot, rtf)
    End Sub

    ''' <summary>
    ''' Writes the header of the per-column table. Its nine columns follow the order of the cells in
    ''' Affichage_Tab_Pdc_Colonne, with "Δp totale" filled only in the total row.
    ''' </summary>
    Private Sub Affichage_Tab_Pdc_TêteColonne(ByRef rtf As RtfAnsiTextWriter)
        rtf.WriteStartGroup()
        rtf.NewParagraph()
        rtf.FontSize = 12
        rtf.FontSize = 8
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Tronçon")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Q (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Ø int (mm)")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("J (mmCE/m)")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("L (m)")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("1.15JL (mCE)")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("V (m/s)")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Pdc sin (mCE) ")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Δp totale (mCE)")
        rtf.EndCell()
        rtf.EndRow()
        rtf.WriteEndGroup()
    End Sub
    ''' <summary>
    ''' Writes one tube row. The values arrive already converted by the caller: flow in L/h,
    ''' diameter in mm, J in mmCE/m, and losses in mCE.
    ''' </summary>
    Private Sub Affichage_Tab_Pdc_Colonne(ByVal Tronçon As Integer, ByVal Q As Double, ByVal Dint As Double, ByVal J As Double, ByVal L As Double, ByVal Pdc_lin As Double, ByVal V As Double, ByVal Pdc_Sin As Double, ByRef rtf As RtfAnsiTextWriter)
        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.FontSize = 8
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(Tronçon.ToString)
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        ' "##0.0" prints one decimal with at least one integer digit, so 0.04 prints as "0.0".
        rtf.WriteString(Q.ToString("##0.0"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(Dint.ToString("##0.0"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(J.ToString("##0.00"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(L.ToString("##0.00"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(Pdc_lin.ToString("##0.000"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(V.ToString("#0.00"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(Pdc_Sin.ToString("##0.0"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        ' The "Δp totale" cell stays blank on tube rows because the overall figure only appears in
        ' the total row.
        rtf.WriteString(" ")
        rtf.EndCell()
        rtf.EndRow()
        rtf.WriteEndGroup()
    End Sub
    ''' <summary>
    ''' Writes the total row. Taking the first DeclareCell argument as a width, the 2000 and 3000
    ''' cells span the first five 1000-wide header columns. That puts the linear total under "1.15JL
    ''' (mCE)", a blank under "V (m/s)", the singular total under "Pdc sin (mCE)" and the sum under
    ''' "Δp totale (mCE)".
    ''' </summary>
    Private Sub AffichageFinal_Tab_Pdc_Colonne(ByVal Pdc_linTot As Double, ByVal Pdc_SinTot As Double, ByVal Pdc_Tot As Double, ByRef rtf As RtfAnsiTextWriter)


        rtf.WriteStartGroup()
        rtf.FontSize = 12
        rtf.FontSize = 8
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(2000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Total")
        rtf.EndCell()
        rtf.DeclareCell(3000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(" ")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        ' "#,##0.00" adds the current culture's group separator and two decimals, so 1234.5 prints
        ' as "1,234.50" with a comma separator.
        rtf.WriteString(Pdc_linTot.ToString("#,##0.00"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(" ")
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(Pdc_SinTot.ToString("#,##0.00"))
        rtf.EndCell()
        rtf.DeclareCell(1000, System.Drawing.Color.Black.ToArgb, RtfAnsiTextWriter.VerticalAlign.Center, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(Pdc_Tot.ToString("#,##0.00"))
        rtf.EndCell()
        rtf.EndRow()

        rtf.WriteEndGroup()
    End Sub

#End Region

End Module
