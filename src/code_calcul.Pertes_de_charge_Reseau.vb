Partial Module code_calcul
    ''' <summary>
    ''' Sub pour l'édition du tableau des pertes de charge du réseau
    ''' </summary>
    Private Sub Pertes_de_charge_Reseau_EF_ECS(ByVal Δp_Entree As Double, _
                                               ByRef Verif As Boolean, _
                                               ByRef rtf As To_Rtf.RtfAnsiTextWriter)
        'Déclaration des variables 
        Dim N_phase As Integer
        Dim y As Integer
        Dim Indice_p As Integer
        Dim indice_Tuyau As Integer
        Dim J As Double
        Dim vitesse As Double
        Dim Indice_tronçon() As Integer
        Dim Pr_sortant As Double
        Dim Δp_loc As Double

        'Déclaration des variables - Alias
        Dim Res As Installation = Reseau

        With rtf
            Dim r As To_Rtf.RtfAnsiTextWriter = rtf
            r.WriteStartGroup()
            .NewParagraph()
            .FontSize = 8

            .BeginRow(70, 70, 70, 70, 70)
            .DeclareCell(800, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("Tronçon") : .EndCell()
            .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("Q prob (l/s)") : .EndCell()
            .DeclareCell(600, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("Ø") : .EndCell()
            .DeclareCell(600, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("V (m/s)") : .EndCell()
            .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("1,15j (mCE/m)") : .EndCell()
            .DeclareCell(600, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("L (m)") : .EndCell()
            .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("Δp local (mCE).") : .EndCell()
            .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("Δp totale (mCE)") : .EndCell()
            .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("P ent. (mCE)") : .EndCell()
            .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("h (m)") : .EndCell()
            .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
            r.WriteString("P sort. (mCE)") : .EndCell()
            .EndRow()

            For Indice_p = 1 To Reseau.Têt_Colon_Nbre
                N_phase = 0      'Initialisation du nombre de phase.
                ' Every riser starts again from the network inlet pressure.
                Pr_sortant = Res.PrEntree 'Initialisation de la pression entrante à chaque colonne

                'Titre du tronçon
                .BeginRow(70, 70, 70, 70, 70)
                .DeclareCell(10000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                r.WriteString("Colonne n°" & Indice_p) : .EndCell()
                .EndRow()

                'Récupération de l'indice tronçon de la Tête de colonnes.
                For Each Element As Tuyau In Reseau._Tuyau
                    ' The first pipe flagged as head of this riser is used.
                    If Element.i_colonne = Indice_p And Element.Tete_Colonne Then
                        indice_Tuyau = Reseau._Tuyau.IndexOf(Element)
                        Exit For
                    End If
                Next

                'Aller chercher les éléments amonts une première fois (rien si la tête de colonne est le tronçon 1)
                Do Until indice_Tuyau = 0
                    N_phase = N_phase + 1                         'Incrémentation du nombre de phase
                    ReDim Preserve Indice_tronçon(N_phase)        'Augmentation du nombre de "case" sans  perdre son contenu
                    Indice_tronçon(N_phase) = indice_Tuyau        'Stockage de l'indice de tronçon dans le tableau
                    ' Tronçon_Amont(0) holds a 1-based pipe number, so subtracting 1 gives the
                    ' list index. Only the first upstream pipe is followed, and the walk ends on
                    ' reaching index 0, which is therefore never stored inside the loop.
                    indice_Tuyau = Res._Tuyau(indice_Tuyau).Tronçon_Amont(0) - 1 'Re-définition de l'indice de tronçon à l'aide de son prédécesseur.
                Loop
                'On ajoute un "0" dans le tableau indice_Tuyau, il n'y aura pas de Tuyau ayant l'indice 0, indice_Tuyau commence à 1.
                'Nous augmentons de taille de "case" supplémentaire puisqu'a 6 il n'y aura pas de Tuyau 6 mais 5 tronçons.
                N_phase = N_phase + 1
                ReDim Preserve Indice_tronçon(N_phase)
                ' Pipe 0 is appended by hand so the table starts at the supply pipe. The array is
                ' filled from 1 and slot 0 stays unused.
                Indice_tronçon(N_phase) = 0

                ' Walking the array backwards lists the pipes from the supply (index 0) down to
                ' the riser head, so pressure is carried downstream row by row.
                For y = N_phase To 1 Step -1

                    .BeginRow(70, 70, 70, 70, 70)
                    .DeclareCell(800, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    ' The index is shown plus 1 so that it matches the 1-based pipe numbers.
                    r.WriteString((Indice_tronçon(y) + 1).ToString()) : .EndCell()

                    .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString(Reseau._Tuyau(Indice_tronçon(y)).Qprob.ToString("#0.000")) : .EndCell()
                    .DeclareCell(600, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString(Reseau._Tuyau(Indice_tronçon(y)).Nom) : .EndCell()

                    ' Qprob in l/s × 0.001 gives m³/s, divided by the bore area. For example, 0.5
                    ' l/s in Øint 0.02 m gives 0.0005 / 3.14e-4 = 1.59 m/s.
                    vitesse = Reseau._Tuyau(Indice_tronçon(y)).Qprob * 0.001 / (Math.PI * Reseau._Tuyau(Indice_tronçon(y)).Øint ^ 2 / 4)
                    .DeclareCell(600, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString(vitesse.ToString("#0.000")) : .EndCell()

                    ' J_Flamant only ever sets Verif to False, so the caller must pass it in as
                    ' True.
                    J = J_Flamant(Reseau._Tuyau(Indice_tronçon(y)).Qprob * 0.001, Reseau._Tuyau(Indice_tronçon(y)).Øint, Verif)
                    If Not Verif Then
                        ' This closes the group opened at the start before leaving the sub.
                        r.WriteEndGroup()
                        Exit Sub
                    End If
                    .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString((J * 1.15).ToString("##0.000")) : .EndCell()

                    .DeclareCell(600, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString((Reseau._Tuyau(Indice_tronçon(y)).L).ToString("##0.0")) : .EndCell()

                    ' The inlet local loss Δp_Entree is charged once, on the supply pipe only.
                    If y = N_phase Then
                        Δp_loc = Δp_Entree
                    Else
                        Δp_loc = 0
                    End If
                    .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString(Δp_loc.ToString("##0.00")) : .EndCell()

                    .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString((J * 1.15 * (Reseau._Tuyau(Indice_tronçon(y)).L) + Δp_loc).ToString("##0.00")) : .EndCell()


                    'Si c'est la première phase, on lit dans le tableau PrEntree, sinon on lit les pressions sortantes du tronçon precedents
                    .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString(Pr_sortant.ToString("#0.00")) : .EndCell()

                    .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString((Reseau._Tuyau(Indice_tronçon(y)).Hp).ToString("#0.00")) : .EndCell()

                    ' The 15% increase on J must match the one written in the "1,15j" and "Δp
                    ' totale" columns. Hp of this pipe is subtracted and Hp of the previous row is
                    ' added back, so only the height difference counts. For example, 30 mCE in, J
                    ' = 0.05, L = 10, Hp = 3 and a previous Hp of 0 give 30 - 0.575 - 3 = 26.43
                    ' mCE.
                    Pr_sortant = Pr_sortant - J * 1.15 * (Reseau._Tuyau(Indice_tronçon(y)).L) - Δp_loc - Reseau._Tuyau(Indice_tronçon(y)).Hp
                    If y < N_phase Then Pr_sortant = Pr_sortant + Reseau._Tuyau(Indice_tronçon(y + 1)).Hp

                    .DeclareCell(1000, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    r.WriteString(Pr_sortant.ToString("#0.00")) : .EndCell()

                    .DeclareCell(400, &HFF000000, 0, 10, 10, 10, 10) : .BeginCell(True)
                    ' S when the outlet pressure reaches Pr_ES, NS otherwise.
                    If Pr_sortant >= Reseau.Pr_ES Then
                        r.WriteString("S")
                    Else
                        r.WriteString("NS")
                    End If
                    .EndCell()

                    .EndRow()

                Next
                ' This clears the array so that ReDim Preserve for the next riser starts empty.
                Erase Indice_tronçon
            Next
            ' This only releases the local alias; Reseau itself is untouched.
            Res = Nothing
            r.WriteEndGroup()
        End With
    End Sub

    ''' <summary>
    ''' Fonction de détermination du diamètre de l'exutoire en fonction du débit estimé
    ''' </summary>
    ''' <param name="tot">Débit moyen total</param>
    ''' <returns>Diamètre de l'exutoire en mètre</returns>
    Private Function Diam_Exutoire(ByVal tot As Double) As Double
        'D'aprés le fascicule 70
        Select Case tot
            Case Is <= 2.5
                Return 12 / 1000
            Case Is <= 3.5
                Return 13 / 1000
            Case Is <= 4.5
                Return 14 / 1000
            Case Is <= 13
                ' Between 4.5 and 13 the diameter grows linearly. For example, tot = 10 gives
                ' (20/3 + 34/3) = 18 mm, returned as 0.018 m.
                Return ((tot * 2 / 3 + 34.0 / 3.0)) / 1000
            Case Is <= 14
                ' This gives 20 mm just above 13, rising to 21 mm at 14.
                Return (20 + (tot - 13)) / 1000
            Case Else
                ' Above 14 the outlet diameter is held at 21 mm.
                Return 21 / 1000
        End Select

    End Function

    ''' <summary>
    ''' Fonction pour déterminer la valeur du diamètre au delà de celle trouvée en théorique 
    ''' </summary>
    ''' <param name="Q">Débit de l'étude en l/s</param>
    ''' <param name="V">Vitesse de référence en m/s</param>
    ''' <returns></returns>
    ''' <remarks>Q est en l/s</remarks>
    Private Function Calcul_diametre(ByVal Q As Double, ByVal V As Double, ByVal Matiere_Tube As Integer) As Double
        Q = Q * 0.001
        'On transforme en m3/s 
        Dim diam As Double
        ' The theoretical bore is d = √(4Q/(πV)). For example, 1 l/s at 1.5 m/s gives √(0.004 /
        ' 4.712) = 0.0291 m.
        Dim diam_th As Double = Math.Sqrt(4 * Q / (V * Math.PI))
        Dim Index_diam As Integer
        Select Case Matiere_Tube
            Case Mat_Tuy.Cuivre
                '    'cuivre
                Index_diam = UBound(Di_Cu)
                ' The scan goes down from the top of the table and stops at the first size below
                ' d, then takes the next one up. This is the smallest listed size ≥ d, which
                ' requires the table to be in ascending order. If every size is ≥ d, index -1
                ' yields entry 0. If d is above every size, the result is the largest entry. The
                ' last entry is never compared.
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_Cu(Index_diam) < diam_th
                diam = Di_Cu(Index_diam + 1)
            Case Mat_Tuy.Acier_Galvanisé
                '    'acier galvanisé
                Index_diam = UBound(Di_Ag)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_Ag(Index_diam) < diam_th
                diam = Di_Ag(Index_diam + 1)
            Case Mat_Tuy.PER
                '    '  PER
                Index_diam = UBound(Di_PER)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_PER(Index_diam) < diam_th
                diam = Di_PER(Index_diam + 1)
            Case Mat_Tuy.Multi_Couche
                '    'multicouche
                Index_diam = UBound(Di_MultiC)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_MultiC(Index_diam) < diam_th
                diam = Di_MultiC(Index_diam + 1)
            Case Mat_Tuy.PVC_Chloré
                '    'Pvc Collé
                Index_diam = UBound(Di_PVC_C)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_PVC_C(Index_diam) < diam_th
                diam = Di_PVC_C(Index_diam + 1)
        End Select
        ' An unknown material code leaves diam at 0.
        Return diam
    End Function

    ''' <summary>
    ''' Fonction de détermination de la valeur du diamètre directe 
    ''' </summary>
    ''' <param name="diam">Diamètre imposé par l'opérateur </param>
    ''' <returns></returns>
    Private Function Determination_diametre(ByVal diam As Double, ByVal Matiere_Tube As Integer) As Double
        Dim diam_d As Double
        Dim diam_th As Double = diam
        Dim Index_diam As Integer
        ' This uses the same snapping as Calcul_diametre, but the imposed diameter is rounded up
        ' to the next listed size.
        Select Case Matiere_Tube
            Case Mat_Tuy.Cuivre
                '    'cuivre
                Index_diam = UBound(Di_Cu)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_Cu(Index_diam) < diam_th
                diam_d = Di_Cu(Index_diam + 1)
            Case Mat_Tuy.Acier_Galvanisé
                '    'acier galvanisé
                Index_diam = UBound(Di_Ag)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_Ag(Index_diam) < diam_th
                diam_d = Di_Ag(Index_diam + 1)
            Case Mat_Tuy.PER
                '    '  PER
                Index_diam = UBound(Di_PER)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_PER(Index_diam) < diam_th
                diam_d = Di_PER(Index_diam + 1)
            Case Mat_Tuy.Multi_Couche
                '    'multicouche
                Index_diam = UBound(Di_MultiC)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_MultiC(Index_diam) < diam_th
                diam_d = Di_MultiC(Index_diam + 1)
            Case Mat_Tuy.PVC_Chloré
                '    'Pvc Collé
                Index_diam = UBound(Di_PVC_C)
                Do
                    Index_diam -= 1
                    If Index_diam < 0 Then
                        Index_diam = -1
                        Exit Do
                    End If
                Loop Until Di_PVC_C(Index_diam) < diam_th
                diam_d = Di_PVC_C(Index_diam + 1)
        End Select
        ' An unknown material code returns 0.
        Return diam_d
    End Function

    ''' <summary>
    ''' Fonction pour le calcul de la perte de charge d'un tronçon à l'aide de Flamant Simplifié
    ''' </summary>
    ''' <param name="Q">Débit en m3/s</param>
    ''' <param name="Diam">Diamètre en mètre</param>
    ''' <param name="Verif">Allumage d'un drapeau de test</param>
    ''' <returns></returns>
    Private Function J_Flamant(ByVal Q As Double, ByVal Diam As Double, ByRef Verif As Boolean) As Double
        '2 coefficients sont à disposition 
        'Coefficient de Flamant vieux tuyaux 0.00092
        'Coefficient de Flamant neuf tuyaux  0.00046
        Dim Coef As Double
        Dim Vitesse As Double
        Try
            Vitesse = Q / (Math.PI * Diam ^ 2 / 4)
            Select Case Reseau.Modele_Calcul
                Case Modele_de_Calcul.EauFroide
                    ' J = c·(V⁷/D)^0.25 / D = c·V^1.75 / D^1.25. For example, V = 1 m/s and D =
                    ' 0.02 m with c = 0.00092 give 0.00092 × 133 = 0.122 mCE/m.
                    Coef = 0.00092 * (((Vitesse ^ 7) / Diam) ^ 0.25) / Diam
                Case Modele_de_Calcul.EauChaude
                    Coef = 0.00046 * (((Vitesse ^ 7) / Diam) ^ 0.25) / Diam
                Case Else
                    ' Any model code other than 1 or 2 returns 0 and stops the calculation through
                    ' Verif.
                    Coef = 0
                    Verif = False
                    MessageBox.Show("Erreur sur la formule de Flamant - Calcul arrêté", "Module Code_Calcul", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
        Catch ex As Exception
            ' Any exception is reported the same way as an unknown model: J = 0 and Verif = False.
            Coef = 0
            Verif = False
            MessageBox.Show("Erreur sur la formule de Flamant - Calcul arrêté", "Module Code_Calcul", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Coef
    End Function
End Module
