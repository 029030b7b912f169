Imports System.IO

''' <summary>
''' Settings form. It shows and edits the Aff and Reseau settings, displays the fixture and pipe
''' tables, and writes cfg_EF_ECS.ini in the working directory.
''' </summary>
Public Class frmConfig

#Region "Evènement de la form"
    '=====================================================================================
    'Evènement sur le formulaire de Configuration
    '=====================================================================================

    Private Sub frmConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '======================================================================================
        'Evènement exécuté lors de la fermeture de la form
        '======================================================================================
        frmMenu.Visible = True

    End Sub
    '=====================================================================================
    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '==========================================================================================
        'Evènement exécuté lors du chargement de la form
        '==========================================================================================
        Dim filename As String, Verif As Boolean = True

        Try
            'Lecture du fichier de configuration:
            filename = Directory.GetCurrentDirectory() & "\cfg_EF_ECS.ini"
            ' The file is looked up in the current working directory, so starting the program from
            ' another folder reads a different file.
            Call Lecture_fichier_Ini(filename, Verif)
            ' When reading the file fails, the form keeps its designer defaults and Affichage is
            ' not run.
            If Verif = False Then Exit Sub

            'Modification du nom du répertoire par défaut
            If Aff.i_data = 1 Then Aff.msgData = Directory.GetCurrentDirectory() + "\data"
            ' A default folder is recomputed at each load, so it follows the working directory
            ' rather than the path stored in the file.
            If Aff.i_result = 1 Then Aff.msgResult = Directory.GetCurrentDirectory() + "\Note_de_calcul"

            'Affichage
            Call Affichage()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la lecture du fichier de configuration: " & Environment.NewLine & ex.Message & ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
#End Region

#Region "Evènements des boutons"
    '=====================================================================================
    'Evènement des Boutons
    '=====================================================================================

    Private Sub BtnQuit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnQuit.Click
        '==============================================================
        'Evènement exécuté lors d'un clique sur le bouton BtnQuit
        'Permet de fermer le formulaire de configuration
        '==============================================================
        Me.Close()
        Me.Dispose()

    End Sub
    '=====================================================================================
    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        '===================================================================================
        'Evènement exécuté lors d'un clique sur le bouton BtnOK
        'Lecture du contenu du formulaire
        'Fermeture du formulaire
        '===================================================================================
        Dim Verif As Boolean = True

        Try
            Call Lecture(Verif)
            ' When a field is invalid the form stays open with the error bubbles showing.
            If Verif = False Then Exit Sub

            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la lecture du formulaire:  " & Environment.NewLine & ex.Message & ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

    End Sub
    '=====================================================================================
    Private Sub BtnSauvegarde_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSauvegarde.Click
        '===================================================================================
        'Evènement exécuté lors d'un clique sur le bouton BtnSauvegarde
        'Lecture du contenu du formulaire puis 
        'écriture dans le fichier de configuration
        '===================================================================================
        Dim Verif As Boolean = True, filename As String

        Try
            'Lecture du nom du fichier de configuration:
            filename = Directory.GetCurrentDirectory() & "\cfg_EF_ECS.ini"
            ' Lecture runs first so the file is written from the values on screen, and nothing is
            ' written when a numeric field is invalid.
            Call Lecture(Verif)
            If Verif = False Then Exit Sub
            Call Ecriture_fichier_Cfg_Ini(filename)

            MessageBox.Show("Fichier de configuration modifié avec succés.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'écriture du fichier: " & Environment.NewLine & ex.Message & ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub
    '=====================================================================================
    Private Sub BtnReinit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnReinit.Click
        '=======================================================================
        'Reinitialisation de la configuration par défaut
        '=======================================================================
        Dim stl As Integer

        stl = MsgBox("Attention, vous allez modifier vos préférences !!!!" & Environment.NewLine & "Voulez-vous continuer?", vbExclamation Or vbYesNo, "Calculette Métal")
        If stl = vbYes Then
            ' This resets the values in memory and redisplays them. The file is left unchanged
            ' until Sauvegarder is clicked.
            Call General.Variables_generales()
            Call Affichage()
        End If

    End Sub
#End Region

#Region "Procédures-sub de lecture et affichage"
    '================================================================================================
    Private Sub Lecture(ByRef Verif As Boolean)
        '=======================================================================
        'Lecture de la configuration et ecriture dans la sauvegarde
        '=======================================================================
        Dim Rdt As Installation = Reseau

        '--------------Lecture de l'onglet Général----------------------------------------------------
        If RbtnDatadefaut.Checked = True Then
            ' The default folder is rebuilt from the working directory rather than read from
            ' LblData, because the label then holds only the working directory without the "\data"
            ' part.
            Aff.msgData = Directory.GetCurrentDirectory() + "\data"
            ' i_data and i_result use 1 for the default folder and 2 for a custom one. Affichage
            ' and frmConfig_Load test only for 1.
            Aff.i_data = 1
        Else
            Aff.msgData = LblData.Text
            Aff.i_data = 2
        End If

        If RbtnResultDefaut.Checked = True Then
            Aff.msgResult = Directory.GetCurrentDirectory() + "\Note_de_calcul"
            Aff.i_result = 1
        Else
            Aff.msgResult = LblResult.Text
            Aff.i_result = 2
        End If

        ' These values and the folders above are stored in Aff before the numeric fields are
        ' checked, so they are already changed when Verif comes back False.
        Aff.Chantier = TxtChantier.Text
        Aff.Redacteur = TxtRedacteur.Text


        '-------------Lecture de l'onglet Débits-Pression--------------------------------------------------
        'vitesses et pressions EF
        If RbtnEFPr10.Checked = True Then
            Rdt.Pr_ES = 10 'Pression eau sanitaire mCE (mètre de colonne d'eau)
        ElseIf RbtnEFPr3.Checked = True Then
            Rdt.Pr_ES = 3 'Pression eau sanitaire mCE (mètre de colonne d'eau)
        Else
            ' Any state other than the two presets is treated as Autre, so the text box is then
            ' the only source for the pressure.
            RbtnEFPrAutre.Checked = True
            ' Verif only ever goes from True to False here. The rest of the tab is still read, so
            ' every bad field gets its own error bubble in the same pass.
            If gestionderreur(TxtPrEFS) = True Then
                Rdt.Pr_ES = TxtPrEFS.Text 'Pression eau sanitaire
                ' The field is entered in bar but Pr_ES is kept in metres of water column, so 2.5
                ' bar typed here is stored as 25.
                Rdt.Pr_ES = Rdt.Pr_ES * 10 'On passe en mCE
            Else
                Verif = False
            End If
        End If

        'Vitesse limite pour tronçon individuel
        If gestionderreur(TxtVlimIndiv) = True Then
            Rdt.VlimIndiv = TxtVlimIndiv.Text 'Vitesse limite pour tronçon individuel
        Else
            Verif = False
        End If

        Rdt = Nothing

        '-------------Lecture de l'onglet Editeur--------------------------------------------------
        If RbtnEditeurInterne.Checked Then Aff.Editeur = 1
        ' If none of the three buttons were checked, Aff.Editeur would keep its previous value.
        If RbtnWordPad.Checked Then Aff.Editeur = 2
        If RbtnWord.Checked Then Aff.Editeur = 3

    End Sub
    '=====================================================================================
    Private Sub Affichage()
        '=======================================================================
        'Lecture de la configuration et Affichage
        '=======================================================================

        '---------------Onglet Général-------------------------------
        TxtChantier.Text = Aff.Chantier
        TxtRedacteur.Text = Aff.Redacteur

        If Aff.i_result = 1 Then
            RbtnResultDefaut.Checked = True
        Else
            RbtnResultPerso.Checked = True
        End If

        If Aff.i_data = 1 Then
            RbtnDatadefaut.Checked = True
        Else
            RbtndataPerso.Checked = True
        End If

        ' Checking the radio buttons above raises their CheckedChanged handlers, and the default
        ' handlers overwrite LblData and LblResult with the bare current directory. These two
        ' lines must stay after them so the stored paths are what is finally shown.
        LblData.Text = Aff.msgData
        LblResult.Text = Aff.msgResult

        Dim Rdt As Installation = Reseau

        '---------------Onglet Débits Pression-------------------------------
        'vitesses et pressions EF 
        If Rdt.Pr_ES = 10 Then
            RbtnEFPr10.Checked = True
        ElseIf Rdt.Pr_ES = 3 Then
            RbtnEFPr3.Checked = True
        Else
            RbtnEFPrAutre.Checked = True
            ' Pr_ES is converted back to bar for the text box, so 25 is shown as "2.50". A stored
            ' value of exactly 10 or 3, even one typed as 1 or 0.3 under Autre, comes back with
            ' the matching preset button checked instead.
            TxtPrEFS.Text = (Rdt.Pr_ES / 10).ToString("#0.00")
        End If

        'Vitesse limite pour tronçon individuel
        TxtVlimIndiv.Text = Reseau.VlimIndiv.ToString("#0.00")

        Rdt = Nothing

        ' RowCount is fixed at 6 to match the six appliances filled below, so adding an appliance
        ' means raising it too. Item takes the column index first, then the row.
        With Dgv1
            'Supprimer la colonne des entêtes des lignes: 
            .RowHeadersVisible = False
            'Le nbre de lignes  
            .RowCount = 6
            'Le nbre de colonnes  
            .ColumnCount = 5
            'Largeur des colonnes 
            .Columns(0).Width = 200
            .Columns(1).Width = 50
            .Columns(2).Width = 50
            .Columns(3).Width = 100
            .Columns(4).Width = 100

            'Nom des colonnes de la DgV1 
            .Columns(0).Name = "Appareils"
            .Columns(1).Name = "Débits EF (L/s)"
            .Columns(2).Name = "Débits ECS (L/s)"
            .Columns(3).Name = "Diamètre mini interne alimentation (mm)"
            .Columns(4).Name = "Coefficient simultanéité individuel"

            'Affichage
            'Baignoire
            Dim bgnr As New Baignoire
            .Item(0, 0).Value = "Baignoire"
            .Item(1, 0).Value = bgnr.Q_EF.ToString
            .Item(2, 0).Value = bgnr.Q_EC.ToString
            .Item(3, 0).Value = bgnr.Ø_int.ToString("#0.0")
            .Item(4, 0).Value = bgnr.Y_app.ToString

            'évier
            Dim evr As New Evier
            .Item(0, 1).Value = "Evier - Timbre d'office - Kitchenette"
            .Item(1, 1).Value = evr.Q_EF.ToString
            .Item(2, 1).Value = evr.Q_EC.ToString
            .Item(3, 1).Value = evr.Ø_int.ToString("#0.0")
            .Item(4, 1).Value = evr.Y_app.ToString

            'Lavabo
            Dim lvb As New Lavabo
            .Item(0, 2).Value = "Lavabo ou vasque"
            .Item(1, 2).Value = lvb.Q_EF.ToString
            .Item(2, 2).Value = lvb.Q_EC.ToString
            .Item(3, 2).Value = lvb.Ø_int.ToString("#0.0")
            .Item(4, 2).Value = lvb.Y_app.ToString

            'Douche
            Dim dch As New Douche
            .Item(0, 3).Value = "Douche"
            .Item(1, 3).Value = dch.Q_EF.ToString
            .Item(2, 3).Value = dch.Q_EC.ToString
            .Item(3, 3).Value = dch.Ø_int.ToString("#0.0")
            .Item(4, 3).Value = dch.Y_app.ToString

            'WC individuel avec réservoir de chasse
            Dim res As New WC_Reservoir
            .Item(0, 4).Value = "WC individuel avec réservoir de chasse"
            .Item(1, 4).Value = res.Q_EF.ToString
            ' This appliance has no hot water supply, so its ECS cell holds a dash instead of a
            ' flow.
            .Item(2, 4).Value = " - "
            .Item(3, 4).Value = res.Ø_int.ToString("#0.0")
            .Item(4, 4).Value = res.Y_app.ToString

            'Lavabo collectif
            Dim lvb_coll As New Lavabo_Collectif
            .Item(0, 5).Value = "Lavabo collectif"
            .Item(1, 5).Value = lvb_coll.Q_EF.ToString
            .Item(2, 5).Value = lvb_coll.Q_EC.ToString
            .Item(3, 5).Value = lvb_coll.Ø_int.ToString("#0.0")
            .Item(4, 5).Value = lvb_coll.Y_app.ToString

        End With

        '----------------------------Onglet Editeur-----------------------------------------
        Select Case Aff.Editeur
            ' A value outside 1 to 3 leaves the buttons as they are, which on a fresh form means
            ' the internal editor checked in the designer.
            Case 1
                RbtnEditeurInterne.Checked = True
            Case 2
                RbtnWordPad.Checked = True
            Case 3
                RbtnWord.Checked = True
        End Select

    End Sub
    '=====================================================================================
#End Region

#Region "Gestion Erreur saisie"
    '=====================================================================================
    Private Function gestionderreur(ByVal Zone As TextBox) As Boolean
        '===========================================================================================
        ' Fonction de gestion des erreurs de saisie des zones de texte
        'on passe la zone de saisie en revue. Si il y a un problème on affiche une bulle rouge.
        '===========================================================================================
        If Zone.Text = "" Then
            ' An empty field and a non-numeric one get different messages. A field holding only
            ' spaces is not empty, so it fails as non-numeric.
            EP1.SetError(Zone, "le champ n'a pas été renseigné!!")
            Return False
        Else
            If Not IsNumeric(Zone.Text) Then
                EP1.SetError(Zone, "le champ n'est pas une valeur numérique !!")
                Return False
            End If
            ' An empty message removes the error bubble left by an earlier failed check.
            EP1.SetError(Zone, "")
            Return True
        End If

    End Function
#End Region

#Region "Pour lire ou écrire le fichier de données et le fichier de configuration .ini"
    '========================================================
    ' Sauvegarde du fichier de configuration
    '========================================================
    Public Sub Ecriture_fichier_Cfg_Ini(ByVal filename As String)
        Dim Fichier As StreamWriter = Nothing

        Try
            ' File.CreateText replaces any existing file, so every line of the layout has to be
            ' written again each time.
            Fichier = File.CreateText(filename)
            Fichier.WriteLine("Fichier des valeurs par défauts EF_ECS")
            Fichier.WriteLine("formulaire configuration Onglet Général")

            ' From here on, the line order is the file layout: author, site, result folder, data
            ' folder, folder modes, editor.
            Fichier.WriteLine(Aff.Redacteur)
            Fichier.WriteLine(Aff.Chantier)
            Fichier.WriteLine(Aff.msgResult)
            Fichier.WriteLine(Aff.msgData)
            ' Both folder modes share one line, separated by a space, result first and then data.
            Fichier.WriteLine(CStr(Aff.i_result) & " " & CStr(Aff.i_data))
            Fichier.WriteLine(Aff.Editeur)

            Fichier.WriteLine("formulaire configuration Onglets débits-Pression et boucle ECS")
            ' All six network values go on one line separated by spaces, with Pr_ES in metres of
            ' water column. CStr follows the current culture, so decimals may be written with a
            ' comma.
            Fichier.WriteLine(CStr(Reseau.Pr_ES) & " " & CStr(Reseau.Ycoef) & " " & CStr(Reseau.ΔT_ECS) & " " & CStr(Reseau.HMVC) & " " & CStr(Reseau.HMVrd) & " " & CStr(Reseau.VlimIndiv))
            Fichier.Flush()
        Catch ex As Exception
            MsgBox("Le fichier n'a pas pu être ouvert ou écrit" & Environment.NewLine & "Vérifiez que le nom du fichier et son chemin d'accès soient exact" & Environment.NewLine & Environment.NewLine & "Exception: " & ex.Message, MsgBoxStyle.Exclamation, "Module écriture fichier génération poteau")
            Throw
        Finally
            ' Fichier stays Nothing if CreateText throws, hence the test before closing.
            If Not Fichier Is Nothing Then
                Fichier.Close()
            End If
        End Try
    End Sub
#End Region

#Region "Evènements Onglet CFG Général"
    '=====================================================================================
    Private Sub BtnResultModif_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnResultModif.Click
        '=====================================================================================
        'Permet de trouver le répertoire dans le quel on met les fichiers textes contenant
        'les résultats des calculs.
        '=====================================================================================

        Try
            With FolderBrowserDialog1
                ' With Personal as the root, the dialog only shows folders under the user's
                ' Documents tree.
                .RootFolder = Environment.SpecialFolder.Personal
                .Description = "Selectionnez le répertoire ..."
                .ShowNewFolderButton = True          'Permet de créer un nouveau répertoire

                'ShowDialog() ouvre le navigateur de fichiers et permet de choisir un nouveau répertoire. 
                'La valeur renvoyée est "OK" ou "Cancel". 
                'Si on sélectionne OK, alors le répertoire sélectionné est retourné par la commande "SelectedPath"
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' Cancelling leaves the label, and so the folder saved by Lecture, unchanged.
                    LblResult.Text = .SelectedPath
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try

    End Sub
    '=====================================================================================
    Private Sub RbtnResultDefaut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnResultDefaut.CheckedChanged
        '=====================================================================================
        'Gestion du choix du répertoire des fichiers résultats 
        '=====================================================================================
        If RbtnResultDefaut.Checked Then
            BtnResultModif.Enabled = False
            ' Only the working directory is shown here; Lecture adds "\Note_de_calcul" itself when
            ' this option is read.
            LblResult.Text = Directory.GetCurrentDirectory()
        End If

    End Sub
    '=====================================================================================
    Private Sub RbtnResultPerso_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnResultPerso.CheckedChanged
        '=====================================================================================
        'Gestion du choix du répertoire des fichiers résultats 
        '=====================================================================================
        If RbtnResultPerso.Checked Then
            BtnResultModif.Enabled = True
            ' Focus moves to the Modifier button so the folder can be picked straight away.
            BtnResultModif.Focus()
        End If

    End Sub
    '=====================================================================================
    Private Sub RbtnDatadefaut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnDatadefaut.CheckedChanged
        '=====================================================================================
        'Gestion du choix du répertoire des fichiers de données 
        '=====================================================================================
        If RbtnDatadefaut.Checked Then
            BtnDataModif.Enabled = False
            ' Only the working directory is shown here; Lecture adds "\data" itself when this
            ' option is read.
            LblData.Text = Directory.GetCurrentDirectory()
        End If

    End Sub
    '=====================================================================================
    Private Sub RbtndataPerso_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtndataPerso.CheckedChanged
        '=====================================================================================
        'Gestion du choix du répertoire des fichiers de données 
        '=====================================================================================
        If RbtndataPerso.Checked Then
            BtnDataModif.Enabled = True
            BtnDataModif.Focus()
        End If

    End Sub
    '=====================================================================================
    Private Sub BtnDataModif_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDataModif.Click
        '==============================================================================
        'Permet de trouver le répertoire dans le quel on met les fichiers textes
        'contenant les donnees 
        '==============================================================================

        Try
            With FolderBrowserDialog1
                .RootFolder = Environment.SpecialFolder.Personal
                .Description = "Selectionnez le répertoire ..."
                .ShowNewFolderButton = True          'Permet de créer un nouveau répertoire

                'ShowDialog() ouvre le navigateur de fichiers et permet de choisir un nouveau répertoire. 
                'La valeur renvoyée est "OK" ou "Cancel".
                'Si on sélectionne OK, alors le répertoire sélectionné est retourné par la commande "SelectedPath"
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    LblData.Text = .SelectedPath
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try

    End Sub

#End Region

#Region "Evènements Onglet tuyauteries"
    '=====================================================================================
    Private Sub RbtnCuivre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnCuivre.CheckedChanged
        '=====================================================================================
        'Evènement sur changement Radio bounton Cuivre.
        '=====================================================================================
        Dim i As Integer

        ' CheckedChanged fires both for the button being cleared and for the one being checked.
        ' This test makes only the newly selected material refill the grid.
        If RbtnCuivre.Checked Then
            With Dgv2
                'Supprimer la colonne des entêtes des lignes: 
                .RowHeadersVisible = False
                'Le nbre de lignes  
                .RowCount = Nom_Cu.Length
                'Le nbre de colonnes  
                .ColumnCount = 2
                'autofit des colonnes 
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                'Nom des colonnes
                .Columns(0).Name = "Dénomination"
                .Columns(1).Name = "Diamètre intérieur (mm)"

                ' Nom_Cu and Di_Cu are read with the same index, so Di_Cu needs at least as many
                ' entries as Nom_Cu.
                For i = 0 To Nom_Cu.Length - 1
                    .Item(0, i).Value = Nom_Cu(i)
                    ' Diameters are held in metres and shown in millimetres, so 0.016 becomes 16.
                    ' The product is not rounded before display.
                    .Item(1, i).Value = (Di_Cu(i) * 1000).ToString
                Next
            End With
        End If

    End Sub
    '=====================================================================================
    Private Sub RbtnAcierGalva_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnAcierGalva.CheckedChanged
        '=====================================================================================
        'Evènement sur changement Radio bounton Acier galva.
        '=====================================================================================
        Dim i As Integer

        If RbtnAcierGalva.Checked Then
            With Dgv2
                'Supprimer la colonne des entêtes des lignes: 
                .RowHeadersVisible = False
                'Le nbre de lignes  
                .RowCount = Nom_Ag.Length
                'Le nbre de colonnes  
                .ColumnCount = 2
                'autofit des colonnes 
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                'Nom des colonnes
                .Columns(0).Name = "Dénomination"
                .Columns(1).Name = "Diamètre intérieur (mm)"

                For i = 0 To Nom_Ag.Length - 1
                    .Item(0, i).Value = Nom_Ag(i)
                    .Item(1, i).Value = (Di_Ag(i) * 1000).ToString
                Next
            End With
        End If

    End Sub
    '=====================================================================================
    Private Sub RbtnPER_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnPER.CheckedChanged
        '=====================================================================================
        'Evènement sur changement Radio bounton PER.
        '=====================================================================================
        Dim i As Integer

        If RbtnPER.Checked Then
            With Dgv2
                'Supprimer la colonne des entêtes des lignes: 
                .RowHeadersVisible = False
                'Le nbre de lignes  
                .RowCount = Nom_PER.Length
                'Le nbre de colonnes  
                .ColumnCount = 2
                'autofit des colonnes 
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                'Nom des colonnes
                .Columns(0).Name = "Dénomination"
                .Columns(1).Name = "Diamètre intérieur (mm)"

                For i = 0 To Nom_PER.Length - 1
                    .Item(0, i).Value = Nom_PER(i)
                    .Item(1, i).Value = (Di_PER(i) * 1000).ToString
                Next
            End With
        End If

    End Sub
    '=====================================================================================
    Private Sub RbtnMulticouche_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnMulticouche.CheckedChanged
        '=====================================================================================
        'Evènement sur changement Radio bounton Multicouche.
        '=====================================================================================
        Dim i As Integer

        If RbtnMulticouche.Checked Then
            With Dgv2
                'Supprimer la colonne des entêtes des lignes: 
                .RowHeadersVisible = False
                'Le nbre de lignes  
                .RowCount = Nom_MultiC.Length
                'Le nbre de colonnes  
                .ColumnCount = 2
                'autofit des colonnes 
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                'Nom des colonnes
                .Columns(0).Name = "Dénomination"
                .Columns(1).Name = "Diamètre intérieur (mm)"

                For i = 0 To Nom_MultiC.Length - 1
                    .Item(0, i).Value = Nom_MultiC(i)
                    .Item(1, i).Value = (Di_MultiC(i) * 1000).ToString
                Next
            End With
        End If

    End Sub
    '=====================================================================================
    Private Sub RbtnPVC_C_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnPVC_C.CheckedChanged
        '=====================================================================================
        'Evènement sur changement Radio bounton PVC-C.
        '=====================================================================================
        Dim i As Integer

        If RbtnPVC_C.Checked Then
            With Dgv2
                'Supprimer la colonne des entêtes des lignes: 
                .RowHeadersVisible = False
                'Le nbre de lignes  
                .RowCount = Nom_PVC_C.Length
                'Le nbre de colonnes  
                .ColumnCount = 2
                'autofit des colonnes 
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                'Nom des colonnes
                .Columns(0).Name = "Dénomination"
                .Columns(1).Name = "Diamètre intérieur (mm)"

                For i = 0 To Nom_PVC_C.Length - 1
                    .Item(0, i).Value = Nom_PVC_C(i)
                    .Item(1, i).Value = (Di_PVC_C(i) * 1000).ToString
                Next
            End With
        End If

    End Sub
    '=====================================================================================
    Private Sub RbtnPVC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnPVC.CheckedChanged
        '=====================================================================================
        'Evènement sur changement Radio bounton  PVC
        '=====================================================================================
        Dim i As Integer

        If RbtnPVC.Checked Then
            ' Unlike the other materials, PVC sizes come from an instance rather than module
            ' arrays. Nom and Øint are read with the same index.
            Dim TubePvc As New PVC
            With Dgv2
                'Supprimer la colonne des entêtes des lignes: 
                .RowHeadersVisible = False
                'Le nbre de lignes  
                .RowCount = TubePvc.Nom.Count
                'Le nbre de colonnes  
                .ColumnCount = 2
                'autofit des colonnes 
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

                'Nom des colonnes
                .Columns(0).Name = "Dénomination"
                .Columns(1).Name = "Diamètre intérieur (mm)"

                For i = 0 To TubePvc.Nom.Count - 1
                    .Item(0, i).Value = TubePvc.Nom(i)
                    .Item(1, i).Value = (TubePvc.Øint(i) * 1000).ToString
                Next
            End With
        End If

    End Sub
#End Region

#Region "Evènement sur les boutons d'aide"
    '=====================================================================================
    Private Sub BtnHlpVlimTronçonInviduel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHlpVlimTronçonInviduel.Click
        Dim Formulaire As New frmAide

        ' The global is assigned before Show, so the help form finds it already set.
        FichierAide = 11 'ouverture du fichier d'info sur la vitesse limite dans l'éditeur de texte
        Formulaire.Show()

    End Sub
#End Region

End Class
