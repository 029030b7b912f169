Partial Public Class frmEcs_Boucle
    Inherits System.Windows.Forms.Form

#Region "Déclaration des variables"

#End Region

#Region "Ajout d'un tronçon boucle ecs"

    ''' <summary>
    ''' Procédure d'ajout ou de mise à jour du tronçon courant de la boucle ECS
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnBclPlus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnBclPlus.Click
        Dim LiNum As Integer
        Dim Tuy As New Tuyau
        Dim Verif As Boolean = True

        'lecture des données saisies pour le tronçon courant
        Lecture_Reseau_Collecteur_Boucle(Tuy, Verif)
        ' Any invalid field stops here, before the collection or the section label change.
        If Verif = False Then Exit Sub

        ' The label holds the 1-based number of the section being edited. Its index in _TuyauR is
        ' LiNum - 1.
        LiNum = CInt(LblTronçonR.Text)

        With General.Reseau
            ' A number above the stored count means the section is new. With 3 sections stored and
            ' the label at 4, Add puts it at index 3, the label moves to 5 and a blank form is
            ' shown.
            If ._TuyauR.Count < LiNum Then
                'nouveau tronçon : ajout dans la collection
                ._TuyauR.Add(Tuy)
                LiNum = LiNum + 1
                LblTronçonR.Text = LiNum.ToString
                Affichage_TronçonBcl_Vierge(LiNum)
            Else
                'tronçon existant : mise à jour des données
                ._TuyauR(LiNum - 1).L = Tuy.L
                ._TuyauR(LiNum - 1).PdcLoc = Tuy.PdcLoc
                ._TuyauR(LiNum - 1).Mat = Tuy.Mat
                ._TuyauR(LiNum - 1).Øimp = Tuy.Øimp
                ._TuyauR(LiNum - 1).Øint = Tuy.Øint
                ._TuyauR(LiNum - 1).Nom = Tuy.Nom
                ._TuyauR(LiNum - 1).Tronçon_Aval.Clear()
                ._TuyauR(LiNum - 1).Tronçon_Aval = Tuy.Tronçon_Aval
                ._TuyauR(LiNum - 1).Tronçon_Distrib = Tuy.Tronçon_Distrib
                ._TuyauR(LiNum - 1).Isol_ep = Tuy.Isol_ep
                ._TuyauR(LiNum - 1).Isol_λ = Tuy.Isol_λ
                ._TuyauR(LiNum - 1).Isol_T = Tuy.Isol_T
                ._TuyauR(LiNum - 1).Pth = Tuy.Pth
                ._TuyauR(LiNum - 1).Pth_Val_Directe = Tuy.Pth_Val_Directe
                LiNum = LiNum + 1
                LblTronçonR.Text = LiNum.ToString
                ' After moving to the next number, a blank form is shown past the end of the
                ' collection. Otherwise the stored values of that section are reloaded.
                If LiNum > ._TuyauR.Count Then
                    Affichage_TronçonBcl_Vierge(LiNum)
                Else
                    Affichage_TronçonBcl_NON_Vierge(LiNum)
                End If
            End If
        End With

        ' After a successful add or update, the form is on section 2 or later, where removal is
        ' allowed.
        BtnBclMoins.Visible = True
        TxtNumAvalR.Focus()
        Tuy = Nothing
        ' This only drops the local reference. A section added above stays in the collection.
        Lbl_NbTronçonBECS.Text = "Nombre de tronçons: " & CStr(General.Reseau._TuyauR.Count)
    End Sub

    ''' <summary>
    ''' Procédure de lecture des données saisies en vue de constituer un nouveau tronçon de la boucle ECS
    ''' </summary>
    ''' <param name="Tuy">la tuyauterie à construire</param>
    ''' <param name="Verif">drapeau de vérification des données inscrites par l'utilisateur</param>
    ''' <remarks></remarks>
    Private Sub Lecture_Reseau_Collecteur_Boucle(ByRef Tuy As Tuyau, ByRef Verif As Boolean)
        ' Section 1 has no downstream or distribution field. Those fields are hidden for it and
        ' are read only from section 2 onward.
        Dim L1 As Integer = CInt(LblTronçonR.Text)

        '---------------------------Gestion de la colonne-------------------------------------
        If L1 > 1 Then
            ' Validation goes on after a failure so every faulty field gets its error marker in
            ' one pass. Verif is only ever set to False here.
            If gestionderreur(TxtDistrib) Then
                Tuy.Tronçon_Distrib = TxtDistrib.Text
            Else
                Verif = False
            End If
            ' The downstream list is cleared before the add so it holds exactly one entry. That
            ' entry is read back as index 0 when the section is displayed again.
            Tuy.Tronçon_Aval.Clear()
            If gestionderreur(TxtNumAvalR) Then
                Tuy.Tronçon_Aval.Add(TxtNumAvalR.Text)
            Else
                Verif = False
            End If
        End If
        If gestionderreur(TxtLR) Then
            ' The text is converted implicitly to the numeric property. gestionderreur has already
            ' checked that CDbl accepts it.
            Tuy.L = TxtLR.Text
        Else
            Verif = False
        End If
        If gestionderreur(TxtPdcR) Then
            Tuy.PdcLoc = TxtPdcR.Text
        Else
            Verif = False
        End If

        'gestion du matériau composant la tuyauterie
        If CbMatièreR.SelectedIndex > -1 Then
            ' Combo indices 0 to 4 become material codes 1 to 5. The combo order must match this
            ' Select, the one in CbMatièreR_SelectedIndexChanged and the reverse mapping in
            ' Affichage_TronçonBcl_NON_Vierge.
            Select Case CbMatièreR.SelectedIndex
                Case 0
                    Tuy.Mat = Mat_Tuy.Cuivre
                Case 1
                    Tuy.Mat = Mat_Tuy.Acier_Galvanisé
                Case 2
                    Tuy.Mat = Mat_Tuy.PER
                Case 3
                    Tuy.Mat = Mat_Tuy.Multi_Couche
                Case 4
                    Tuy.Mat = Mat_Tuy.PVC_Chloré
            End Select
            EP1.SetError(CbMatièreR, "")
        Else
            'si le matériau composant la tuyauterie n'a pas été sélectionné
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste du matériau composant la tuyauterie.", "Onglet Réseau Boucle ECS", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            EP1.SetError(CbMatièreR, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If

        'gestion de la dimension de la tuyauterie
        If CbMatièreR.SelectedIndex > -1 Then
            ' The size index is used directly as an index into the material's Øint and Nom tables.
            ' This holds because CbTuyauterieR.DataSource was bound to that same Nom table when
            ' the material was chosen.
            If CbTuyauterieR.SelectedIndex > -1 Then
                'si aucune erreur dans la définition du matériau composant la canalisation et de sa dimension
                'gestion du diametre de la tuyauterie
                Select Case CbMatièreR.SelectedIndex
                    Case 0
                        Dim TuyTest As New Cuivre
                        Tuy.Øimp = TuyTest.Øint(CbTuyauterieR.SelectedIndex)
                        Tuy.Nom = TuyTest.Nom(CbTuyauterieR.SelectedIndex)
                    Case 1
                        Dim TuyTest As New AG
                        Tuy.Øimp = TuyTest.Øint(CbTuyauterieR.SelectedIndex)
                        Tuy.Nom = TuyTest.Nom(CbTuyauterieR.SelectedIndex)
                    Case 2
                        Dim TuyTest As New PER
                        Tuy.Øimp = TuyTest.Øint(CbTuyauterieR.SelectedIndex)
                        Tuy.Nom = TuyTest.Nom(CbTuyauterieR.SelectedIndex)
                    Case 3
                        Dim TuyTest As New Multi_Couche
                        Tuy.Øimp = TuyTest.Øint(CbTuyauterieR.SelectedIndex)
                        Tuy.Nom = TuyTest.Nom(CbTuyauterieR.SelectedIndex)
                    Case 4
                        Dim TuyTEst As New PVC_C
                        Tuy.Øimp = TuyTEst.Øint(CbTuyauterieR.SelectedIndex)
                        Tuy.Nom = TuyTEst.Nom(CbTuyauterieR.SelectedIndex)
                End Select
                ' The inner diameter is set equal to the diameter taken from the material table.
                Tuy.Øint = Tuy.Øimp
            Else
                'si aucun élément n'a été sélectionner dans la liste des dimensions de tuyauterie
                Verif = False
                MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des dimensions de tuyauterie.", "Onglet Réseau Boucle ECS", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                EP1.SetError(CbTuyauterieR, "le champ n'a pas été sélectionné!!")
                Exit Sub
            End If
        Else
            'si aucun élément n'a été sélectionné dans la liste du matériau composant la tuyauterie, aucun élément de la liste des dimensions de la tuyauterie ne peut être renseigné
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste du matériau composant la tuyauterie.", "Onglet Réseau Boucle ECS", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            EP1.SetError(CbMatièreR, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If

        'Gestion de la perte thermique de la tuyauterie
        If RbtnPthDirectResR.Checked = True Then
            If gestionderreur(TxtPthR) Then
                Tuy.Pth = TxtPthR.Text
                Tuy.Pth_Val_Directe = True
            Else
                Verif = False
            End If
        ElseIf RbtnPthCalculResR.Checked = True Then
            'Calcul de la perte thermique à partir de l'épaisseur, de la conductivité thermique de l'isolant et de la différence de température eau - air ambiant
            'récupération de l'épaisseur de l'isolant
            If gestionderreur(TxtepR) Then
                ' The thickness is entered in mm and stored in m: 25 mm gives 0.025.
                Tuy.Isol_ep = TxtepR.Text / 1000  'en mètre
            Else
                Verif = False
            End If
            'récupération de la conductivité thermique de l'isolant
            If gestionderreur(TxtLambdaR) Then
                Tuy.Isol_λ = TxtLambdaR.Text
            Else
                Verif = False
            End If
            'récupération de l'écart de température eau- air ambiant
            If gestionderreur(TxtdTR) Then
                Tuy.Isol_T = TxtdTR.Text
            Else
                Verif = False
            End If
        Else
            'Aucun mode de calcul de la perte thermique n'a été choisi par l'utilisateur
            Verif = False
            MessageBox.Show("Le mode de calcul de la perte thermique du tronçon n'a pas été sélectionné.", "Onglet Réseau Boucle ECS", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Procédure de génération du formulaire de saisie des données d'un nouveau tronçon vierge
    ''' </summary>
    ''' <param name="i">numéro du tronçon</param>
    ''' <remarks></remarks>
    Private Sub Affichage_TronçonBcl_Vierge(ByVal i As Integer)
        If i = 1 Then
            'cas du premier tronçon de la boucle
            lblTronCollAval.Hide()
            TxtNumAvalR.Hide()
            BtnBclMoins.Hide()
            LblTronDistrib.Hide()
            TxtDistrib.Hide()
        Else
            'cas des autres tronçons
            lblTronCollAval.Visible = True
            TxtNumAvalR.Visible = True
            TxtNumAvalR.Text = String.Empty
            LblTronDistrib.Visible = True
            TxtDistrib.Visible = True
            TxtDistrib.Text = String.Empty
        End If

        TxtLR.Text = String.Empty
        TxtPdcR.Text = String.Empty

        ' Setting the material to -1 does not reload the size list, because the material handler
        ' ignores -1.
        CbMatièreR.SelectedIndex = -1
        CbTuyauterieR.SelectedIndex = -1
        ' Both modes are unchecked, so reading fails until the user picks a heat-loss mode again.
        RbtnPthCalculResR.Checked = False
        RbtnPthDirectResR.Checked = False
    End Sub

    ''' <summary>
    ''' Procédure de remplissage du formulaire de saisie des données pour un tronçon déjà rempli
    ''' </summary>
    ''' <param name="i">numéro du tronçon</param>
    ''' <remarks></remarks>
    Private Sub Affichage_TronçonBcl_NON_Vierge(ByVal i As Integer)

        ' The form is cleared first, so fields not refilled below stay empty. The section number
        ' then becomes a 0-based index.
        Affichage_TronçonBcl_Vierge(i)

        'remplissage des données pré-remplies
        i = i - 1
        With General.Reseau
            If i = 0 Then
                'cas du premier tronçon
                lblTronCollAval.Hide()
                TxtNumAvalR.Hide()
                LblTronDistrib.Hide()
                TxtDistrib.Hide()
            Else
                lblTronCollAval.Visible = True
                TxtNumAvalR.Visible = True
                ' This assumes every section after the first has at least one downstream entry,
                ' which the reading step always adds.
                TxtNumAvalR.Text = ._TuyauR(i).Tronçon_Aval(0).ToString
                LblTronDistrib.Visible = True
                TxtDistrib.Visible = True
                TxtDistrib.Text = ._TuyauR(i).Tronçon_Distrib.ToString
            End If
            TxtLR.Text = ._TuyauR(i).L.ToString("#0.00")
            TxtPdcR.Text = ._TuyauR(i).PdcLoc.ToString("#0.00")
            ' Mat codes 1 to 5 map back to combo indices 0 to 4, the reverse of the mapping in
            ' Lecture_Reseau_Collecteur_Boucle. Setting SelectedIndex fires
            ' CbMatièreR_SelectedIndexChanged, which reloads the size list, so this must run
            ' before the size name is set below.
            Select Case ._TuyauR(i).Mat
                Case Mat_Tuy.Cuivre
                    CbMatièreR.SelectedIndex = 0
                Case Mat_Tuy.Acier_Galvanisé
                    CbMatièreR.SelectedIndex = 1
                Case Mat_Tuy.PER
                    CbMatièreR.SelectedIndex = 2
                Case Mat_Tuy.Multi_Couche
                    CbMatièreR.SelectedIndex = 3
                Case Mat_Tuy.PVC_Chloré
                    CbMatièreR.SelectedIndex = 4
            End Select
            ' The size is chosen by its displayed name. That name must match an entry of the list
            ' just loaded for this material.
            CbTuyauterieR.Text = ._TuyauR(i).Nom.ToString
            ' The heat-loss mode is not stored; it is deduced from the insulation thickness. Above
            ' 0.001 m (1 mm) the section reopens in calculated mode, otherwise in direct mode with
            ' Pth.
            If ._TuyauR(i).Isol_ep > 0.001 Then
                RbtnPthCalculResR.Checked = True
                ' The thickness is stored in m and shown in mm: 0.025 gives 25.0.
                TxtepR.Text = (._TuyauR(i).Isol_ep * 1000).ToString("#0.0")
                TxtLambdaR.Text = ._TuyauR(i).Isol_λ.ToString("#0.000")
                TxtdTR.Text = ._TuyauR(i).Isol_T.ToString("#0.0")
            Else
                RbtnPthDirectResR.Checked = True
                TxtPthR.Text = ._TuyauR(i).Pth.ToString("#0.00")
            End If
        End With

        Lbl_NbTronçonBECS.Text = "Nombre de tronçons: " & CStr(General.Reseau._TuyauR.Count)

    End Sub

    ''' <summary>
    ''' Procédure pour savoir quel critère a été sélectionner par l'utilisateur la PTh est renseignée directement de Type Rd20 ou  presta
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RbtnPthDirectResR_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnPthDirectResR.CheckedChanged
        ' Switching to direct entry clears the insulation fields, so only one mode's data is ever
        ' read.
        If RbtnPthDirectResR.Checked = True Then
            TxtPthR.Enabled = True
            TxtPthR.Focus()
            TxtepR.Enabled = False
            TxtepR.Text = String.Empty
            TxtLambdaR.Enabled = False
            TxtLambdaR.Text = String.Empty
            TxtdTR.Enabled = False
            TxtdTR.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    '''  Calcul de la Pth à partir de l'épaisseur de l'isolant et de sa conductivité thermique
    '''  Saisie de l'épaisseur de l'isolant, de sa conductivité thermique et de dT
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RbtnPthCalculResR_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnPthCalculResR.CheckedChanged
        If RbtnPthCalculResR.Checked = True Then
            ' Switching to calculated mode clears the direct heat-loss value for the same reason.
            TxtPthR.Text = String.Empty
            TxtPthR.Enabled = False
            TxtepR.Enabled = True
            TxtLambdaR.Enabled = True
            TxtdTR.Enabled = True
            TxtepR.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Procédure de selection automatique du nom de la tuyauterie en fonction de sa matière
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CbMatièreR_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbMatièreR.SelectedIndexChanged
        ' Index -1 is ignored, so clearing the material leaves the previous size list in place.
        If CbMatièreR.SelectedIndex > -1 Then
            EP1.SetError(CbMatièreR, "")
            'selection automatique du nom de la tuyauterie en fonction de sa matière
            Select Case CbMatièreR.SelectedIndex
                Case 0
                    Dim Tuy As New Cuivre
                    ' The size combo is bound to the Nom table. Its indices line up with the Øint
                    ' table of the same material class.
                    CbTuyauterieR.DataSource = Tuy.Nom
                Case 1
                    Dim Tuy As New AG
                    CbTuyauterieR.DataSource = Tuy.Nom
                Case 2
                    Dim Tuy As New PER
                    CbTuyauterieR.DataSource = Tuy.Nom
                Case 3
                    Dim Tuy As New Multi_Couche
                    CbTuyauterieR.DataSource = Tuy.Nom
                Case 4
                    Dim Tuy As New PVC_C
                    CbTuyauterieR.DataSource = Tuy.Nom
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Procédure de suppression du dernier tronçon saisi dans le réseau de distribution
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Si le tronçon existe dans la liste réseau, il est supprimé dans la liste Réseau puis l'affichage est mis à jour
    ''' si le tronçon n'a pas encore été crée (il y a eu surplus d'un clic sur suppression, il n'existe que dans le formulaire de saisie), au lieu de
    ''' supprimer la ligne correspondant du réseau (qui n'existe pas), l'affichage est actualisé</remarks>
    Private Sub BtnSupprTrBECS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSupprTrBECS.Click
        'Suppression du dernier tronçon de la boucle ECS
        Dim LiNum As Integer

        ' The label number selects the entry to remove. When it is within the stored count, the
        ' displayed section itself is removed.
        LiNum = CInt(LblTronçonR.Text)

        'partie où le nombre de Tronçon indiqué est < au nombre de tronçons présent dans la collection réseau
        'et que donc un tronçon existe à supprimer de la collection
        If LiNum <= General.Reseau._TuyauR.Count Then
            'suppression du dernier tronçon "créé"
            General.Reseau._TuyauR.RemoveAt(LiNum - 1)
            'on retire un tronçon de la boucle
            LblTronçonR.Text = Math.Max(LiNum - 1, 1).ToString
            'maj de l'affichage pour le tronçon de la ligne supprimé
            If LiNum > 1 Then
                Affichage_TronçonBcl_NON_Vierge(LiNum - 1)
            ElseIf General.Reseau._TuyauR.Count > 0 Then
                Affichage_TronçonBcl_NON_Vierge(1)
            Else
                Affichage_TronçonBcl_Vierge(1)
            End If
        Else
            'Le cas où il n'y a aucun tronçon dans la collection et où on a cliqué sur surpprimer.
            LblTronçonR.Text = Math.Max(LiNum - 1, 1).ToString
            'mise à jour de l'affichage pour le numéro 'LiNum"
            If LiNum > 1 Then Affichage_TronçonBcl_NON_Vierge(LiNum - 1) Else Affichage_TronçonBcl_Vierge(1)
        End If
        ' The previous button is hidden once the form is back on section 1.
        If LblTronçonR.Text = "1" Then BtnBclMoins.Hide()
        Lbl_NbTronçonBECS.Text = "Nombre de tronçons: " & CStr(General.Reseau._TuyauR.Count)
    End Sub

#End Region

#Region "onglet pertes de charges communes"

    ''' <summary>
    ''' Procédure d'affichage des données de la collection réseau pour l'onglet de conditions d'évaluation communes
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Affichage_PdcCommun()

        With General.Reseau
            'réseau ECS
            TxtPdcVanne.Text = .PdcVanne.ToString("#0.0")
            TxtPrepECS.Text = .PdcPrepECS.ToString("#0.0")
            TxtClap.Text = .PdcClapet.ToString("#0.0")
            TxtDtECS.Text = .ΔT_ECS.ToString("#0.00")
            TxtHMVC.Text = .HMVC.ToString("#0.000")
            TxtHMVrd.Text = .HMVrd.ToString("#0.000")
            ' Codes 1 and 2 select the two radio buttons, and any other code selects neither.
            ' Lecture_PdcCommun writes the same codes.
            Select Case .Position_Org
                Case 1
                    RbtnRecoCSTB.Checked = True
                Case 2
                    RbtnOrgColonne.Checked = True
                Case Else
                    RbtnRecoCSTB.Checked = False
                    RbtnOrgColonne.Checked = False
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Procédure de vérification et de sauvegarde des données renseignées par l'utilisateur, pour l'onglet des pertes de charge communes
    ''' </summary>
    ''' <param name="Verif">drapeau de vérification des données inscrites par l'utilisateur</param>
    ''' <remarks></remarks>
    Private Sub Lecture_PdcCommun(ByRef Verif As Boolean)

        With General.Reseau
            ' An invalid field keeps its previous value, shows an error marker and sets Verif to
            ' False.
            If gestionderreur(TxtPdcVanne) Then .PdcVanne = TxtPdcVanne.Text Else Verif = False
            If gestionderreur(TxtPrepECS) Then .PdcPrepECS = TxtPrepECS.Text Else Verif = False
            If gestionderreur(TxtClap) Then .PdcClapet = TxtClap.Text Else Verif = False
            If gestionderreur(TxtDtECS) Then
                .ΔT_ECS = TxtDtECS.Text
            Else
                Verif = False
            End If
            If gestionderreur(TxtHMVC) Then
                .HMVC = TxtHMVC.Text
            Else
                Verif = False
            End If
            If gestionderreur(TxtHMVrd) Then
                .HMVrd = TxtHMVrd.Text
            Else
                Verif = False
            End If
            ' The value is reset first so that no selection stores 0.
            General.Reseau.Position_Org = 0
            If RbtnRecoCSTB.Checked = True Then General.Reseau.Position_Org = 1
            If RbtnOrgColonne.Checked = True Then General.Reseau.Position_Org = 2
        End With

    End Sub

#End Region


#Region "onglet critères de dimensionnement"
    ''' <summary>
    ''' Procédure d'affichage des critères de dimensionnement dans le formulaire
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Affichage_Crit_Dim()


        With General.Reseau
            TxtTempProd.Text = .TprodECS.ToString("#0.0")
            TxtdTboucle.Text = .dTBoucle.ToString("#0.0")
            ' Type_dT code 2 is the return option and code 1 the outlet option. Lecture_Crit_Dim
            ' writes the same codes.
            If .Type_dT = 2 Then RbtnProdRetour.Checked = True
            If .Type_dT = 1 Then RbtnProdExut.Checked = True

            ' The preset minimum flows are recognised by exact Double equality. These literals
            ' must stay identical to the ones written in Lecture_Crit_Dim, or a saved preset
            ' reopens as a custom value.
            Select Case .Qbcl_min
                Case Is = 0
                    RbtnDebMinNul.Checked = True
                Case Is = 0.022222222222222223
                    RbtnDebMinReco.Checked = True
                    CbDebit.SelectedIndex = 0
                Case Is = 0.03333333333333333
                    RbtnDebMinReco.Checked = True
                    CbDebit.SelectedIndex = 1
                Case Else
                    RbtnDebMinAutre.Checked = True
                    ' Qbcl_min is stored per second and shown per hour. For example, 0.0333 x 3600
                    ' gives 120.00 in the box.
                    TxtDebMin.Text = (.Qbcl_min * 3600).ToString("#0.00")
            End Select

            Select Case .Vmin
                Case Is = 0
                    RbtnVminNul.Checked = True
                ' 0.2 is the only recommended speed and matches index 0 of CbVitesse. It must stay
                ' equal to the literal in Lecture_Crit_Dim.
                Case Is = 0.2
                    RbtnVminReco.Checked = True
                    CbVitesse.SelectedIndex = 0
                Case Else
                    RbtnVminAutre.Checked = True
                    TxtVmin.Text = .Vmin.ToString("#0.00")
            End Select

            ' Type_Org code 1 selects RbtnCarNul and code 2 selects RbtnCar, as written in
            ' Lecture_Crit_Dim.
            Select Case .Type_Org
                Case 1
                    RbtnCarNul.Checked = True
                Case 2
                    RbtnCar.Checked = True
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Lecture des critères de dimensionnement dans le formulaire et enregistrement  dans la collection réseau
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Lecture_Crit_Dim(ByRef Verif As Boolean)


        With General.Reseau
            ' An invalid field keeps its previous value and sets Verif to False.
            If gestionderreur(TxtTempProd) Then .TprodECS = TxtTempProd.Text Else Verif = False
            If gestionderreur(TxtdTboucle) Then .dTBoucle = TxtdTboucle.Text Else Verif = False
            If RbtnProdRetour.Checked = True Then .Type_dT = 2
            If RbtnProdExut.Checked = True Then .Type_dT = 1

            'débit minimal de la boucle ECS
            If RbtnDebMinNul.Checked = True Then
                .Qbcl_min = 0
            ElseIf RbtnDebMinReco.Checked = True Then
                ' Any index other than 0, including -1, stores the second preset value.
                If CbDebit.SelectedIndex = 0 Then
                    .Qbcl_min = 0.022222222222222223
                Else
                    .Qbcl_min = 0.03333333333333333
                End If
            ElseIf RbtnDebMinAutre.Checked = True Then
                ' The per-hour entry is converted to a per-second value: 120 / 3600 = 0.0333.
                If gestionderreur(TxtDebMin) Then .Qbcl_min = TxtDebMin.Text / 3600 Else Verif = False
            End If

            'vitesse minimale de circulation de la boucle ECS
            If RbtnVminNul.Checked = True Then
                .Vmin = 0
            ElseIf RbtnVminReco.Checked = True Then
                .Vmin = 0.2
            ElseIf RbtnVminAutre.Checked = True Then
                If gestionderreur(TxtVmin) Then .Vmin = TxtVmin.Text Else Verif = False
            End If

            'Type d'organe d'équilibrage de la boucle ECS
            If RbtnCarNul.Checked = True Then .Type_Org = 1
            If RbtnCar.Checked = True Then .Type_Org = 2
        End With

    End Sub

    ''' <summary>
    ''' Procédure de gestion des débits minimaux qui sont une valeur fixe. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RbtnDebMinNul_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnDebMinNul.CheckedChanged
        'débit minimal nul choisi
        If RbtnDebMinNul.Checked = True Then
            ' Fixed choices clear and disable the free entry box, so Lecture_Crit_Dim never reads
            ' a stale typed value.
            CbDebit.SelectedIndex = -1
            CbDebit.Enabled = False
            TxtDebMin.Text = String.Empty
            TxtDebMin.Enabled = False
        End If
    End Sub
    Private Sub RbtnDebMinReco_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnDebMinReco.CheckedChanged
        'débit minimal choisi selon recommendations constructeurs
        If RbtnDebMinReco.Checked = True Then
            TxtDebMin.Text = String.Empty
            TxtDebMin.Enabled = False
            ' The preset list starts on its first value, so the recommended option always has a
            ' flow selected.
            CbDebit.SelectedIndex = 0
            CbDebit.Enabled = True
        End If
    End Sub
    Private Sub RbtnDebMinAutre_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnDebMinAutre.CheckedChanged
        'débit minimal non proposé par défaut donc choisi par l'utilisateur
        If RbtnDebMinAutre.Checked = True Then
            CbDebit.SelectedIndex = -1
            CbDebit.Enabled = False
            TxtDebMin.Enabled = True
            TxtDebMin.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Procédure de gestion de la vitesse minimale des colonne. Pas de vraie recommandation donc pas de comobbox de recommendations
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RbtnVminNul_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnVminNul.CheckedChanged
        'vmin nul
        If RbtnVminNul.Checked = True Then
            ' Choosing a zero speed clears and disables both the preset list and the free entry
            ' box.
            CbVitesse.SelectedIndex = -1
            CbVitesse.Enabled = False
            TxtVmin.Text = String.Empty
            TxtVmin.Enabled = False
        End If
    End Sub
    Private Sub RbtnVminReco_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnVminReco.CheckedChanged
        'vmin choisie selon recommendations constructeurs
        If RbtnVminReco.Checked = True Then
            TxtVmin.Text = String.Empty
            TxtVmin.Enabled = False
            ' The preset list starts on its first value, which matches the 0.2 stored by
            ' Lecture_Crit_Dim.
            CbVitesse.SelectedIndex = 0
            CbVitesse.Enabled = True
        End If
    End Sub
    Private Sub RbtnVminAutre_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnVminAutre.CheckedChanged
        'vmin non proposée par défaut donc choisi par l'utilisateur
        If RbtnVminAutre.Checked = True Then
            CbVitesse.SelectedIndex = -1
            CbVitesse.Enabled = False
            TxtVmin.Enabled = True
            TxtVmin.Focus()
        End If
    End Sub
#End Region

#Region "Gestion des erreurs de saisie"
    ''' <summary>
    ''' Fonction de vérification d'un champ de saisie numérique
    ''' </summary>
    ''' <param name="e">le champ de saisie à vérifier</param>
    ''' <returns>True si le champ contient une valeur numérique</returns>
    ''' <remarks></remarks>
    Private Function gestionderreur(ByVal e As TextBox) As Boolean
        'champ vide
        If e.Text = "" Then
            EP1.SetError(e, "le champ n'a pas été renseigné!!")
            gestionderreur = False
            Exit Function
        End If
        Dim Valeur As Double
        Try
            ' CDbl follows the Windows regional settings, so the decimal separator accepted
            ' depends on the system, for example "2,5" on a French system.
            Valeur = CDbl(e.Text)
        Catch ex As Exception
            EP1.SetError(e, "le champ n'est pas une valeur numérique !!")
            gestionderreur = False
            Exit Function
        End Try
        If Not IsNumeric(Valeur) Then
            EP1.SetError(e, "le champ n'est pas une valeur numérique !!")
            gestionderreur = False
        Else
            EP1.SetError(e, "")
            gestionderreur = True
        End If
    End Function
#End Region

#Region "Résolution des pertes de charges d'un réseau"
    Private Sub BtnCalcul_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCalcul.Click
        'lancement du module EFS - v3
        Dim Verif As Boolean = True

        Try
            ' Only the tab currently shown is read and validated here. The other tabs keep
            ' whatever was stored in General.Reseau when they were last read.
            Select Case Tc1.SelectedIndex
                Case 0
                    'exutoires : lecture des données
                    Lecture_Onglet_Reseau_Distrib(Verif)
                    If Verif = False Then
                        MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Exutoires", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                Case 1
                    'réseau boucle ECS
                    Lecture_Onglet_Reseau_Boucle_ECS(Verif)
                    If Verif = False Then
                        MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Reseau", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                Case 2
                    'critère de perte de charges singulière des robinetteries
                    Lecture_PdcCommun(Verif)
                    If Verif = False Then
                        MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Pertes de charges communes", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                Case 3
                    'Critère de dimensionnement
                    Lecture_Crit_Dim(Verif)
                    If Verif = False Then
                        MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Critères de dimensionnement", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
            End Select


            'Calcul de cohérence des tronçons réseau
            Verification_Coherence_Geometrique(Verif)
            If Verif = False Then Exit Sub

            'résolution des pertes de charges dans les branches du réseau

            '1- Lancement de la note de calcul. Récupére le nom du Fichier de note de calcul
            Fichier_NotedeCalcul = String.Empty
            Call code_calcul.Calcul_Boucle_ECS(Fichier_NotedeCalcul, Verif)
            If Verif = True Then
                Beep()
                MessageBox.Show("Calcul terminé avec succés." & Environment.NewLine & "Cliquez sur le bouton Editer pour faire afficher la note de calcul.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Any exception during reading or calculation ends here. The message and stack trace
            ' are shown instead of the success message.
            MessageBox.Show("Erreur: " & Environment.NewLine & ex.Message & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Procédure de vérification de la présence ou non de cohérence du réseau
    ''' </summary>
    ''' <param name="Verif">Drapeau de vérification de la présence de toutes les données requises</param>
    ''' <remarks>cette fonction de teste de la cohérence n'est pas terminée</remarks>
    Private Sub Verification_Coherence_Geometrique(ByRef Verif As Boolean)
        ' Les têtes de colonne sont déduites de la géométrie saisie
        General.Reseau.Initialisation_Distribution()
        '-----------------------------------
        '1-  Nombre de tronçon de tête de colonnes
        '------------------------------------
        Dim L3 As Integer = 0
        For Each TuyCourant As Tuyau In General.Reseau._Tuyau
            If TuyCourant.Tete_Colonne = True Then L3 = L3 + 1
        Next TuyCourant
        If L3 = 0 Then
            'pas de colonne alimentée
            Verif = False
            MessageBox.Show("Incohérence dans la géométrie du réseau ECS renseigné: ce réseau ne comporte pas de tête de colonne.", "Logiciel calcul boucle ECS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

#End Region


#Region "Ouvertures du fichier pour avoir les résultats"
    Private Sub BtnFichier_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFichier.Click
        Dim Verif As Boolean = True

        ' The project state is reset once a file is chosen, so cancelling the dialog keeps it.
        Try
            With OpenFileDialog1
                .InitialDirectory = General.Aff.msgData
                .FileName = ""
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "txt"
                .DereferenceLinks = True
                .Title = "Ouvrir le projet"
                .FilterIndex = 1
                .Filter = "Fichiers textes (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
                .Multiselect = False
                .RestoreDirectory = True
                .ShowHelp = True
                .ShowReadOnly = False
                .ReadOnlyChecked = False
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If .FileName <> "" Then
                        Tc1.SelectTab(0)
                        General.Reseau = New Installation
                        General.Aff = New clsAffaire
                        General.Exutoires.Clear()
                        General.Variables_generales()
                        General.Aff.FileName = OpenFileDialog1.FileName
                        Dim ChaineFichier As String = General.Aff.FileName
                        Dim Racine As String = String.Empty


                        'Récupération du nom du projet sans le chemin
                        Lecture_chaine(ChaineFichier, Racine)
                        'lancement des actions de désérialisation
                        General.DeSerializeData(2, Racine, Verif)
                        If Verif = True Then
                            Text = "Dimensionnement réseau boucle eau chaude sanitaire : " & ChaineFichier
                            LblTronçon.Text = "1"
                            Affichage_Tronçon_NON_Vierge(1)
                        End If
                    End If
                End If
            End With
            OpenFileDialog1.Dispose()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la lecture du fichier: " & Environment.NewLine & ex.Message & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Procédure de lecture d'une chaine de caractèrs 
    ''' </summary>
    ''' <param name="Chaine">chaine à lire</param>
    ''' <param name="Racine">première partie de la chaine (après lecture du / dernier)</param>
    ''' <remarks>Chaine est la partie non lue et Racine, la partie lue de la chaine de caractère sans le /</remarks>
    Private Sub Lecture_chaine(ByRef Chaine As String, ByRef Racine As String)
        Try
            Dim L1, L2, L3 As Integer
            Dim Chemin As String = String.Empty
            'suppression des espaces
            Chaine = Trim(Chaine)
            'lecture de la taille de la chaine
            L1 = Len(Chaine)
            L2 = L1
            'recherche de la position du dernier \ (ou /, sous Mono) dans la chaine
            L3 = Math.Max(InStrRev(Chaine, "\", -1, CompareMethod.Binary), InStrRev(Chaine, "/", -1, CompareMethod.Binary))
            'calcul de la longueur de la chaine restant à lire sans le \
            L1 = L1 - L3
            Chemin = Chaine
            L2 = L2 - L1
            'récupération des caractères après le dernier "\"
            Chaine = Microsoft.VisualBasic.Right(Chaine, L1)
            'récupération de la racine jusqu'au dernier "\" inclus
            Racine = Microsoft.VisualBasic.Left(Chemin, L2)
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
