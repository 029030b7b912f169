' Builds report content for pump and balancing-valve sizing, and matches pipe diameters against
' size tables for each material, writing into an RtfAnsiTextWriter that the caller passes by
' reference. Tab_Pompe adds the head losses held on Reseau to the Pdc_Max it is given, to form the
' network head and the total head. Determination_Nbre_Tour_Vanne_Reglage maps a column diameter to
' one or two valve sizes and interpolates a turn setting from each size's Kv table. D_Ext and
' libel_diametre both pick the smallest size whose inner diameter reaches a computed diameter: the
' first returns its outer diameter and the second its label. Both RTF routines open and close
' their own group, so they can be called one after another on the same writer.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports To_Rtf

Partial Module code_calcul

    ''' <summary>
    ''' Writes a five-row, two-column table: flow, network head, the two valve heads, then total
    ''' head. Every value except Q_deb comes from Reseau, so PdcVanne, PdcPrepECS, PdcClapet, HMVC
    ''' and HMVrd must already be computed when this runs.
    ''' </summary>
    Private Sub Tab_Pompe(ByVal Q_deb As Double, ByVal Pdc_Max As Double, ByRef rtf As RtfAnsiTextWriter)

        ' The group opened here is closed by WriteEndGroup at the end of the method, so the
        ' table's formatting stays inside one RTF group.
        rtf.WriteStartGroup()
        rtf.NewParagraph()

        ' Each row repeats the same pattern: declare a 6000-wide label cell and fill it, then
        ' declare a 1000-wide value cell and fill it, then close the row.
        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(6000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Débit  (L/h)")
        rtf.EndCell()
        rtf.DeclareCell(1000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        ' The format gives one decimal with thousands grouping in the current culture, e.g.
        ' 1234.56 is written as 1,234.6 under an English culture.
        rtf.WriteString(Q_deb.ToString("#,##0.0"))
        rtf.EndCell()
        rtf.EndRow()

        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(6000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Hauteur Manométrique Totale réseau  (mCE)")
        rtf.EndCell()
        rtf.DeclareCell(1000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        ' Network head is the sum of the worst-path loss and the three fixed losses, e.g. Pdc_Max
        ' 3.2 with 0.5, 1.0 and 0.3 gives 5.00.
        rtf.WriteString((Pdc_Max + Reseau.PdcVanne + Reseau.PdcPrepECS + Reseau.PdcClapet).ToString("#,##0.00"))
        rtf.EndCell()
        rtf.EndRow()

        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(6000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Hauteur Manométrique vanne compensatrice  (mCE)")
        rtf.EndCell()
        rtf.DeclareCell(1000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        ' "#0.00" has no thousands grouping, unlike the two summed rows.
        rtf.WriteString(Reseau.HMVC.ToString("#0.00"))
        rtf.EndCell()
        rtf.EndRow()

        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(6000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Hauteur Manométrique vanne réglage réseau le plus défavorisé  (mCE)")
        rtf.EndCell()
        rtf.DeclareCell(1000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString(Reseau.HMVrd.ToString("#0.00"))
        rtf.EndCell()
        rtf.EndRow()

        rtf.BeginRow(70, 70, 70, 70, 70)
        rtf.DeclareCell(6000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        rtf.WriteString("Hauteur Manométrique Totale HMT  (mCE)")
        rtf.EndCell()
        rtf.DeclareCell(1000, -16777216, RtfAnsiTextWriter.VerticalAlign.Top, 10, 10, 10, 10)
        rtf.BeginCell(True)
        ' Total head repeats the network-head sum and adds both valve heads, e.g. 5.00 + 0.80 +
        ' 1.20 gives 7.00. This row must stay consistent with the network-head row above if either
        ' sum changes.
        rtf.WriteString((Pdc_Max + Reseau.PdcVanne + Reseau.PdcPrepECS + Reseau.PdcClapet + Reseau.HMVrd + Reseau.HMVC).ToString("#,##0.00"))
        rtf.EndCell()
        rtf.EndRow()

        rtf.WriteEndGroup()

    End Sub
    ''' <summary>
    ''' Writes one or two sentences that give the number of turns for a balancing valve. Valve sizes
    ''' are chosen from the column's inner diameter, and the turns are interpolated from the TA_DNxx
    ''' Kv tables, which are read as rising with the index in half-turn steps.
    ''' </summary>
    Private Sub Determination_Nbre_Tour_Vanne_Reglage(ByVal Diam_Colonne As Double, ByVal Kv As Double, ByRef rtf As RtfAnsiTextWriter)

        Dim i As Integer
        Dim num_diam As Double
        Dim Ouv As Double

        'sélection de l'indice tableau de calibrage immédiatement inférieur à la colonne
        'modif : 02/02/2012 : SUPPRESSION DE LA VIDE ET PVC ROUGE DU CALCUL
        rtf.WriteStartGroup()

        ' Diam_Colonne is in metres and the thresholds below are in millimetres, e.g. 0.033
        ' becomes 33.
        num_diam = Diam_Colonne * 1000

        ' The branches are tested from the largest threshold down, so each ElseIf only sees
        ' diameters at or below the previous limit, e.g. 33 mm fails >50 and >40 and lands in the
        ' >32 branch.
        If num_diam > 50 Then 'ajout diamètre 50 le 24/02/12
            'choix valeurs TA étoile DN 50
            i = UBound(TA_DN50)
            ' The index is decremented before it is tested, so the first entry checked is UBound-1
            ' and i+1 stays inside the table. The loop stops at the highest entry whose Kv is
            ' below the requested Kv; if none is, i is held at 0.
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN50(i) < Kv Then Exit Do
            Loop
            ' Entry i stands for (i+1)*0.5 turns, and the fraction of the gap to entry i+1 adds up
            ' to half a turn. E.g. with entry 2 at 1.0 and entry 3 at 1.5, Kv 1.2 gives 0.4*0.5 +
            ' 1.0 + 0.5 = 1.7 turns. A Kv outside the table extrapolates past its ends.
            Ouv = ((Kv - TA_DN50(i)) / (TA_DN50(i + 1) - TA_DN50(i))) * 0.5 + i * 0.5 + 0.5
            ' In this branch only one size is reported and no verdict on the recommended range is
            ' added.
            rtf.WriteString("Soit vanne T.A STAD DN50 réglée à " & Ouv.ToString("0.0") & " tours.")
            rtf.NewLine()

        ElseIf num_diam > 40 Then

            'choix valeurs TA étoile DN 50
            i = UBound(TA_DN50)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN50(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN50(i)) / (TA_DN50(i + 1) - TA_DN50(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN50 réglée à " & Ouv.ToString("0.0") & " tours")
            ' For DN20 to DN50 a setting above 2 turns is reported as in range; anything else gets
            ' the warning text.
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

            'choix valeurs TA étoile DN 40
            i = UBound(TA_DN40)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN40(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN40(i)) / (TA_DN40(i + 1) - TA_DN40(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN40 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

        ElseIf num_diam > 32 Then

            'choix valeurs TA étoile DN 32
            i = UBound(TA_DN32)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN32(i) < Kv Then Exit Do
            Loop
            ' Same interpolation as above, applied to the DN32 table.
            Ouv = ((Kv - TA_DN32(i)) / (TA_DN32(i + 1) - TA_DN32(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN32 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

            'choix valeurs TA étoile DN 40
            i = UBound(TA_DN40)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN40(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN40(i)) / (TA_DN40(i + 1) - TA_DN40(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN40 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

        ElseIf num_diam > 25 Then

            'choix valeurs TA étoile DN 32
            i = UBound(TA_DN32)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN32(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN32(i)) / (TA_DN32(i + 1) - TA_DN32(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN32 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

            'choix valeurs TA étoile DN 25
            i = UBound(TA_DN25)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN25(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN25(i)) / (TA_DN25(i + 1) - TA_DN25(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN25 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

        ElseIf num_diam > 20 Then

            'choix valeurs TA étoile DN 20
            i = UBound(TA_DN20)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN20(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN20(i)) / (TA_DN20(i + 1) - TA_DN20(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN20 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

            'choix valeurs TA étoile DN 25
            i = UBound(TA_DN25)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN25(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN25(i)) / (TA_DN25(i + 1) - TA_DN25(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN25 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

        ElseIf num_diam > 15 Then

            'choix valeurs TA étoile DN 20
            i = UBound(TA_DN20)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN20(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN20(i)) / (TA_DN20(i + 1) - TA_DN20(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN20 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 2 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

            'choix valeurs TA étoile DN 15
            i = UBound(TA_DN15)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN15(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN15(i)) / (TA_DN15(i + 1) - TA_DN15(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN15 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 1.5 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

        ElseIf num_diam > 10 Then

            'choix valeurs TA étoile DN 15
            i = UBound(TA_DN15)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN15(i) < Kv Then Exit Do
            Loop
            ' Same interpolation on the DN15 table for columns above 10 mm and up to 15 mm.
            Ouv = ((Kv - TA_DN15(i)) / (TA_DN15(i + 1) - TA_DN15(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN15 réglée à " & Ouv.ToString("0.0") & " tours")
            If Ouv > 1.5 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If

            'choix valeurs TA étoile DN 10
            i = UBound(TA_DN10)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN10(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN10(i)) / (TA_DN10(i + 1) - TA_DN10(i))) * 0.5 + i * 0.5 + 0.5
            ' The DN10 sentence ends with a full stop before the verdict text is appended.
            rtf.WriteString("Soit vanne T.A STAD DN10 réglée à " & Ouv.ToString("0.0") & " tours.")
            If Ouv > 1.5 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If


        Else

            'choix valeurs TA étoile DN 10
            i = UBound(TA_DN10)
            Do
                i = i - 1
                If i < 0 Then
                    i = 0
                    Exit Do
                End If
                If TA_DN10(i) < Kv Then Exit Do
            Loop
            Ouv = ((Kv - TA_DN10(i)) / (TA_DN10(i + 1) - TA_DN10(i))) * 0.5 + i * 0.5 + 0.5
            rtf.WriteString("Soit vanne T.A STAD DN10 réglée à " & Ouv.ToString("0.0") & " tours.")
            If Ouv > 1.5 Then
                rtf.WriteString(" (OK dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            Else
                rtf.WriteString(" (A éviter car le nombre de tours n'est pas dans la plage recommandée par le constructeur)")
                rtf.NewLine()
            End If


        End If

        ' Closes the group opened at the start of the method, after whichever branch ran.
        rtf.WriteEndGroup()

    End Sub

    ''' <summary>
    ''' Remplace les espaces, les / et les : par des _ dans une chaîne de caractère
    ''' </summary>
    ''' <param name="Chaine">chaine</param>
    ''' <returns>chaine sans espaces</returns>
    Private Function Mise_en_Forme(ByVal Chaine As String) As String

        ' The three Replace calls are chained, e.g. "a b/c:d" becomes "a_b_c_d".
        Dim Resultat As String

        Resultat = Replace(Chaine, "/", "_")
        ' Chaine is reused as the intermediate result; it is passed ByVal, so the caller's string
        ' is not changed.
        Chaine = Replace(Resultat, " ", "_")
        Resultat = Replace(Chaine, ":", "_")

        Return Resultat

    End Function




    ''' <summary>
    ''' Returns the outer diameter, in metres, of the smallest pipe of the given material whose
    ''' inner diameter is not below Diam. Each local Dex_ array is read by the same index as that
    ''' material's inner-diameter table.
    ''' </summary>
    Private Function D_Ext(ByVal Diam As Double, ByVal Matiere_Tube As Integer) As Double

        Dim i As Integer
        Dim Val_Diam As Double


        ' A material that has no Case here leaves Val_Diam at its default of 0.
        Select Case Matiere_Tube

            Case Mat_Tuy.Cuivre

                Dim Dex_Cui() As Double = {0.01, 0.012, 0.014, 0.015, 0.016, 0.018, 0.02, 0.022, 0.025, 0.028, 0.032, 0.036, 0.042, 0.052, 0.054, 0.064, 0.0761, 0.0889, 0.108}

                ' Dex_Cui fixes where the search starts, but the comparisons are made on Di_Cu, so
                ' Di_Cu must have at least UBound(Dex_Cui) entries in the same size order.
                i = UBound(Dex_Cui)
                Do
                    i = i - 1
                    If i < 0 Then
                        i = 0
                        Exit Do
                    End If
                    If Di_Cu(i) < Diam Then Exit Do
                Loop

                ' i is the last size whose inner diameter is below Diam, so i+1 is the first size
                ' that reaches it. Its outer diameter is returned.
                Val_Diam = Dex_Cui(i + 1)

            Case Mat_Tuy.Acier_Galvanisé

                Dim Dex_AG() As Double = {0.017, 0.021, 0.027, 0.034, 0.042, 0.049, 0.06, 0.076, 0.09, 0.115}

                i = UBound(Dex_AG)
                Do
                    i = i - 1
                    If i < 0 Then
                        i = 0
                        Exit Do
                    End If
                    ' Same downward search, comparing against Di_Ag with Dex_AG's bounds.
                    If Di_Ag(i) < Diam Then Exit Do
                Loop

                Val_Diam = Dex_AG(i + 1)

            Case Mat_Tuy.PER

                Dim Dex_PER() As Double = {0.012, 0.016, 0.02, 0.025, 0.026}

                i = UBound(Dex_PER)
                Do
                    i = i - 1
                    If i < 0 Then
                        i = 0
                        Exit Do
                    End If
                    ' PER reads T_PER.Øint directly, which is the same table libel_diametre uses
                    ' for PER.
                    If T_PER.Øint(i) < Diam Then Exit Do
                Loop

                Val_Diam = Dex_PER(i + 1)

            Case Mat_Tuy.Multi_Couche

                Dim Dex_MultiC() As Double = {0.014, 0.016, 0.02, 0.026, 0.032}

                i = UBound(Dex_MultiC)
                Do
                    i = i - 1
                    If i < 0 Then
                        i = 0
                        Exit Do
                    End If
                    ' Multilayer pipe compares against Di_MultiC.
                    If Di_MultiC(i) < Diam Then Exit Do
                Loop

                Val_Diam = Dex_MultiC(i + 1)


            Case Mat_Tuy.PVC_Chloré 'PVC Collé

                Dim Dex_PVC_C() As Double = {0.016, 0.02, 0.025, 0.032, 0.04, 0.05}

                i = UBound(Dex_PVC_C)
                Do
                    i = i - 1
                    If i < 0 Then
                        i = 0
                        Exit Do
                    End If
                    ' Chlorinated PVC compares against Di_PVC_C.
                    If Di_PVC_C(i) < Diam Then Exit Do
                Loop

                Val_Diam = Dex_PVC_C(i + 1)

        End Select

        Return Val_Diam

    End Function

    ''' <summary>
    ''' Returns the name of the size picked by scanning upward through the material's table.
    ''' </summary>
    Private Function libel_diametre(ByVal Diam As Double, ByVal Matiere_Tube As Integer) As String

        'fonction qui renvoie le libéllé du premier diamètre intérieur supérieur ou égal au diamètre calculé
        Dim i As Integer
        Dim libel As String

        Select Case Matiere_Tube

            Case Mat_Tuy.Cuivre

                i = 0
                ' The upward scan with <= stops at the first inner diameter equal to or above
                ' Diam. For the same table this matches the size D_Ext reaches with its downward
                ' strict < search.
                For i = 0 To T_Cu.Øint.Count() - 1
                    If Diam <= T_Cu.Øint(i) Then Exit For
                Next
                ' Nom is read at the index where the scan stopped, so Nom and Øint must list sizes
                ' in the same order.
                libel = T_Cu.Nom(i)


            Case Mat_Tuy.Acier_Galvanisé

                i = 0
                For i = 0 To T_AG.Øint.Count() - 1
                    If Diam <= T_AG.Øint(i) Then Exit For
                Next
                ' Galvanised steel uses the same scan on T_AG.
                libel = T_AG.Nom(i)

            Case Mat_Tuy.PER

                i = 0
                For i = 0 To T_PER.Øint.Count() - 1
                    If Diam <= T_PER.Øint(i) Then Exit For
                Next
                ' The PER label comes from the same T_PER table that D_Ext uses.
                libel = T_PER.Nom(i)


            Case Mat_Tuy.Multi_Couche

                i = 0
                For i = 0 To T_MultiC.Øint.Count() - 1
                    If Diam <= T_MultiC.Øint(i) Then Exit For
                Next
                ' Multilayer pipe uses T_MultiC.
                libel = T_MultiC.Nom(i)


            Case Mat_Tuy.PVC_Chloré 'PVC Collé

                i = 0
                For i = 0 To T_PVC_C.Øint.Count() - 1
                    If Diam <= T_PVC_C.Øint(i) Then Exit For
                Next
                ' Chlorinated PVC uses T_PVC_C.
                libel = T_PVC_C.Nom(i)

        End Select

        ' A material that has no Case here leaves libel unassigned, so Nothing is returned.
        Return libel

    End Function

End Module
