' Traces loop circuits through the supply pipes (General.Reseau._Tuyau) and return pipes
' (_TuyauR), whose Tronçon_Aval and Tronçon_Amont lists hold 1-based pipe numbers. From a supply
' branch the code follows first downstream links to a column head, finds the return pipe whose
' Tronçon_Distrib names that head, then walks the return side to the first junction.
' Calcul_Affichage_Circuit yields that junction as N_Rbcl, and Pth_Reseau_Terminal sums supply and
' return cumulative losses; both signal model errors by message box and Verif = False. Tab_Circuit
' and Tab_Colonne write eight-cell RTF table rows, and Correction_Debits_Recyclage rebuilds
' collector Qbcl flows from column flows.
Option Strict Off
Option Explicit On

Partial Module code_calcul

#Region "Circuit d'un tronçon - Qbcl - Pertes Loop"
    ''' <summary>
    ''' Identification boucle et tronçon de distribution
    ''' </summary>
    ''' <param name="j"></param>
    ''' <param name="k1"></param>
    ''' <param name="N_Rbcl"></param>
    ''' <param name="Verif"></param>
    ''' <remarks></remarks>
    Private Sub Calcul_Affichage_Circuit(ByVal j As Integer, ByVal k1 As Integer, ByRef N_Rbcl As Integer, ByRef Verif As Boolean)
        Dim l1, i_circuit, i, k As Integer
        Dim test As Boolean
        With General.Reseau._Tuyau

            ' A k1 of 100 switches the whole search off, so N_Rbcl and Verif keep whatever values
            ' the caller passed in.
            If k1 <> 100 Then
                ' Only an empty downstream list is caught here, so k1 must already be a valid
                ' 0-based position in Tronçon_Aval.
                If .Item(j).Tronçon_Aval.Count = 0 Then
                    MessageBox.Show("Pb modélisation: pas de tronçon aval correspondant au tronçon de distribution n°" & (j + 1).ToString, "Module Calcul_Affichage_Circuit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Verif = False
                    Exit Sub

                End If

                ' Tronçon_Aval holds 1-based pipe numbers, hence the - 1 to get a list index; the
                ' same conversion recurs throughout the module.
                i_circuit = .Item(j).Tronçon_Aval(k1) - 1

                If Not (.Item(i_circuit).Tete_Colonne) Then
                    ' Follows the first downstream link until a pipe flagged Tete_Colonne is
                    ' reached. Reaching such a pipe is the only exit, so each chain must end in a
                    ' column head. Example: Tronçon_Aval(k1) = 4, pipe 4 leads to 7 and pipe 7
                    ' leads to 9, with only 9 flagged; i ends as 8 (0-based).
                    Do
                        l1 = .Item(i_circuit).Tronçon_Aval(0) - 1
                        If .Item(l1).Tete_Colonne Then
                            i = l1
                            Exit Do
                        Else
                            i_circuit = l1
                        End If
                    Loop
                Else
                    i = i_circuit
                End If
            End If
        End With
        'En entrée i = N° Tr dist , = N° TroncR en cours en sortie
        With General.Reseau._TuyauR
            If k1 <> 100 Then
                test = False
                ' Linear search for the first return pipe whose Tronçon_Distrib equals the 1-based
                ' number of the column head; l1 keeps the 1-based position of the match.
                For ii As Integer = 1 To .Count
                    If .Item(ii - 1).Tronçon_Distrib = i + 1 Then
                        l1 = ii
                        test = True
                        Exit For
                    End If
                Next
                If test = False Then
                    MessageBox.Show("Pb modélisation: impossible de trouver le n° de tronçon coté boucle correspondant au tronçon de distribution n°" & (i + 1).ToString, "Module Calcul_Affichage_Circuit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Verif = False
                    Exit Sub
                End If

                ' i is reused to remember the starting return pipe so the collector error message
                ' below can name it.
                i_circuit = l1 - 1
                i = i_circuit

                ' Walks downstream on the return side until the next pipe has more than one
                ' upstream link, a point where several branches meet; i_circuit stays on the last
                ' pipe before that pipe.
                Do
                    k = .Item(l1 - 1).Tronçon_Aval(0)
                    If .Item(k - 1).Tronçon_Amont.Count > 1 Then
                        Exit Do
                    Else
                        i_circuit = k - 1
                        l1 = k
                        If l1 = 1 Then
                            Exit Do
                        End If
                    End If
                Loop

                ' Arriving at pipe number 1 is the signal that the walk ended without meeting any
                ' pipe with several upstream links.
                If l1 = 1 Then
                    MessageBox.Show("Pb modélisation: pas de collecteur côté boucle reprenant le tronçon boucle n°" & (i + 1).ToString, "Module Calcul_Affichage_Circuit", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Verif = False
                    Exit Sub
                End If

                ' N_Rbcl is the 0-based index of the meeting pipe itself, one step past i_circuit,
                ' whereas Pth_Reseau_Terminal stops one pipe earlier for its loss sum.
                N_Rbcl = .Item(i_circuit).Tronçon_Aval(0) - 1
            End If

        End With
    End Sub

#End Region

#Region "Pertes de charge - Réseau Terminal"
    ''' <summary>
    ''' Parcours direct T.Terminal poiur recherche T Rebouclage....
    ''' </summary>
    ''' <param name="j">j = N° Tuyau en cours</param>
    ''' <param name="k">Tuyau aval k en cours .Tronçon_Aval(k)</param>
    ''' <param name="Tot_Pth_Reseau">Cumul des pertes de charge/réseau terminal</param>
    ''' <param name="Verif"></param>
    ''' <remarks></remarks>
    Private Sub Pth_Reseau_Terminal(ByVal j As Integer, ByVal k As Integer, ByRef Tot_Pth_Reseau As Double, ByRef Verif As Boolean)
        Dim k1, l1, l2, test_cc, indice_escourtier As Integer
        Dim Pth As Double = 0
        With General.Reseau._Tuyau
            ' test_cc keeps the first pipe of the branch, whose PthCumul is used at the end, while
            ' k1 moves on towards the column head.
            k1 = .Item(j).Tronçon_Aval(k) - 1
            test_cc = k1
            If Not (.Item(k1).Tete_Colonne) Then
                Do
                    l1 = .Item(k1).Tronçon_Aval(0) - 1
                    If .Item(l1).Tete_Colonne Then
                        l2 = l1
                        Exit Do
                    Else
                        k1 = l1
                    End If
                Loop
            Else
                l2 = k1
            End If
        End With

        With General.Reseau._TuyauR

            ' When no return pipe matches, the For loop ends with l1 = .Count + 1, so
            ' indice_escourtier equals .Count, which is the not-found signal tested next.
            For l1 = 1 To .Count
                If .Item(l1 - 1).Tronçon_Distrib = l2 + 1 Then
                    Exit For
                End If
            Next

            indice_escourtier = l1 - 1

            If indice_escourtier = .Count Then
                MessageBox.Show("Pb de modélisation du bouclage - Test dans module Pth_Reseau_Terminal", "Bouclage ECS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Verif is only ever set to False; on success it keeps the caller's value, and on
                ' failure Tot_Pth_Reseau is left unchanged.
                Verif = False
            Else
                ' Same walk as in Calcul_Affichage_Circuit but without the pipe-1 stop. Example:
                ' match at position 3, its downstream pipe 5 has one upstream, pipe 5 leads to 7
                ' with two upstreams, so indice_escourtier ends as 4.
                Do
                    l1 = .Item(l1 - 1).Tronçon_Aval(0)
                    If .Item(l1 - 1).Tronçon_Amont.Count > 1 Then
                        Exit Do
                    Else
                        indice_escourtier = l1 - 1
                    End If
                Loop

                ' The branch loss is the supply cumulative loss of the first branch pipe plus the
                ' return cumulative loss of the pipe before the meeting point; it is added to the
                ' caller's running total rather than assigned.
                Pth = General.Reseau._Tuyau(test_cc).PthCumul + General.Reseau._TuyauR(indice_escourtier).PthCumul
                Tot_Pth_Reseau += Pth
            End If
        End With

    End Sub

#End Region

#Region "Affichage ligne colonne"

    ''' <summary>
    ''' Ecriture des lignes "circuit - colonne"
    ''' </summary>
    ''' <param name="j"></param>
    ''' <param name="N_Rbcl"></param>
    ''' <param name="rtf"></param>
    ''' <remarks></remarks>
    Private Sub Tab_Circuit(ByVal j As Integer, ByVal N_Rbcl As Integer, ByRef rtf As To_Rtf.RtfAnsiTextWriter)
        Dim j1 As Integer
        Dim n_colonneString As String = String.Empty

        With General.Reseau._Tuyau
            ' Collects the column numbers of every downstream pipe of j. With Option Strict Off a
            ' non-zero i_colonne counts as True, so column 0 is left out; columns 3 and 5 give " 3
            ' 5".
            For i As Integer = 1 To .Item(j).Tronçon_Aval.Count
                j1 = .Item(j).Tronçon_Aval(i - 1) - 1
                If .Item(j1).i_colonne Then n_colonneString &= " " & .Item(j1).i_colonne.ToString
            Next
        End With
        ' The row declares eight cells with the same widths as the Tab_Colonne row, so both kinds
        ' of row line up in one table.
        rtf.WriteStartGroup()
        rtf.FontSize = 8
        rtf.BeginRow(70, 70, 70, 70, 70)
        'Colonne 1
        rtf.DeclareCell(2000, _
                        Color.Black, _
                        To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                        10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("A/R alim colonne " & n_colonneString)
        rtf.EndCell()

        'colonne 2
        rtf.DeclareCell(1200, _
                        Color.Black, _
                        To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                        10, 10, 10, 10)
        rtf.BeginCell(True)
        ' j and N_Rbcl are 0-based indices shown here as 1-based numbers.
        rtf.WriteString((j + 1).ToString & " / " & (N_Rbcl + 1).ToString)
        rtf.EndCell()

        'Colonne 3
        rtf.DeclareCell(800, _
                       Color.Black, _
                       To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                       10, 10, 10, 10)
        rtf.BeginCell(True)
        ' Total loop loss for the pair is supply PthCumul of j plus return PthCumul of N_Rbcl. The
        ' "#,###.0" format has no required integer digit, so 0.4 prints as ".4" while the other
        ' cells use "#,##0.0".
        rtf.WriteString((General.Reseau._Tuyau(j).PthCumul + General.Reseau._TuyauR(N_Rbcl).PthCumul).ToString("#,###.0"))
        rtf.EndCell()

        rtf.DeclareCell(800, _
                Color.Black, _
                To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString((General.Reseau._Tuyau(j).Qbcl * 3600).ToString("#,##0.0"))
        rtf.EndCell()

        rtf.DeclareCell(800, _
                Color.Black, _
                To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                10, 10, 10, 10)
        ' The blank cells keep this row at eight cells, under the Tab_Colonne columns for
        ' recommended flow, velocity and regulated flow.
        rtf.BeginCell(True)
        rtf.WriteString("")
        rtf.EndCell()

        rtf.DeclareCell(800, _
             Color.Black, _
             To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
             10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("")
        rtf.EndCell()

        rtf.DeclareCell(800, _
            Color.Black, _
            To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
            10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("")
        rtf.EndCell()

        rtf.DeclareCell(800, _
                Color.Black, _
                To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("")
        rtf.EndCell()

        rtf.EndRow()
        rtf.WriteEndGroup()
    End Sub

    ''' <summary>
    ''' Ecriture des lignes "colonne/boucle"
    ''' </summary>
    ''' <param name="j"></param>
    ''' <param name="N_colo"></param>
    ''' <param name="N_bcl"></param>
    ''' <param name="Tot_Pth_Colonne"></param>
    ''' <param name="QbclW"></param>
    ''' <param name="V_Tr"></param>
    ''' <param name="rtf"></param>
    ''' <remarks></remarks>
    Private Sub Tab_Colonne(ByVal j As Integer, ByVal N_colo As Integer, ByVal N_bcl As Integer, ByVal Tot_Pth_Colonne As Double, ByVal QbclW As Double, ByVal V_Tr As Double, ByRef rtf As To_Rtf.RtfAnsiTextWriter)
        rtf.WriteStartGroup()
        rtf.FontSize = 8
        rtf.BeginRow(70, 70, 70, 70, 70)
        'Colonne 1
        rtf.DeclareCell(2000, _
                        Color.Black, _
                        To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                        10, 10, 10, 10)
        rtf.BeginCell(True)
        ' The label uses the column number stored on pipe N_colo, while the next cell shows the
        ' 0-based indices N_colo and N_bcl as 1-based numbers.
        rtf.WriteString("A/R colonne " & General.Reseau._Tuyau(N_colo).i_colonne.ToString)
        rtf.EndCell()

        'colonne 2
        rtf.DeclareCell(1200, _
                        Color.Black, _
                        To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                        10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString((N_colo + 1).ToString & " - " & (N_bcl + 1).ToString)
        rtf.EndCell()

        'Colonne 3
        rtf.DeclareCell(800, _
                       Color.Black, _
                       To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                       10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(Tot_Pth_Colonne.ToString("#,##0.0"))
        rtf.EndCell()

        'Colonne 4 - Qbcl calculé
        rtf.DeclareCell(800, _
                Color.Black, _
                To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                10, 10, 10, 10)
        rtf.BeginCell(True)
        ' Bold and italic are switched off again before EndCell so that only this computed-flow
        ' cell is emphasised.
        rtf.Bold = True
        rtf.Italic = True
        rtf.WriteString((QbclW * 3600).ToString("#,##0.0"))
        rtf.Bold = False
        rtf.Italic = False
        rtf.EndCell()

        'Colonne 5 - Qbcl préconisé
        rtf.DeclareCell(800, _
                Color.Black, _
                To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                10, 10, 10, 10)
        rtf.BeginCell(True)
        ' The recommended value is the network-wide Qbcl_min, so it is identical on every column
        ' row.
        rtf.WriteString((General.Reseau.Qbcl_min * 3600).ToString("#,##0.0"))
        rtf.EndCell()

        'Colonne 6 - V tuyau Aller
        rtf.DeclareCell(800, _
                 Color.Black, _
                 To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(V_Tr.ToString("#0.00"))
        rtf.EndCell()

        ' Exactly one cell is written in either branch, keeping the row at eight cells. The pipe's
        ' Qbcl shows only when V_Tr is below Vmin: with Vmin 0.2, a V_Tr of 0.15 shows the flow
        ' and 0.25 leaves the cell blank.
        If V_Tr < General.Reseau.Vmin Then
            rtf.DeclareCell(800, _
                Color.Black, _
                To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString((General.Reseau._Tuyau(N_colo).Qbcl * 3600).ToString("#,##0.0"))
            rtf.EndCell()
        Else
            rtf.DeclareCell(800, _
                Color.Black, _
                To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                10, 10, 10, 10)
            rtf.BeginCell(True)
            rtf.WriteString("")
            rtf.EndCell()

        End If


        'Colonne 8 - Qbcl de régulation
        rtf.DeclareCell(800, _
                Color.Black, _
                To_Rtf.RtfAnsiTextWriter.VerticalAlign.Top, _
                10, 10, 10, 10)
        rtf.BeginCell(True)
        ' The regulation cell always repeats the stored Qbcl of N_colo, so it equals the previous
        ' cell whenever that one is filled.
        rtf.WriteString((General.Reseau._Tuyau(N_colo).Qbcl * 3600).ToString("#,##0.0"))
        rtf.EndCell()

        rtf.EndRow()
        rtf.WriteEndGroup()
    End Sub
#End Region


    ''' <summary>
    ''' Correction des débits de recyclage...
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Correction_Debits_Recyclage()
        'Init "Qbcl" Colonne Départ et Retour
        With General.Reseau
            ' Only pipes outside any column (i_colonne = 0) are zeroed, so the += sums below start
            ' from zero there while column pipes keep the flows being summed.
            For Each Tuy_L As Tuyau In ._Tuyau
                If Tuy_L.i_colonne = 0 Then Tuy_L.Qbcl = 0
            Next
            For Each Tuy_L As Tuyau In ._TuyauR
                If Tuy_L.i_colonne = 0 Then Tuy_L.Qbcl = 0
            Next

            Dim i_N1, N_colo, N_coloP, N1, N1_deb, cpt_dist As Integer

            ' Collectors are handled from the highest number down; a non-column branch met while
            ' climbing contributes whatever Qbcl it holds at that moment, so the results depend on
            ' this order.
            For i As Integer = .Collecteur_D_Nbre To 1 Step -1  'Le plus à droite vers gauche

                'Premier collecteur en aval de la prod suivante  
                N_coloP = .Collecteur_Ex(i)
                ' Collecteur_Ex(i) is a 1-based pipe number; each of that pipe's downstream
                ' branches is traced to its column head.
                cpt_dist = ._Tuyau(N_coloP - 1).Tronçon_Aval.Count

                For j As Integer = 1 To cpt_dist


                    i_N1 = ._Tuyau(N_coloP - 1).Tronçon_Aval(j - 1) - 1

                    If ._Tuyau(i_N1).Tete_Colonne = True Then
                        N1_deb = i_N1
                    Else

                        ' When the branch is not itself a head, the head is the first pipe with
                        ' the same i_colonne flagged Tete_Colonne; if none matches, N1_deb keeps
                        ' the value from the previous branch.
                        For Each tuyauL As Tuyau In ._Tuyau
                            If tuyauL.i_colonne = ._Tuyau(i_N1).i_colonne Then
                                If tuyauL.Tete_Colonne Then
                                    N1_deb = ._Tuyau.IndexOf(tuyauL)
                                    Exit For
                                End If
                            End If
                        Next

                    End If

                    General.Reseau._Tuyau(N_coloP - 1).Qbcl += General.Reseau._Tuyau(N1_deb).Qbcl
                Next

                ' When the end pipe is also the origin pipe, the collector is complete after the
                ' branch sums above.
                If N_coloP = .Collecteur_Or(i) Then Continue For
                ' Climbs through Tronçon_Amont(0) towards Collecteur_Or(i): each upstream pipe
                ' copies the total of the pipe just left, then adds its other branches. Example:
                ' end 12, origin 10, so pipe 12 holds its columns, pipe 11 = pipe 12 + columns off
                ' 11, pipe 10 = pipe 11 + columns off 10, and the loop stops.
                Do

                    'On remonte la mine jusqu'à trouver une prod différente
                    N_colo = N_coloP

                    N_coloP = General.Reseau._Tuyau(N_colo - 1).Tronçon_Amont(0)

                    General.Reseau._Tuyau(N_coloP - 1).Qbcl = General.Reseau._Tuyau(N_colo - 1).Qbcl

                    'Ajout des colonnes rencontré en cours de route
                    For j As Integer = 1 To General.Reseau._Tuyau(N_coloP - 1).Tronçon_Aval.Count

                        N1 = General.Reseau._Tuyau(N_coloP - 1).Tronçon_Aval(j - 1) - 1

                        If General.Reseau._Tuyau(N1).i_colonne > 0 Then
                            If General.Reseau._Tuyau(N1).Tete_Colonne Then
                                N1_deb = N1
                            Else

                                For Each tuyauL As Tuyau In ._Tuyau
                                    If tuyauL.i_colonne = ._Tuyau(N1).i_colonne And tuyauL.Tete_Colonne Then
                                        N1_deb = ._Tuyau.IndexOf(tuyauL)
                                        Exit For
                                    End If
                                Next
                            End If
                            General.Reseau._Tuyau(N_coloP - 1).Qbcl += General.Reseau._Tuyau(N1_deb).Qbcl
                        Else
                            ' The pipe just climbed from is also a downstream branch; skipping it
                            ' avoids counting its copied total twice.
                            If Not (N1 = N_colo - 1) Then
                                General.Reseau._Tuyau(N_coloP - 1).Qbcl += General.Reseau._Tuyau(N1).Qbcl
                            End If
                        End If

                    Next


                Loop While (Not (N_coloP = General.Reseau.Collecteur_Or(i)))

            Next

        End With

        'Qbcl t Retour
        With General.Reseau
            Dim i_R1, N_tuyau1, N_collecteurR, NT_E, cpt_dist_R, N1_deb As Integer
            'Cumule à droite

            For i As Integer = .Collecteur_R_Nbre To 1 Step -1 'le plus à droite de droite à gauche...


                'Première colonne descendante rencontrée
                N_collecteurR = .Collecteur_Ex_R(i)

                'Tu Aval de la Prod
                cpt_dist_R = ._TuyauR(N_collecteurR - 1).Tronçon_Amont.Count

                ' Return flow runs towards production, so the branches feeding Collecteur_Ex_R(i)
                ' are its Tronçon_Amont entries. Here every entry is traced, without an i_colonne
                ' test, and each branch's flow is read from the supply pipe it is paired with.
                For j As Integer = 1 To cpt_dist_R

                    i_R1 = ._TuyauR(N_collecteurR - 1).Tronçon_Amont(j - 1) - 1

                    N_tuyau1 = i_R1
                    Dim branché As Boolean

                    'Récupération car. Tuyau Aller 
                    If ._TuyauR(N_tuyau1).Tronçon_Amont.Count = 0 Then
                        ' A branch with no upstream pipe is its own start and names its supply
                        ' pipe through Tronçon_Distrib directly.
                        NT_E = ._TuyauR(N_tuyau1).Tronçon_Distrib

                    Else
                        ' N_tuyau1 becomes a 1-based number so the loop can treat it like the
                        ' Tronçon_Amont entries it reads.
                        N_tuyau1 += 1
                        Do
                            N_tuyau1 = ._TuyauR(N_tuyau1 - 1).Tronçon_Amont(0)
                            ' Under Option Strict Off the count converts to Boolean, so the climb
                            ' continues while the pipe still has an upstream link and stops on the
                            ' first pipe with none.
                            branché = (._TuyauR(N_tuyau1 - 1).Tronçon_Amont.Count)

                        Loop While branché

                        NT_E = ._TuyauR(N_tuyau1 - 1).Tronçon_Distrib

                    End If

                    ' NT_E is a 1-based supply pipe number, so the return collector takes the Qbcl
                    ' of the supply pipe paired with the start of the branch.
                    General.Reseau._TuyauR(N_collecteurR - 1).Qbcl += General.Reseau._Tuyau(NT_E - 1).Qbcl
                Next


                'Mise à jour jusqu'au collecteur en amont immédiat  
                If N_collecteurR = .Collecteur_Or_R(i) Then Continue For

                ' Walks downstream via Tronçon_Aval(0) towards Collecteur_Or_R(i), mirroring the
                ' supply-side climb: copy the previous total, then add column branches through
                ' their paired supply pipe and other branches through their own return Qbcl.
                Do
                    'On remonte...
                    N1_deb = N_collecteurR
                    N_collecteurR = ._TuyauR(N_collecteurR - 1).Tronçon_Aval(0)

                    General.Reseau._TuyauR(N_collecteurR - 1).Qbcl = General.Reseau._TuyauR(N1_deb - 1).Qbcl

                    'Ajout colonne éventuelles en cours de route
                    For j As Integer = 1 To ._TuyauR(N_collecteurR - 1).Tronçon_Amont.Count

                        N_tuyau1 = ._TuyauR(N_collecteurR - 1).Tronçon_Amont(j - 1) - 1

                        'Tuyau colonne montante

                        If ._TuyauR(N_tuyau1).i_colonne > 0 Then

                            'Récupération car. Tuyau Aller
                            If ._TuyauR(N_tuyau1).Tronçon_Amont.Count = 0 Then
                                NT_E = ._TuyauR(N_tuyau1).Tronçon_Distrib

                            Else
                                N_tuyau1 += 1
                                Do
                                    N_tuyau1 = ._TuyauR(N_tuyau1 - 1).Tronçon_Amont(0)
                                Loop While ._TuyauR(N_tuyau1 - 1).Tronçon_Amont.Count

                                NT_E = ._TuyauR(N_tuyau1 - 1).Tronçon_Distrib

                            End If

                            General.Reseau._TuyauR(N_collecteurR - 1).Qbcl += General.Reseau._Tuyau(NT_E - 1).Qbcl
                        Else
                            ' N1_deb holds the 1-based number of the pipe just left, so comparing
                            ' with N1_deb - 1 excludes that pipe and prevents a double count.
                            If N_tuyau1 <> N1_deb - 1 Then
                                General.Reseau._TuyauR(N_collecteurR - 1).Qbcl += General.Reseau._TuyauR(N_tuyau1).Qbcl
                            End If

                        End If

                    Next

                Loop While (Not (N_collecteurR = .Collecteur_Or_R(i)))

            Next

        End With

    End Sub

End Module
