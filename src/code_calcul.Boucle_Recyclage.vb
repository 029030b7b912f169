' Computes the recirculation flow of a looped pipe network and writes it as RTF tables, from the
' departure and general return pipes down to each column. Tab_Calcul_Debit_Recyclage drives the
' work. It reports the main supply and return runs and splits the flow at the first fork with
' Calcul_Affichage_Circuit_Fourche. It then walks each collector circuit, using
' Recherche_index_tron_Recyclage to pair supply and return pipes at pure forks and
' Calcul_Affichage_Colonne to give each column its share. All routines read and write the Qbcl
' field of the shared Reseau._Tuyau (supply) and Reseau._TuyauR (return) lists, so each split
' depends on flows set by the step before. Links between pipes are stored as 1-based numbers and
' turned into list indices by subtracting one.
Imports To_Rtf

Partial Module code_calcul

    ''' <summary>
    ''' Prints the legend and the main departure and return rows, then processes collector circuits
    ''' 1 to Collecteur_D_Nbre in order. Flows are computed from the top down, so each collector
    ''' starts from Qbcl values already written by the main-fork split and by earlier collectors.
    ''' Verif is passed to the callees that check the model; when it comes back False the sub
    ''' returns at once, and the totals row is never written.
    ''' </summary>
    Private Sub Tab_Calcul_Debit_Recyclage(ByRef Verif As Boolean _
                                           , ByRef rtf As To_Rtf.RtfAnsiTextWriter _
                                           )

        With Reseau
            ' Calcul des Débits sur les différents circuits

            Dim i, i1, k, j, jt, jt1 As Integer
            ' Rg is reused for every velocity written to the V (m/s) column and also receives V_Tr
            ' from Calcul_Affichage_Colonne; Q receives each column's raw proportional share.
            Dim Rg, Q, Pth_Tronçon_Principal, Pth_Reseau_Distrib, Pth_Aval, Som_Q_Tr, Som_Q_Retenu As Double
            Dim Qbcl_tronçon_aval, Qbcl_tronçon_aval_r, N_bcl As Integer
            Dim Som_Q_Reseau_Distrib As Double

            ' Calcul pth pour tous les tronçons du circuit principal vers les points les plus défavorables de l'installation
            i = 0
            ' The departure total starts with pipe 0 itself; each pipe adds L × Pth to the figure
            ' shown under P (W).
            Pth_Tronçon_Principal = ._Tuyau(i).L * ._Tuyau(i).Pth
            ' Tronçon_Aval holds 1-based pipe numbers, hence the minus one to get a list index.
            jt = ._Tuyau(0).Tronçon_Aval(0) - 1
            'Test pour savoir si la/les colonne(s) est(sont) une continuité du circuit principal sinon on affiche le circuit
            If ._Tuyau(0).Tronçon_Aval.Count = 1 Then
                ' Only a single-outlet departure is extended. The walk follows first outlets while
                ' each pipe has exactly one, adding its loss and giving it the departure flow,
                ' since with no branch the whole loop flow passes through. It stops at a pipe with
                ' no outlet or with several (the first fork), whose own loss is still included.
                i = jt
                Do
                    Pth_Tronçon_Principal = Pth_Tronçon_Principal + ._Tuyau(i).L * ._Tuyau(i).Pth
                    ._Tuyau(i).Qbcl = ._Tuyau(0).Qbcl
                    jt = i
                    If ._Tuyau(jt).Tronçon_Aval.Count = 0 Then
                        Exit Do
                    End If
                    i = ._Tuyau(jt).Tronçon_Aval(0) - 1
                Loop While ._Tuyau(jt).Tronçon_Aval.Count = 1
            End If

            ' Affichage résultat pour les tronçons principaux Aller/Retour et mise à jour Début Boucle par le debit bouclage pour les Tronçons_Retour
            rtf.WriteStartGroup()
            rtf.NewParagraph()
            rtf.FontSize = 9
            rtf.WriteString("  - N° :")
            rtf.NewLine()
            rtf.WriteString("       = n° Amont/aval pour le tronçon départ.")
            rtf.NewLine()
            rtf.WriteString("       = n° Amont/aval pour le tronçon retour.")
            rtf.NewLine()
            rtf.WriteString("       = n° Amont/aval pour le tronçon alimentant la colonne i.")
            rtf.NewLine()
            rtf.WriteString("  - P (w) = déperditions cumulées sur le tronçon Aller/Retour de la colonne i.")
            rtf.NewLine()
            rtf.WriteString("  - Qcal (L/h) = débit minimum pour compenser les déperditions cumulées sur le parcours Aller/Retour de la colonne i.")
            rtf.NewLine()
            rtf.WriteString("  - V (m/s) = vitesse du débit Maxi(Qcal/Debit minimal) sur le parcours Retour de la colonne i.")
            rtf.NewLine()
            rtf.WriteString("  - Qv (L/h) = débit minimum si vitesse minimale imposée sur le parcours Retour de la colonne i (Affiché si débit précédent insuffisant).")
            rtf.NewLine()

            rtf.WriteEndGroup()

            rtf.WriteStartGroup()
            rtf.NewParagraph()

            'dimensionnement du tableau
            'ligne 1 : Titre du tableau
            rtf.FontSize = 8
            ' Header row: the eight cell widths (2000, 1200, then six of 800) match the data rows
            ' below so the columns align.
            rtf.BeginRow(70, 70, 70, 70, 70)

            rtf.DeclareCell(2000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("")
            rtf.EndCell()

            rtf.DeclareCell(1200, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("N° Tronçon")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("P (W)")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Qcal (L/h)")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Qmin (L/h)")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("V (m/s)")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Qv (L/h)")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Q retenu")
            rtf.EndCell()

            rtf.EndRow()

            'ligne 2 : Tronçon Départ
            rtf.BeginRow(70, 70, 70, 70, 70)

            rtf.DeclareCell(2000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Départ")
            rtf.EndCell()

            rtf.DeclareCell(1200, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("1")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(Pth_Tronçon_Principal.ToString("#,###.0"))
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            ' Multiplying by 3600 turns a per-second flow into the per-hour value the L/h column
            ' announces. The departure's computed flow goes under Qcal, while the retained column
            ' shows the general return's flow.
            rtf.WriteString((._Tuyau(0).Qbcl * 3600).ToString("#,###.0"))
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("")
            rtf.EndCell()

            ' Velocity in the general return pipe: flow / 1000 over the bore area π·Øint²/4, which
            ' gives m/s when Qbcl is in L/s and Øint in metres. For example, 0.1 L/s in a 0.02 m
            ' bore gives 0.0001 / 0.000314 ≈ 0.32 m/s.
            Rg = ._TuyauR(0).Qbcl / 1000 / (Math.PI * ._TuyauR(0).Øint ^ 2 / 4)
            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(Rg.ToString("#0.00"))
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString((._TuyauR(0).Qbcl * 3600).ToString("#,###.0"))
            rtf.EndCell()

            rtf.EndRow()

            'ligne 3 : Tronçon Retour Général
            rtf.BeginRow(70, 70, 70, 70, 70)

            rtf.DeclareCell(2000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("Retour général")
            rtf.EndCell()

            rtf.DeclareCell(1200, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("1")
            rtf.EndCell()

            ' The Pth total is rebuilt for the general return, starting from return pipe 0 and
            ' moving upstream through Tronçon_Amont.
            i = 0
            Pth_Tronçon_Principal = 0
            Pth_Tronçon_Principal = Pth_Tronçon_Principal + ._TuyauR(i).L * ._TuyauR(i).Pth
            i = ._TuyauR(i).Tronçon_Amont(0) - 1

            ' Each single-inlet pipe adds its loss and the walk moves to its inlet; an inlet
            ' number of 0 becomes -1 and ends the walk. The first pipe with zero or several inlets
            ' is also added and is given the flow of return pipe 0, since no branch lies between
            ' them.
            Do
                If ._TuyauR(i).Tronçon_Amont.Count = 1 Then
                    Pth_Tronçon_Principal = Pth_Tronçon_Principal + ._TuyauR(i).L * ._TuyauR(i).Pth
                    i = ._TuyauR(i).Tronçon_Amont(0) - 1
                    If i < 0 Then Exit Do
                Else
                    Pth_Tronçon_Principal = Pth_Tronçon_Principal + ._TuyauR(i).L * ._TuyauR(i).Pth
                    ._TuyauR(i).Qbcl = ._TuyauR(0).Qbcl
                    Exit Do
                End If
            Loop

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(Pth_Tronçon_Principal.ToString("#,###.0"))
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString((._TuyauR(0).Qbcl * 3600).ToString("#,###.0"))
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("")
            rtf.EndCell()

            Rg = ._TuyauR(0).Qbcl / 1000 / (Math.PI * ._TuyauR(0).Øint ^ 2 / 4)
            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString(Rg.ToString("#0.00"))
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString((._TuyauR(0).Qbcl * 3600).ToString("#,###.0"))
            rtf.EndCell()

            rtf.EndRow()

            rtf.WriteEndGroup()

            ' Recherche des indices de départ et de retour pour traiter ensuite
            ' Circuit principal
            ' ----------------- 
            With Reseau
                ' These searches repeat the walks above without summing. i ends at the first
                ' supply pipe after 0 that does not have exactly one outlet, and i1 at the
                ' matching return pipe; both stay 0 when pipe 0 already branches. Together they
                ' are the fork handed to Calcul_Affichage_Circuit_Fourche.
                i = 0
                i1 = 0
                jt = 0
                If ._Tuyau(jt).Tronçon_Aval.Count = 1 Then
                    Do
                        jt = ._Tuyau(jt).Tronçon_Aval(0) - 1
                        If ._Tuyau(jt).Tronçon_Aval.Count <> 1 Then
                            i = jt
                            Exit Do
                        End If
                    Loop
                End If
                jt1 = 0
                If ._TuyauR(jt1).Tronçon_Amont.Count = 1 Then
                    Do
                        jt1 = ._TuyauR(jt1).Tronçon_Amont(0) - 1
                        If ._TuyauR(jt1).Tronçon_Amont.Count <> 1 Then
                            i1 = jt1
                            Exit Do
                        End If
                    Loop
                End If
                ' Traitement du circuit principal
                ' -------------------------------
                Call Calcul_Affichage_Circuit_Fourche(i, i1, Verif)

                ' Recherche du Premier Collecteur pour traiter ensuite le Circuit_Fourche

                If ._Tuyau(i).collecteur = 1 And ._Tuyau(i).Tronçon_Aval.Count > 1 Then
                    ' When the fork itself belongs to collector 1 and branches, collector 1 is
                    ' processed starting again from departure pipe 0.
                    i = 0
                Else
                    ' Otherwise the first outlet of the fork tagged collector 1 becomes the
                    ' starting pipe; if none is tagged, i is left on the last outlet examined.
                    jt = i
                    For j = 1 To ._Tuyau(jt).Tronçon_Aval.Count
                        i = ._Tuyau(jt).Tronçon_Aval(j - 1) - 1
                        If ._Tuyau(i).collecteur = 1 Then
                            Exit For
                        End If
                    Next
                End If

                ' Recherche des colonnes situées sur ce circuit-fourche
                For k = 1 To .Collecteur_D_Nbre

                    ' Collector 1 uses the start found above and a return index of 0, the
                    ' variable's initial value. Later collectors take their supply and return
                    ' origins from the 1-based Collecteur_Or and Collecteur_Or_R tables.
                    If k <> 1 Then
                        i = .Collecteur_Or(k) - 1
                        Qbcl_tronçon_aval_r = .Collecteur_Or_R(k) - 1
                    End If

                    ' A one-cell banner row titles each collector's block of rows.
                    rtf.WriteStartGroup()
                    rtf.FontSize = 8

                    ' Premiere ligne du tableau
                    rtf.BeginRow(70, 70, 70, 70, 70)

                    rtf.DeclareCell(8000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
                    rtf.BeginCell(True)
                    rtf.WriteString("Circuit collecteur n°" & k.ToString)
                    rtf.EndCell()

                    rtf.EndRow()


                    rtf.WriteEndGroup()

                    ' Traitement du circuit collecteur du plus long jusqu'à plus petite distance
                    Do
                        ' Pipe i is classified by its outlets. Bclc_1 stays True when every outlet
                        ' is a column (non-zero i_colonne), when there is none, or when an outlet
                        ' number of 0 is met. Bclc_2 stays True when no outlet is a column. Both
                        ' False means columns mixed with an onward collector pipe. The flags are
                        ' set on each pass because a Dim inside a loop keeps its previous value in
                        ' VB.
                        Dim Bclc_1, Bclc_2 As Boolean
                        Dim Iw_Tr As Integer
                        Bclc_1 = True
                        Bclc_2 = True
                        With ._Tuyau
                            Iw_Tr = 0
                            Do
                                Iw_Tr += 1
                                If .Item(i).Tronçon_Aval.Count = 0 Then
                                    Exit Do
                                ElseIf .Item(i).Tronçon_Aval(Iw_Tr - 1) - 1 < 0 Then
                                    Exit Do
                                ElseIf .Item(.Item(i).Tronçon_Aval(Iw_Tr - 1) - 1).i_colonne = 0 Then
                                    Bclc_1 = False
                                    Exit Do
                                End If
                            Loop While Iw_Tr < .Item(i).Tronçon_Aval.Count

                            If Bclc_1 = False Then
                                Iw_Tr = 0
                                Do
                                    Iw_Tr += 1
                                    If .Item(.Item(i).Tronçon_Aval(Iw_Tr - 1) - 1).i_colonne <> 0 Then
                                        Bclc_2 = False
                                        Exit Do
                                    End If
                                Loop While Iw_Tr < .Item(i).Tronçon_Aval.Count
                            End If
                        End With
                        ' All-column node: this is the end of the collector. Every column shares
                        ' the node's flow in proportion to its losses over the total, and the
                        ' collector is then finished.
                        If Bclc_1 Then

                            With ._Tuyau
                                ' Affichage
                                Call Calcul_Affichage_Circuit(i, 0, Qbcl_tronçon_aval_r, Verif)
                                ' Returns before any table row is written for this node if the
                                ' circuit check failed.
                                If Verif = False Then Exit Sub
                                Call Tab_Circuit(i, Qbcl_tronçon_aval_r, rtf)

                                ' Calcul pth(w) + recherche Pth_Maxi
                                Pth_Reseau_Distrib = 0
                                ' Pth_Reseau_Distrib is reset and passed by reference to
                                ' Pth_Reseau_Terminal once per outlet. Its final value is the
                                ' denominator Calcul_Affichage_Colonne uses in its Terminal branch
                                ' below.
                                For j = 1 To .Item(i).Tronçon_Aval.Count
                                    Call Pth_Reseau_Terminal(i, j - 1, Pth_Reseau_Distrib, Verif)
                                    If Verif = False Then Exit Sub
                                Next

                                ' Décomposition du débit bouclage
                                For j = 1 To .Item(i).Tronçon_Aval.Count
                                    ' Terminal = True makes each column's share Qbcl(i) × its own
                                    ' cumulative losses / Pth_Reseau_Distrib. Qbcl_tronçon_aval,
                                    ' N_bcl, Pth_Aval, Q and Rg come back filled for Tab_Colonne.
                                    Call Calcul_Affichage_Colonne(i, j - 1, Pth_Reseau_Distrib, .Item(i).Qbcl, True, Qbcl_tronçon_aval, N_bcl, Pth_Aval, Q, Rg, Som_Q_Tr, Som_Q_Retenu, Verif)
                                    If Verif = False Then Exit Sub
                                    ' Affichage
                                    Call Tab_Colonne(i, Qbcl_tronçon_aval, N_bcl, Pth_Aval, Q, Rg, rtf)
                                Next
                            End With

                            Exit Do

                        ElseIf Bclc_2 Then
                            ' Pure fork: the matching return pipe is looked up into j, the node's
                            ' flow is split between its branches, and the walk then follows the
                            ' branch belonging to collector k. j must be used as the return index
                            ' before the loop below reuses it as a counter.
                            Call Recherche_index_tron_Recyclage(i, j, Verif)
                            If Verif = False Then Exit Sub
                            Call Calcul_Affichage_Circuit_Fourche(i, j, Verif)
                            If Verif = False Then Exit Sub
                            Call Tab_Circuit(i, j, rtf)
                            With ._Tuyau
                                ' Qbcl_tronçon_aval first holds a pipe index. On a match it
                                ' becomes the outlet's position, which the line after the loop
                                ' turns back into the chosen pipe.
                                For j = 1 To .Item(i).Tronçon_Aval.Count
                                    Qbcl_tronçon_aval = .Item(i).Tronçon_Aval(j - 1) - 1
                                    If .Item(Qbcl_tronçon_aval).collecteur = k Then
                                        Qbcl_tronçon_aval = j - 1
                                        Exit For
                                    End If
                                Next
                                i = .Item(i).Tronçon_Aval(Qbcl_tronçon_aval) - 1
                            End With
                        Else
                            ' Mixed node: some outlets are columns fed here and one outlet
                            ' continues the collector. Each column takes Q_Amont × Pcol / (Pcol +
                            ' Prest), where Prest is the cumulative loss of the onward supply and
                            ' return pipes. What remains flows on, and the walk moves to the
                            ' onward pipe and repeats.
                            Dim Qbcl_rev, Qbcl_rev_r As Integer
                            With ._Tuyau

                                ' Sommation des Débits Colonnes
                                Som_Q_Reseau_Distrib = 0
                                ' The position of the first column outlet is what
                                ' Calcul_Affichage_Circuit receives for this node.
                                For j = 1 To .Item(i).Tronçon_Aval.Count
                                    Qbcl_tronçon_aval = .Item(i).Tronçon_Aval(j - 1) - 1
                                    If .Item(Qbcl_tronçon_aval).i_colonne <> 0 Then
                                        Qbcl_tronçon_aval = j - 1
                                        Exit For
                                    End If
                                Next
                                Call Calcul_Affichage_Circuit(i, Qbcl_tronçon_aval, Qbcl_tronçon_aval_r, Verif)
                                If Verif = False Then Exit Sub
                                Call Tab_Circuit(i, Qbcl_tronçon_aval_r, rtf)

                                ' Avec le calcul des bouclages :
                                For j = 1 To .Item(i).Tronçon_Aval.Count
                                    ' Qbcl_rev becomes the first non-column outlet, the
                                    ' collector's continuation; a value of 0 is taken as not
                                    ' found.
                                    Qbcl_tronçon_aval = .Item(i).Tronçon_Aval(j - 1) - 1
                                    If .Item(Qbcl_tronçon_aval).i_colonne = 0 Then
                                        Qbcl_rev = Qbcl_tronçon_aval
                                        Exit For
                                    End If
                                Next
                                If Qbcl_rev = 0 Then
                                    MessageBox.Show("Pb de modélisation du bouclage - Test dans module " & "Tab_Calcul_Debit_Recyclage", "Bouclage ECS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Verif = False
                                    Exit Sub
                                Else
                                    ' The return-side continuation is the first non-column inlet
                                    ' of return pipe Qbcl_tronçon_aval_r; again 0 means not found.
                                    For j = 1 To Reseau._TuyauR(Qbcl_tronçon_aval_r).Tronçon_Amont.Count
                                        Qbcl_tronçon_aval = Reseau._TuyauR(Qbcl_tronçon_aval_r).Tronçon_Amont(j - 1) - 1
                                        If Reseau._TuyauR(Qbcl_tronçon_aval).i_colonne = 0 Then
                                            Qbcl_rev_r = Qbcl_tronçon_aval
                                            Exit For
                                        End If
                                    Next
                                    If Qbcl_rev_r = 0 Then
                                        MessageBox.Show("Pb de modélisation du bouclage - Test dans module " & "Tab_Calcul_Debit_Recyclage", "Bouclage ECS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        Verif = False
                                        Exit Sub
                                    End If

                                End If

                                ' Décomposition du débit Bouclage
                                For j = 1 To .Item(i).Tronçon_Aval.Count
                                    Qbcl_tronçon_aval = .Item(i).Tronçon_Aval(j - 1) - 1
                                    If .Item(Qbcl_tronçon_aval).i_colonne <> 0 Then
                                        ' With Terminal = False the share is Q_Amont × Pcol /
                                        ' (Pcol + Prest). For example, a node flow of 0.2 with
                                        ' column losses of 300 W and onward losses of 900 W gives
                                        ' 0.2 × 300 / 1200 = 0.05.
                                        Pth_Reseau_Distrib = Reseau._Tuyau(Qbcl_rev).PthCumul + Reseau._TuyauR(Qbcl_rev_r).PthCumul                                          'Synchro avec la Fonction Pth_Reseau_Terminal voir plus haut
                                        Call Calcul_Affichage_Colonne(i, j - 1, Pth_Reseau_Distrib, .Item(i).Qbcl, False, Qbcl_tronçon_aval, N_bcl, Pth_Aval, Q, Rg, Som_Q_Tr, Som_Q_Retenu, Verif)                                       'Attention le dernier paramètre(ici Verif) doit être mis en dernier
                                        If Verif = False Then Exit Sub
                                        ' Affichage
                                        Call Tab_Colonne(i, Qbcl_tronçon_aval, N_bcl, Pth_Aval, Q, Rg, rtf)
                                        ' The remainder starts from the node's flow and loses each
                                        ' column's raw share Q, taken before the Qbcl_min and Vmin
                                        ' raises. For example, 0.2 − 0.05 leaves 0.15. That value
                                        ' is written to Qbcl_rev and becomes the flow split at the
                                        ' next node, since i moves there.
                                        If Som_Q_Reseau_Distrib = 0 Then
                                            Som_Q_Reseau_Distrib = .Item(i).Qbcl - Q
                                        Else
                                            Som_Q_Reseau_Distrib = Som_Q_Reseau_Distrib - Q
                                        End If
                                    End If
                                Next
                                ' Mise à jour de la boucle par le debit bouclage
                                .Item(Qbcl_rev).Qbcl = Som_Q_Reseau_Distrib
                                ' Mise à jour  -  i
                                i = Qbcl_rev
                            End With
                        End If
                    Loop
                Next k
            End With

            ' Totalisation Débit G.I
            rtf.WriteStartGroup()

            rtf.FontSize = 9
            ' Totals row: Som_Q_Tr sums the raw proportional shares, and Som_Q_Retenu sums the
            ' retained flows after the minimum-flow and minimum-velocity raises. Both are
            ' accumulated by Calcul_Affichage_Colonne over every column of every collector and are
            ' shown per hour.
            rtf.BeginRow(70, 70, 70, 70, 70)

            'dimensionnement du tableau
            'ligne 1 : Titre du tableau

            rtf.DeclareCell(4000, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.Bold = True
            rtf.Italic = True
            rtf.WriteString((Som_Q_Tr * 3600).ToString("#,##0.0"))
            rtf.Bold = False
            rtf.Italic = False
            rtf.EndCell()

            rtf.DeclareCell(2400, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("")
            rtf.EndCell()

            rtf.DeclareCell(800, &HFF000000, RtfAnsiTextWriter.VerticalAlign.BOTTOM, 10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString((Som_Q_Retenu * 3600).ToString("#,##0.0"))
            rtf.EndCell()

            rtf.EndRow()

            rtf.WriteEndGroup()

        End With
    End Sub

    ''' <summary>
    ''' Gives one column its flow; j is the node and k the outlet position. It finds the column's
    ''' supply head and its return run up to the collector junction, then computes the share from
    ''' their cumulative losses. The share is raised to Qbcl_min, then to the flow matching Vmin in
    ''' the return bore. It is written along the column's supply and return pipes. Som_Q_Tr and
    ''' Som_Q_Retenu are running totals that the caller keeps across calls.
    ''' </summary>
    Private Sub Calcul_Affichage_Colonne(ByVal j As Integer _
                                         , ByVal k As Integer _
                                         , ByVal Tot_Pth_Reseau As Double _
                                         , ByVal Q_Amont As Double _
                                         , ByVal Terminal As Boolean _
                                         , ByRef N_colo As Integer _
                                         , ByRef N_bcl As Integer _
                                         , ByRef Tot_Pth_Colonne As Double _
                                         , ByRef QbclW As Double _
                                         , ByRef V_Tr As Double _
                                         , ByRef Som_Q_Tr As Double _
                                         , ByRef Som_Q_Retenu As Double _
                                         , ByRef Verif As Boolean _
                                         )
        Dim IW1 As Boolean = True
        Dim Item, Iw_Colo, Iw_Circuit, i, i_tete_colo As Integer

        ' IW0 and IW1 are the two Case values of the Terminal switch; VB accepts a variable as a
        ' Case expression.
        Const IW0 As Boolean = False

        With Reseau
            ' Calcul du débit en fonction du débit de bouclage et des pth(w)
            ' on prend le premier test dans la colonne k (soit deux) SI existant sinon un seul
            With ._Tuyau
                ' N_colo is the outlet pipe itself. If it is not the column head, the walk follows
                ' first outlets until it reaches a pipe flagged Tete_Colonne.
                Item = .Item(j).Tronçon_Aval(k) - 1
                N_colo = Item
                If Not .Item(Item).Tete_Colonne Then
                    Do
                        Iw_Colo = .Item(Item).Tronçon_Aval(0) - 1
                        If .Item(Iw_Colo).Tete_Colonne Then
                            i_tete_colo = Iw_Colo
                            Exit Do
                        Else
                            Item = Iw_Colo
                        End If
                    Loop
                Else
                    i_tete_colo = Item
                End If
            End With
            ' Recup du tronçon de bouclage de la colonne i
            With ._TuyauR
                ' The column's own return pipe is the one whose Tronçon_Distrib, a 1-based supply
                ' number, names the column head. If the loop finds no match, i ends at Count + 1,
                ' so N_bcl equals Count and the error branch runs.
                For i = 1 To .Count
                    If .Item(i - 1).Tronçon_Distrib = i_tete_colo + 1 Then Exit For
                Next

                N_bcl = i - 1
                If N_bcl = .Count Then
                    MessageBox.Show("Pb de modélisation du bouclage - Test dans module " & "Calcul_Affichage_Colonne", "Bouclage ECS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Verif = False
                    Exit Sub
                Else

                    ' recherche du collecteur si colonnes en tête
                    Do
                        ' From that return pipe the walk moves downstream while the next pipe has
                        ' a single inlet. It stops before the first pipe with several inlets (the
                        ' junction), so N_bcl ends on the last return pipe of the column run.
                        Iw_Colo = .Item(i - 1).Tronçon_Aval(0)
                        If .Item(Iw_Colo - 1).Tronçon_Amont.Count > 1 Then
                            Exit Do
                        Else
                            N_bcl = Iw_Colo - 1
                            i = Iw_Colo
                        End If
                    Loop

                End If
            End With

            ' The column's loss is the cumulative loss of its supply outlet pipe plus that of its
            ' last return pipe.
            Tot_Pth_Colonne = ._Tuyau(N_colo).PthCumul + ._TuyauR(N_bcl).PthCumul
            ' Collector mode weighs the column's losses against their sum with Tot_Pth_Reseau, so
            ' the onward circuit keeps the rest. Distribution mode divides by Tot_Pth_Reseau
            ' alone, and the shares add up to Q_Amont only when it equals the sum of the columns'
            ' losses. For example, Q_Amont 0.3 with a 200 W column and 600 W in total gives 0.1.
            Select Case Terminal
                Case IW0          ' Collecteur
                    QbclW = Q_Amont * Tot_Pth_Colonne / (Tot_Pth_Colonne + Tot_Pth_Reseau) '12
                Case IW1          ' Distribution
                    QbclW = Q_Amont * Tot_Pth_Colonne / Tot_Pth_Reseau     '13

            End Select

            ' Som_Q_Tr accumulates the raw share before any minimum is applied; the stored flow is
            ' then at least Qbcl_min.
            Som_Q_Tr += QbclW
            ._Tuyau(N_colo).Qbcl = Math.Max(QbclW, .Qbcl_min)

            ' V_Tr is the velocity in the column's return bore at that flow, and it is returned
            ' unchanged even if the next line raises the flow.
            V_Tr = ._Tuyau(N_colo).Qbcl / 1000 / (Math.PI * ._TuyauR(N_bcl).Øint ^ 2 / 4)

            ' Below Vmin the flow becomes 1000 × Vmin × π·Øint²/4. For example, Vmin 0.2 and Øint
            ' 0.016 give 1000 × 0.2 × 0.000201 ≈ 0.040.
            If V_Tr < .Vmin Then ._Tuyau(N_colo).Qbcl = 1000 * .Vmin * Math.PI * ._TuyauR(N_bcl).Øint ^ 2 / 4       ' Affectation de la vitesse minimale dans la tuyauterie retour

            ' Som_Q_Retenu accumulates the flow actually kept.
            Som_Q_Retenu += ._Tuyau(N_colo).Qbcl

            With ._Tuyau
                ' When the outlet is not the head itself, every supply pipe from the one after the
                ' outlet down to the head receives the same flow, following first outlets.
                If N_colo <> i_tete_colo Then
                    Iw_Colo = .Item(N_colo).Tronçon_Aval(0) - 1
                    Do
                        .Item(Iw_Colo).Qbcl = .Item(N_colo).Qbcl
                        If Iw_Colo = i_tete_colo Then
                            Exit Do
                        End If
                        Iw_Colo = .Item(Iw_Colo).Tronçon_Aval(0) - 1
                    Loop
                End If
            End With

            ' Le débit au départ de chaque tronçon doit être affiché
            With ._TuyauR
                ' The return side gets the same flow from N_bcl upstream along first inlets, up to
                ' the pipe whose Tronçon_Distrib names the column head, so the whole column loop
                ' carries one flow.
                .Item(N_bcl).Qbcl = Reseau._Tuyau(N_colo).Qbcl
                Iw_Circuit = N_bcl
                Do
                    .Item(Iw_Circuit).Qbcl = Reseau._Tuyau(N_colo).Qbcl
                    If .Item(Iw_Circuit).Tronçon_Distrib = i_tete_colo + 1 Then Exit Do
                    Iw_Circuit = .Item(Iw_Circuit).Tronçon_Amont(0) - 1
                Loop
            End With

        End With
    End Sub


    ''' <summary>
    ''' Splits the flow of supply fork j between its branches, pairing them with the inlets of
    ''' return pipe j1 by collector number. Each pair gets Qbcl(j) × (supply branch PthCumul +
    ''' return branch PthCumul) divided by the sum over all branches of both sides. Each return
    ''' branch receives the same value as its supply branch. Verif is not changed here.
    ''' </summary>
    Private Sub Calcul_Affichage_Circuit_Fourche(ByVal j As Integer _
                                                 , ByVal j1 As Integer _
                                                 , ByRef Verif As Boolean _
                                                 )

        Dim N_tronçon_duel As Integer
        Dim Iw_Ap As Integer
        Dim Iw_circuit As Integer
        Dim i, k As Integer ' Compteurs de boucles
        Dim Qbcl, PthCumul As Double

        With Reseau
            ' Calcul pth
            With ._Tuyau
                ' The number of supply outlets also bounds the return-side loops, so return pipe
                ' j1 needs at least that many inlets.
                N_tronçon_duel = .Item(j).Tronçon_Aval.Count
                Qbcl = .Item(j).Qbcl
                PthCumul = 0
                For k = 1 To N_tronçon_duel

                    If .Item(j).Tronçon_Aval.Count = 0 Then Exit For
                    Iw_Ap = .Item(j).Tronçon_Aval(k - 1) - 1
                    PthCumul = PthCumul + .Item(Iw_Ap).PthCumul
                Next k

            End With

            ' Explication : le débit est le même sur le départ et retour sous forme de fourche mixte, on reporte le débit au lieu de le calculé sinon il peut avoir pb si les 2 sections sont différente

            With ._TuyauR
                .Item(j1).Qbcl = Qbcl
                ' Calcul pth
                For k = 1 To N_tronçon_duel

                    If .Item(j1).Tronçon_Amont.Count = 0 Then Exit For
                    Iw_Ap = .Item(j1).Tronçon_Amont(k - 1) - 1
                    PthCumul = PthCumul + .Item(Iw_Ap).PthCumul
                Next k
            End With

            ' Recherche de la porte ouverte
            '  Traitement des deux champs, départ par départ
            For k = 1 To N_tronçon_duel          ' départ par départ
                ' For each supply branch, the paired return branch is the first inlet of j1 with
                ' the same collecteur; if none matches, the last inlet examined is used. For
                ' example, a fork flow of 0.3 with pairs of 200 + 100 W and 400 + 200 W out of 900
                ' W gives 0.1 and 0.2.
                Iw_Ap = ._Tuyau(j).Tronçon_Aval(k - 1) - 1
                ' Circuit le plus proche
                For i = 1 To N_tronçon_duel
                    If ._TuyauR(j1).Tronçon_Amont.Count = 0 Then Exit For
                    Iw_circuit = ._TuyauR(j1).Tronçon_Amont(i - 1) - 1
                    ' Compare des collecteurs
                    If ._Tuyau(Iw_Ap).collecteur = ._TuyauR(Iw_circuit).collecteur Then Exit For
                Next
                ' Calcul
                ._Tuyau(Iw_Ap).Qbcl = Qbcl * (._Tuyau(Iw_Ap).PthCumul + ._TuyauR(Iw_circuit).PthCumul) / PthCumul
                ._TuyauR(Iw_circuit).Qbcl = ._Tuyau(Iw_Ap).Qbcl
            Next

        End With
    End Sub

    ''' <summary>
    ''' Finds the index jn of the return pipe to pair with pure-fork supply pipe j. It first climbs
    ''' the supply side to the fork or start above j. From the departure (index 0) it picks the
    ''' inlet of return pipe 0 on j's collector. Otherwise it goes through a column hanging from
    ''' that fork to reach the return junction and the non-column return pipe entering it. Verif is
    ''' cleared only when no return pipe names the column head.
    ''' </summary>
    Private Sub Recherche_index_tron_Recyclage(ByVal j As Integer _
                                               , ByRef jn As Integer _
                                               , ByRef Verif As Boolean _
                                               )
        Dim jcol As Integer
        Dim x As Integer
        Dim coll As Integer
        Dim T As Integer
        Dim Retour, i, k As Integer
        jcol = j


        With Reseau

            ' Recherche du circuit amont
            Do
                ' Si terminal
                If ._Tuyau(jcol).Tronçon_Amont.Count = 0 Then Exit Do
                ' Si débute du xéme circuit
                If ._Tuyau(jcol).Tronçon_Amont(0) = 0 Then Exit Do

                ' The climb moves to the upstream pipe while that pipe has a single outlet, and
                ' stops on it once it has several. It stops without moving when there is no inlet,
                ' when the inlet number is 0, or when the upstream pipe has no outlets.
                x = ._Tuyau(jcol).Tronçon_Amont(0) - 1
                If ._Tuyau(x).Tronçon_Aval.Count = 0 Then
                    Exit Do
                ElseIf ._Tuyau(x).Tronçon_Aval.Count = 1 Then
                    jcol = x
                Else
                    jcol = x
                    Exit Do
                End If
            Loop


            If jcol = 0 Then
                ' Circuit principal : recherche du retour sur le même collecteur
                For coll = 1 To ._TuyauR(jcol).Tronçon_Amont.Count
                    x = ._TuyauR(jcol).Tronçon_Amont(coll - 1) - 1
                    If ._TuyauR(x).collecteur = ._Tuyau(j).collecteur Then
                        jn = x
                        Exit For
                    End If
                Next
            Else
                ' Scanning stops at the first outlet with collecteur 0; otherwise x is left on the
                ' last outlet.
                For coll = 1 To ._Tuyau(jcol).Tronçon_Aval.Count
                    x = ._Tuyau(jcol).Tronçon_Aval(coll - 1) - 1
                    ' Si le maillage existe sinon, on passe directement sur la fourche Recyclage
                    If ._Tuyau(x).collecteur = 0 Then
                        Exit For
                    End If
                Next

                ' T is the head pipe of the column that x belongs to (same i_colonne, Tete_Colonne
                ' set); it stays 0 when no such pipe exists.
                For Each P As Tuyau In ._Tuyau
                    If P.i_colonne = ._Tuyau(x).i_colonne AndAlso P.Tete_Colonne Then
                        T = ._Tuyau.IndexOf(P)
                        Exit For
                    End If
                Next


                With ._TuyauR
                    ' The column's return pipe is the one whose Tronçon_Distrib is T + 1; a loop
                    ' that finds no match leaves Retour at Count + 1.
                    For Retour = 1 To .Count
                        If .Item(Retour - 1).Tronçon_Distrib = T + 1 Then
                            Exit For
                        End If
                    Next
                    If Retour = .Count + 1 Then
                        MessageBox.Show("Erreur calculé", "Module " & "Recherche_index_tron_Recyclage", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Verif = False
                        Exit Sub
                    End If

                    ' Si la colonne se trouve en début de tronçon, recherche du collecteur amont
                    k = Retour - 1

                    ' As in Calcul_Affichage_Colonne, the walk follows first outlets while the
                    ' next return pipe has one inlet, so k ends on the column's last return pipe
                    ' and jn on the junction after it.
                    Do
                        i = .Item(Retour - 1).Tronçon_Aval(0)
                        If .Item(i - 1).Tronçon_Amont.Count > 1 Then
                            Exit Do
                        Else
                            k = i - 1
                            Retour = i
                        End If
                    Loop

                    ' Jn définie dans la subroutine [Point Ouvert (Recyclage)]
                    jn = .Item(k).Tronçon_Aval(0) - 1
                    ' Boucle de vérification de l'index + colonne non débutante
                    For Each P As Tuyau In Reseau._TuyauR

                        ' Avec la colonne
                        If P.i_colonne = 0 AndAlso P.Tronçon_Aval(0) - 1 = jn Then

                            ' jn then moves to the non-column return pipe that feeds the same
                            ' junction; if none is found, jn stays on the junction.
                            jn = Reseau._TuyauR.IndexOf(P)
                            Exit For

                        End If
                    Next
                End With
            End If
        End With
    End Sub

End Module
