' Handles the tabs of the hot water network form where pipe sections are entered one at a time,
' for the distribution network and for its return loop. LblTronçon holds the 1-based number of the
' section on screen. The navigation buttons read the fields through Lecture_Reseau_Distrib into a
' new Tuyau, then either append it to Reseau._Tuyau or copy its values onto the stored element,
' and then move. Affichage_Tronçon_Vierge clears the fields, and Affichage_Tronçon_NON_Vierge
' refills them from the list, relying on the combo and radio button handlers that fire while it
' sets them. Loading a file rebuilds Reseau and the shared objects before deserializing, and the
' tab control checks the common data and sizing criteria tabs before the user may leave them.
Imports System.Math, System.Text.RegularExpressions
Partial Public Class frmEcs_Boucle
    Inherits System.Windows.Forms.Form

#Region "Onglet réseau ECS - GESTION THERMIQUE DISTRIBUE"
    '----------------------------------------------
    'PROGRAMME DE GESTION THERMIQUE DISTRIBUE 
    '----------------------------------------------

    '************************************************************
    '   SUBROUTINE ET FONCTION DE LECTURE DES DONNEES RESEAU
    '************************************************************
    Private Sub BtnTrMoins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTrMoins.Click

        Dim Nb_Tronçon As Integer
        Dim Tuy As New Tuyau
        Dim Ok As Boolean = True
        ' The blank section after the last stored one is not read: the button just shows the
        ' previous one.
        Dim Vierge As Boolean = CInt(LblTronçon.Text) > Reseau._Tuyau.Count And TxtL.Text = String.Empty

        ' Example: with 3 stored sections, the label at 4 and an empty length field, nothing is
        ' read or added and the form goes back to section 3. A partly filled section 4 is read
        ' instead, so an invalid field there stops the move.
        If Not Vierge Then Call Lecture_Reseau_Distrib(Tuy, Ok)
        ' Lecture_Reseau_Distrib only clears Ok on a failure, so the section number does not
        ' change while a field is invalid and the user stays on that section.
        If Ok = False Then Exit Sub

        Nb_Tronçon = CInt(LblTronçon.Text)
        With Reseau
            ' In these handlers the label never goes more than one past the stored count, so when
            ' it exceeds Count the new section lands at index Nb_Tronçon - 1. Otherwise the stored
            ' element is updated field by field rather than replaced.
            If ._Tuyau.Count < Nb_Tronçon Then
                If Not Vierge Then ._Tuyau.Add(Tuy)
            Else
                ._Tuyau(Nb_Tronçon - 1).L = Tuy.L
                ._Tuyau(Nb_Tronçon - 1).PdcLoc = Tuy.PdcLoc
                ._Tuyau(Nb_Tronçon - 1).Mat = Tuy.Mat
                ._Tuyau(Nb_Tronçon - 1).Øimp = Tuy.Øimp
                ._Tuyau(Nb_Tronçon - 1).Øint = Tuy.Øint
                ._Tuyau(Nb_Tronçon - 1).Nom = Tuy.Nom

                'Gestion du n° de raccord avec le Tronçon amont
                ._Tuyau(Nb_Tronçon - 1).Tronçon_Amont.Clear()
                ' The stored element's list is emptied and then replaced by the list built in
                ' Lecture_Reseau_Distrib, which for sections after the first holds the one number
                ' typed in TxtTrAmont.
                ._Tuyau(Nb_Tronçon - 1).Tronçon_Amont = Tuy.Tronçon_Amont

                ._Tuyau(Nb_Tronçon - 1).Isol_ep = Tuy.Isol_ep
                ._Tuyau(Nb_Tronçon - 1).Isol_λ = Tuy.Isol_λ
                ._Tuyau(Nb_Tronçon - 1).Isol_T = Tuy.Isol_T
                ._Tuyau(Nb_Tronçon - 1).Pth = Tuy.Pth
                ._Tuyau(Nb_Tronçon - 1).Pth_Val_Directe = Tuy.Pth_Val_Directe

            End If

            Nb_Tronçon -= 1
            ' Section 1 has no previous section, so the back button is hidden there;
            ' BtnTrPlus_Click makes it visible again.
            If Nb_Tronçon = 1 Then BtnTrMoins.Hide()
            LblTronçon.Text = Nb_Tronçon.ToString
            ' The previous section is always in the list by this point, so it is shown from its
            ' stored values.
            Call Affichage_Tronçon_NON_Vierge(Nb_Tronçon)

        End With

        If Nb_Tronçon > 1 Then
            ' TxtTrAmont is hidden for section 1, so focus goes to the length field there.
            TxtTrAmont.Focus()
        Else
            TxtL.Focus()
        End If

        Tuy = Nothing
        lblNbTronçon.Text = "Nombre de tronçons: " & Reseau._Tuyau.Count
    End Sub

    ''' <summary>
    ''' Stores the section on screen and moves to the next one. The next section is shown blank when
    ''' it lies past the end of the list, and with its stored values otherwise.
    ''' </summary>
    Private Sub BtnTrPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTrPlus.Click

        Dim Nb_Tronçon As Integer
        Dim Tuy As New Tuyau
        Dim Ok As Boolean = True

        Call Lecture_Reseau_Distrib(Tuy, Ok)
        If Ok = False Then Exit Sub

        Nb_Tronçon = CInt(LblTronçon.Text)
        With Reseau
            If ._Tuyau.Count < Nb_Tronçon Then
                ' Example: with 2 stored sections and the label at 3, the section becomes element
                ' index 2, the label moves to 4 and a blank form is shown.
                ._Tuyau.Add(Tuy)
                Nb_Tronçon += 1
                LblTronçon.Text = Nb_Tronçon.ToString
                Call Affichage_Tronçon_Vierge(Nb_Tronçon)
            Else
                ._Tuyau(Nb_Tronçon - 1).L = Tuy.L
                ._Tuyau(Nb_Tronçon - 1).PdcLoc = Tuy.PdcLoc
                ._Tuyau(Nb_Tronçon - 1).Mat = Tuy.Mat
                ._Tuyau(Nb_Tronçon - 1).Øimp = Tuy.Øimp
                ._Tuyau(Nb_Tronçon - 1).Øint = Tuy.Øint
                ._Tuyau(Nb_Tronçon - 1).Nom = Tuy.Nom

                'Gestion du n° de raccord avec le Tronçon amont
                ._Tuyau(Nb_Tronçon - 1).Tronçon_Amont.Clear()
                ._Tuyau(Nb_Tronçon - 1).Tronçon_Amont = Tuy.Tronçon_Amont

                ._Tuyau(Nb_Tronçon - 1).Isol_ep = Tuy.Isol_ep
                ._Tuyau(Nb_Tronçon - 1).Isol_λ = Tuy.Isol_λ
                ._Tuyau(Nb_Tronçon - 1).Isol_T = Tuy.Isol_T
                ._Tuyau(Nb_Tronçon - 1).Pth = Tuy.Pth
                ._Tuyau(Nb_Tronçon - 1).Pth_Val_Directe = Tuy.Pth_Val_Directe

                Nb_Tronçon += 1
                LblTronçon.Text = Nb_Tronçon.ToString
                ' Example: editing section 2 of 5 moves to section 3 and shows it filled; editing
                ' section 5 of 5 moves to 6, one past the end, and shows it blank.
                If Nb_Tronçon > ._Tuyau.Count Then
                    Call Affichage_Tronçon_Vierge(Nb_Tronçon)
                Else
                    Call Affichage_Tronçon_NON_Vierge(Nb_Tronçon)
                End If
            End If

        End With

        ' Any move forward leaves a previous section to go back to, so the back button is shown.
        BtnTrMoins.Visible = True
        TxtTrAmont.Focus()

        Tuy = Nothing
        lblNbTronçon.Text = "Nombre de tronçons: " & Reseau._Tuyau.Count
    End Sub

    ''' <summary>
    ''' Reads the current section's fields into Tuy and clears Verif for each field rejected by
    ''' gestionderreur, so several bad fields are flagged in one pass. Verif is never set back to
    ''' True here, so callers must start with True. A missing material or pipe size selection shows
    ''' a warning and leaves at once, skipping the fields after it.
    ''' </summary>
    Private Sub Lecture_Reseau_Distrib(ByRef Tuy As Tuyau, ByRef Verif As Boolean)

        Dim Nb_Tronçon As Integer
        Nb_Tronçon = CInt(LblTronçon.Text)

        'Gestion du n° de raccord avec le Tronçon amont
        If Nb_Tronçon > 1 Then
            ' The upstream connection is read only from section 2 on, because section 1 has
            ' TxtTrAmont hidden.
            If gestionderreur(TxtTrAmont) = True Then
                Tuy.Tronçon_Amont.Clear() : Tuy.Tronçon_Amont.Add(CInt(TxtTrAmont.Text))
            Else : Verif = False
            End If
        End If

        If gestionderreur(TxtL) = True Then : Tuy.L = CDbl(TxtL.Text)
        Else : Verif = False
        End If

        If gestionderreur(TxtPdcLocal) = True Then : Tuy.PdcLoc = CDbl(TxtPdcLocal.Text)
        Else : Verif = False
        End If

        ' The combo index order maps onto the Mat_Tuy values. Affichage_Tronçon_NON_Vierge uses
        ' the same order in reverse, and CbMatière_SelectedIndexChanged uses it to choose the size
        ' table.
        If CbMatière.SelectedIndex > -1 Then
            Select Case CbMatière.SelectedIndex
                Case 0 : Tuy.Mat = Mat_Tuy.Cuivre
                Case 1 : Tuy.Mat = Mat_Tuy.Acier_Galvanisé
                Case 2 : Tuy.Mat = Mat_Tuy.PER
                Case 3 : Tuy.Mat = Mat_Tuy.Multi_Couche
                Case 4 : Tuy.Mat = Mat_Tuy.PVC_Chloré
            End Select
            EP1.SetError(CbMatière, "")
        Else
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste du matériau composant la tuyauterie.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(CbMatière, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If


        If CbMatière.SelectedIndex > -1 Then
            If CbTuyauterie.SelectedIndex > -1 Then
                Select Case CbMatière.SelectedIndex
                    ' CbTuyauterie is bound to the Nom list of the same material class, so its
                    ' selected index points into the matching Øint and Nom entries of a fresh
                    ' instance of that class.
                    Case 0 : Dim MatCuivre As New Cuivre : Tuy.Øimp = MatCuivre.Øint(CbTuyauterie.SelectedIndex) : Tuy.Nom = MatCuivre.Nom(CbTuyauterie.SelectedIndex)
                    Case 1 : Dim MatAcierG As New AG : Tuy.Øimp = MatAcierG.Øint(CbTuyauterie.SelectedIndex) : Tuy.Nom = MatAcierG.Nom(CbTuyauterie.SelectedIndex)
                    Case 2 : Dim MatPER As New PER : Tuy.Øimp = MatPER.Øint(CbTuyauterie.SelectedIndex) : Tuy.Nom = MatPER.Nom(CbTuyauterie.SelectedIndex)
                    Case 3 : Dim MatMulti_C As New Multi_Couche : Tuy.Øimp = MatMulti_C.Øint(CbTuyauterie.SelectedIndex) : Tuy.Nom = MatMulti_C.Nom(CbTuyauterie.SelectedIndex)
                    Case 4 : Dim MatPVC_C As New PVC_C : Tuy.Øimp = MatPVC_C.Øint(CbTuyauterie.SelectedIndex) : Tuy.Nom = MatPVC_C.Nom(CbTuyauterie.SelectedIndex)
                End Select
                ' Øint starts equal to the inside diameter read from the table.
                Tuy.Øint = Tuy.Øimp
            Else
                Verif = False
                MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des dimensions de tuyauterie.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                EP1.SetError(CbTuyauterie, "le champ n'a pas été sélectionné!!")
                Exit Sub
            End If
        Else
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste du matériau composant la tuyauterie.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(CbMatière, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If


        'RESEAU
        'Calcul du Pth du tronçon
        If RbtnPthDirectRes.Checked = True Then
            ' In direct mode the heat loss is taken as typed and flagged as direct; the insulation
            ' fields keep the values of the new Tuyau.
            If gestionderreur(TxtPth) = True Then : Tuy.Pth = CDbl(TxtPth.Text) : Tuy.Pth_Val_Directe = True
            Else : Verif = False
            End If
        ElseIf RbtnPthCalculRes.Checked = True Then
            ' The thickness is typed in millimetres and stored in metres, so 20 becomes 0.02. Pth
            ' is not set in this mode, and Pth_Val_Directe keeps the value of the new Tuyau.
            If gestionderreur(Txtep) = True Then : Tuy.Isol_ep = CDbl(Txtep.Text) / 1000
            Else : Verif = False
            End If
            If gestionderreur(TxtLambda) = True Then : Tuy.Isol_λ = CDbl(TxtLambda.Text)
            Else : Verif = False
            End If
            If gestionderreur(TxtdT) = True Then : Tuy.Isol_T = CDbl(TxtdT.Text)
            Else : Verif = False
            End If
        Else : Verif = False
            ' This case arises on a fresh blank section, since Affichage_Tronçon_Vierge unchecks
            ' both radio buttons.
            MessageBox.Show("Le mode de calcul de la perte thermique du tronçon n'a pas été sélectionné.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    '************************************************************
    '   SUBROUTINE ET FONCTION D'AFFICHAGE DES DONNEES RESEAU
    '************************************************************

    Private Sub Affichage_Tronçon_Vierge(ByVal i As Integer) 'Affichage si le tronçon n'existe pas dans la liste du réseau

        'cas spécifique du tronçon n°1
        If i = 1 Then
            ' Section 1 has no upstream section and no previous section to go back to.
            LblRaccord_Tronçon_Amont.Hide() : TxtTrAmont.Hide()
            BtnTrMoins.Hide()
        Else
            LblRaccord_Tronçon_Amont.Visible = True
            TxtTrAmont.Visible = True : TxtTrAmont.Text = String.Empty
        End If

        TxtL.Text = String.Empty

        TxtPdcLocal.Text = String.Empty
        ' Index -1 makes CbMatière_SelectedIndexChanged do nothing, so CbTuyauterie keeps its last
        ' list but with nothing selected.
        CbMatière.SelectedIndex = -1
        CbTuyauterie.SelectedIndex = -1

        ' Both buttons are unchecked so that the later Checked = True in
        ' Affichage_Tronçon_NON_Vierge really changes state and runs the CheckedChanged handler
        ' that enables the matching fields.
        RbtnPthCalculRes.Checked = False
        RbtnPthDirectRes.Checked = False

    End Sub

    ''' <summary>
    ''' Takes the 1-based section number and shows that stored section. The caller must keep it
    ''' within the list, because index i - 1 is read directly.
    ''' </summary>
    Private Sub Affichage_Tronçon_NON_Vierge(ByVal i As Integer) 'Affichage si le tronçon existe dans la liste du réseau

        ' Clearing first removes the values left from the previous section, notably the fields of
        ' the heat loss mode not used here.
        Call Affichage_Tronçon_Vierge(i)
        i -= 1

        With Reseau
            'cas spécifique du tronçon n°1
            If i = 0 Then
                LblRaccord_Tronçon_Amont.Hide() : TxtTrAmont.Hide()

            Else
                LblRaccord_Tronçon_Amont.Visible = True
                ' Only the first upstream number is shown, matching the single value that
                ' Lecture_Reseau_Distrib stores.
                TxtTrAmont.Visible = True : TxtTrAmont.Text = ._Tuyau(i).Tronçon_Amont(0).ToString
            End If

            TxtL.Text = ._Tuyau(i).L.ToString("#0.00")

            TxtPdcLocal.Text = ._Tuyau(i).PdcLoc.ToString("#0.00")

            ' Setting the material index fires CbMatière_SelectedIndexChanged, which binds the
            ' size list for that material, so it must come before the size name is set.
            Select Case ._Tuyau(i).Mat
                Case Mat_Tuy.Cuivre : CbMatière.SelectedIndex = 0
                Case Mat_Tuy.Acier_Galvanisé : CbMatière.SelectedIndex = 1
                Case Mat_Tuy.PER : CbMatière.SelectedIndex = 2
                Case Mat_Tuy.Multi_Couche : CbMatière.SelectedIndex = 3
                Case Mat_Tuy.PVC_Chloré : CbMatière.SelectedIndex = 4
            End Select

            ' Assigning Text selects the entry with that name in the newly bound size list.
            CbTuyauterie.Text = ._Tuyau(i).Nom.ToString

            ' The mode is taken from the stored thickness, which is in metres. For example, 0.02
            ' (20 mm) is above 0.001 and shows the calculation fields, while a thickness of zero
            ' shows the typed loss. Checking a button runs its CheckedChanged handler, which
            ' clears the other mode's fields before the values are written.
            If ._Tuyau(i).Isol_ep > 0.001 Then
                RbtnPthCalculRes.Checked = True
                Txtep.Text = (._Tuyau(i).Isol_ep * 1000).ToString("#0.0")
                TxtLambda.Text = ._Tuyau(i).Isol_λ.ToString("#0.000")
                TxtdT.Text = ._Tuyau(i).Isol_T.ToString("#0.0")
            Else
                RbtnPthDirectRes.Checked = True
                TxtPth.Text = ._Tuyau(i).Pth.ToString("#0.00")
            End If

        End With

        lblNbTronçon.Text = "Nombre de tronçons: " & Reseau._Tuyau.Count

    End Sub

    Private Sub RbtnPthDirectRes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnPthDirectRes.CheckedChanged
        ' Direct mode enables only the loss field and empties the insulation inputs, so they are
        ' not mixed with the typed loss.
        If RbtnPthDirectRes.Checked = True Then
            TxtPth.Enabled = True : TxtPth.Focus()
            Txtep.Enabled = False : Txtep.Text = String.Empty
            TxtLambda.Enabled = False : TxtLambda.Text = String.Empty
            TxtdT.Enabled = False : TxtdT.Text = String.Empty
        End If
    End Sub

    Private Sub RbtnPthCalculRes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnPthCalculRes.CheckedChanged
        If RbtnPthCalculRes.Checked = True Then
            TxtPth.Text = String.Empty : TxtPth.Enabled = False
            Txtep.Enabled = True : TxtLambda.Enabled = True : TxtdT.Enabled = True
            Txtep.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Binds the pipe size list to the names of the chosen material. Its index order is what
    ''' Lecture_Reseau_Distrib uses to pick the diameter and the name.
    ''' </summary>
    Private Sub CbMatière_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbMatière.SelectedIndexChanged

        If CbMatière.SelectedIndex > -1 Then
            EP1.SetError(CbMatière, "")
            Select Case CbMatière.SelectedIndex
                Case 0
                    Dim MatCuivre As New Cuivre
                    CbTuyauterie.DataSource = MatCuivre.Nom
                Case 1
                    Dim MatAcierG As New AG
                    CbTuyauterie.DataSource = MatAcierG.Nom
                Case 2
                    Dim MatPER As New PER
                    CbTuyauterie.DataSource = MatPER.Nom
                Case 3
                    Dim MatMulti_Couche As New Multi_Couche
                    CbTuyauterie.DataSource = MatMulti_Couche.Nom
                Case 4
                    Dim MatPVC_Chloré As New PVC_C
                    CbTuyauterie.DataSource = MatPVC_Chloré.Nom
            End Select
        Else
        End If

    End Sub

    ''' <summary>
    ''' Lets the user choose a text project file and resets the network and the shared project
    ''' objects. It then deserializes the file and shows section 1 when reading succeeded.
    ''' </summary>
    Private Sub BtnAppelFichierECS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAppelFichierECS.Click
        Dim Verif As Boolean = True

        Try
            With OpenFileDialog1
                ' The folder comes from the current Aff object, which is read here before Aff is
                ' replaced below.
                .InitialDirectory = Aff.msgData
                ' message d'ouverture du fichier
                .FileName = ""
                'controles
                .CheckFileExists = True
                .CheckPathExists = True
                'extension par défaut
                .DefaultExt = "txt"
                'résoudre le shortcut
                .DereferenceLinks = True
                .Title = "Ouvrir le projet"
                .FilterIndex = 1
                .Filter = "Fichiers textes (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
                .Multiselect = False
                .RestoreDirectory = True
                'affichage de l'aide
                .ShowHelp = True
                .ShowReadOnly = False
                .ReadOnlyChecked = False


                ' code appelé lors de la validation
                If .ShowDialog() = DialogResult.OK Then
                    ' afficher le nom du fichier la ou l'on veut
                    If .FileName <> "" Then
                        'Réinitialisation des variables, une fois le fichier choisi
                        Tc1.SelectTab(0)
                        ' Selecting the first tab just above runs the current tab's Deselecting
                        ' check and the tab display before the data are replaced here. Everything
                        ' is rebuilt before DeSerializeData, so no section of the previous project
                        ' remains.
                        Reseau = New Installation
                        Aff = New clsAffaire
                        Exutoires.Clear()
                        Call Variables_generales()
                        Dim NomSortie As String
                        Aff.FileName = OpenFileDialog1.FileName
                        NomSortie = Aff.FileName

                        Dim NomFichier As String = String.Empty
                        ' Lecture_chaine fills NomFichier from the chosen path, and that value is
                        ' what DeSerializeData receives.
                        Lecture_chaine(NomSortie, NomFichier)
                        Call DeSerializeData(1, NomFichier, Verif)
                        If Verif Then
                            LblFichierECS.Text = "Réseau eau chaude sanitaire : " & NomSortie
                            ' The view restarts at section 1, since the loaded list replaces
                            ' whatever section was being edited.
                            LblTronçon.Text = "1"

                            Call Affichage_Tronçon_NON_Vierge(1)
                        End If
                    End If
                End If

            End With

            OpenFileDialog1.Dispose()

        Catch ex As Exception
            ' Any error during reading, including one from DeSerializeData, is reported with its
            ' message and stack trace.
            MessageBox.Show("Erreur lors de la lecture du fichier: " & Environment.NewLine & ex.Message & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    ''' <summary>
    ''' Removes the section on screen and shows the previous one, or the new first one when section
    ''' 1 is removed. Example: at section 3 of 3, element index 2 is removed and section 2 is shown;
    ''' at section 1 of 3, the others shift down and the former section 2 appears as section 1.
    ''' </summary>
    Private Sub BtnSupprTrECS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSupprTrECS.Click
        Dim Nb_Tronçon As Integer
        Nb_Tronçon = CInt(LblTronçon.Text)

        If Nb_Tronçon <= Reseau._Tuyau.Count Then
            Reseau._Tuyau.RemoveAt(Nb_Tronçon - 1)

            'MAJ du libellé du nombre de tronçon
            LblTronçon.Text = Math.Max(Nb_Tronçon - 1, 1).ToString
            If Nb_Tronçon > 1 Then
                Call Affichage_Tronçon_NON_Vierge((Nb_Tronçon - 1))
            ElseIf Reseau._Tuyau.Count > 0 Then
                Call Affichage_Tronçon_NON_Vierge(1)
            Else
                Call Affichage_Tronçon_Vierge(1)
            End If
        Else
            ' A blank section past the end is not in the list, so nothing is removed and the form
            ' just goes back one section.
            LblTronçon.Text = Math.Max(Nb_Tronçon - 1, 1).ToString
            If Nb_Tronçon > 1 Then Call Affichage_Tronçon_NON_Vierge(Nb_Tronçon - 1) Else Call Affichage_Tronçon_Vierge(1)
        End If
        'MAJ du libellé du nombre de tronçon
        If LblTronçon.Text = "1" Then BtnTrMoins.Hide()
        lblNbTronçon.Text = "Nombre de tronçons: " & Reseau._Tuyau.Count

    End Sub

    ''' <summary>
    ''' Runs when the selected tab changes and refreshes the tab just entered from the stored data.
    ''' </summary>
    Private Sub Tc1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tc1.SelectedIndexChanged

        Select Case Tc1.SelectedIndex
            Case 0
                'Onglet Réseau d'eau chaude sanitaire
                If Reseau._Tuyau.Count <> 0 Then
                    ' Entering the network tab restarts at section 1 when sections exist, so
                    ' unsaved fields of the section last shown are replaced.
                    LblTronçon.Text = "1"
                    Call Affichage_Tronçon_NON_Vierge(1)
                Else
                    Call Affichage_Tronçon_Vierge(1)
                End If

            Case 1
                'Onglet Réseau d'eau chaude sanitaire bouclée
                If Reseau._TuyauR.Count <> 0 Then
                    LblTronçonR.Text = "1"
                    Call Affichage_TronçonBcl_NON_Vierge(1)
                Else
                    Call Affichage_TronçonBcl_Vierge(1)
                End If

            Case 2
                'Onglet Données communes
                Call Affichage_PdcCommun()

            Case 3
                'Onglet critère de dimensionnement
                Call Affichage_Crit_Dim()
        End Select

    End Sub

    ''' <summary>
    ''' Only the common data and sizing criteria tabs are checked on leaving. The two network tabs
    ''' store sections only through their navigation buttons, so leaving them is never blocked.
    ''' </summary>
    Private Sub Tc1_Deselecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles Tc1.Deselecting
        Dim Verif As Boolean = True

        Select Case e.TabPageIndex
            Case 0
                'Onglet Réseau d'eau chaude sanitaire

            Case 1
                'Onglet Réseau d'eau chaude sanitaire bouclée

            Case 2
                'Onglet Données communes
                Try
                    Call Lecture_PdcCommun(Verif)
                    If Verif = False Then
                        ' On invalid data the switch is cancelled so the user stays on the tab.
                        e.Cancel = True
                    End If

                Catch exc As Exception
                    MessageBox.Show("Erreur: " & Environment.NewLine & exc.Message & exc.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' An exception while reading also keeps the user on the tab.
                    e.Cancel = True
                End Try


            Case 3
                'Onglet critère de dimensionnement
                Try
                    Call Lecture_Crit_Dim(Verif)
                    If Verif = False Then
                        e.Cancel = True
                    End If
                Catch exc As Exception
                    MessageBox.Show("Erreur: " & Environment.NewLine & exc.Message & exc.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End Try

        End Select

    End Sub
#End Region

#Region "Onglet réseau ECS Bouclé"

#Region "Onglet réseau ECS Bouclé - Caractéristiques physique du tronçon"
    ''' <summary>
    ''' Follows the same steps as BtnTrMoins_Click for the return loop list _TuyauR, read by
    ''' Lecture_Reseau_Collecteur_Boucle. Each return section stores a downstream connection and a
    ''' distribution section link instead of an upstream connection.
    ''' </summary>
    Private Sub BtnBclMoins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBclMoins.Click

        Dim Nb_Tronçon As Integer
        Dim Tuy As New Tuyau
        Dim Ok As Boolean = True
        ' Example: with 2 loop sections stored, the label at 3 and TxtLR empty, the blank section
        ' is skipped and section 2 is shown.
        Dim Vierge As Boolean = CInt(LblTronçonR.Text) > Reseau._TuyauR.Count And TxtLR.Text = String.Empty

        If Not Vierge Then Call Lecture_Reseau_Collecteur_Boucle(Tuy, Ok)
        If Ok = False Then Exit Sub

        Nb_Tronçon = CInt(LblTronçonR.Text)
        With Reseau
            If ._TuyauR.Count < Nb_Tronçon Then
                If Not Vierge Then ._TuyauR.Add(Tuy)
            Else
                ._TuyauR(Nb_Tronçon - 1).L = Tuy.L
                ._TuyauR(Nb_Tronçon - 1).PdcLoc = Tuy.PdcLoc
                ._TuyauR(Nb_Tronçon - 1).Mat = Tuy.Mat
                ._TuyauR(Nb_Tronçon - 1).Øimp = Tuy.Øimp
                ._TuyauR(Nb_Tronçon - 1).Øint = Tuy.Øint
                ._TuyauR(Nb_Tronçon - 1).Nom = Tuy.Nom

                'Gestion du n° de raccord avec le Tronçon avale
                ._TuyauR(Nb_Tronçon - 1).Tronçon_Aval.Clear()
                ' Both connection values come from the newly read Tuyau, and its downstream list
                ' replaces the cleared one.
                ._TuyauR(Nb_Tronçon - 1).Tronçon_Aval = Tuy.Tronçon_Aval
                ._TuyauR(Nb_Tronçon - 1).Tronçon_Distrib = Tuy.Tronçon_Distrib

                ._TuyauR(Nb_Tronçon - 1).Isol_ep = Tuy.Isol_ep
                ._TuyauR(Nb_Tronçon - 1).Isol_λ = Tuy.Isol_λ
                ._TuyauR(Nb_Tronçon - 1).Isol_T = Tuy.Isol_T
                ._TuyauR(Nb_Tronçon - 1).Pth = Tuy.Pth
                ._TuyauR(Nb_Tronçon - 1).Pth_Val_Directe = Tuy.Pth_Val_Directe

            End If

            Nb_Tronçon -= 1
            ' Unlike the distribution tab, no field gets the focus after moving back.
            If Nb_Tronçon = 1 Then BtnBclMoins.Hide()
            LblTronçonR.Text = Nb_Tronçon.ToString
            Call Affichage_TronçonBcl_NON_Vierge(Nb_Tronçon)

        End With

        Tuy = Nothing
        Lbl_NbTronçonBECS.Text = "Nombre de tronçons: " & Reseau._TuyauR.Count
    End Sub

#End Region

#End Region

End Class
