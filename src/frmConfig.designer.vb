<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.BtnReinit = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnSauvegarde = New System.Windows.Forms.Button()
        Me.BtnQuit = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TbEdit = New System.Windows.Forms.TabPage()
        Me.RbtnWordPad = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.RbtnWord = New System.Windows.Forms.RadioButton()
        Me.RbtnEditeurInterne = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.RbtnPVC_C = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RbtnMulticouche = New System.Windows.Forms.RadioButton()
        Me.RbtnPER = New System.Windows.Forms.RadioButton()
        Me.RbtnAcierGalva = New System.Windows.Forms.RadioButton()
        Me.RbtnCuivre = New System.Windows.Forms.RadioButton()
        Me.Dgv2 = New System.Windows.Forms.DataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnHlpVlimTronçonInviduel = New System.Windows.Forms.Button()
        Me.TxtVlimIndiv = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtPrEFS = New System.Windows.Forms.TextBox()
        Me.RbtnEFPrAutre = New System.Windows.Forms.RadioButton()
        Me.RbtnEFPr3 = New System.Windows.Forms.RadioButton()
        Me.RbtnEFPr10 = New System.Windows.Forms.RadioButton()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TxtChantier = New System.Windows.Forms.TextBox()
        Me.TxtRedacteur = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblRedacteur = New System.Windows.Forms.Label()
        Me.GbDonnees = New System.Windows.Forms.GroupBox()
        Me.BtnDataModif = New System.Windows.Forms.Button()
        Me.LblData = New System.Windows.Forms.Label()
        Me.RbtndataPerso = New System.Windows.Forms.RadioButton()
        Me.RbtnDatadefaut = New System.Windows.Forms.RadioButton()
        Me.GbResult = New System.Windows.Forms.GroupBox()
        Me.BtnResultModif = New System.Windows.Forms.Button()
        Me.LblResult = New System.Windows.Forms.Label()
        Me.RbtnResultPerso = New System.Windows.Forms.RadioButton()
        Me.RbtnResultDefaut = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RbtnPVC = New System.Windows.Forms.RadioButton()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbEdit.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.Dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GbDonnees.SuspendLayout()
        Me.GbResult.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnReinit
        '
        Me.BtnReinit.Location = New System.Drawing.Point(195, 441)
        Me.BtnReinit.Name = "BtnReinit"
        Me.BtnReinit.Size = New System.Drawing.Size(183, 23)
        Me.BtnReinit.TabIndex = 1
        Me.BtnReinit.Text = "Configuration par défaut"
        Me.ToolTip1.SetToolTip(Me.BtnReinit, "Attention !!!!  En cliquant sur ce bouton vous rétablissez les valeurs par défaut" & _
        ".")
        Me.BtnReinit.UseVisualStyleBackColor = True
        '
        'BtnSauvegarde
        '
        Me.BtnSauvegarde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSauvegarde.Location = New System.Drawing.Point(12, 439)
        Me.BtnSauvegarde.Name = "BtnSauvegarde"
        Me.BtnSauvegarde.Size = New System.Drawing.Size(110, 25)
        Me.BtnSauvegarde.TabIndex = 216
        Me.BtnSauvegarde.Text = "Sauvegarder"
        Me.ToolTip1.SetToolTip(Me.BtnSauvegarde, "Sauvegarder les données et quitter le module")
        Me.BtnSauvegarde.UseVisualStyleBackColor = True
        '
        'BtnQuit
        '
        Me.BtnQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnQuit.Location = New System.Drawing.Point(815, 439)
        Me.BtnQuit.Name = "BtnQuit"
        Me.BtnQuit.Size = New System.Drawing.Size(75, 25)
        Me.BtnQuit.TabIndex = 218
        Me.BtnQuit.Text = "Quitter"
        Me.ToolTip1.SetToolTip(Me.BtnQuit, "Quitter le formulaire")
        Me.BtnQuit.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Image = My.Resources.Resources.valider
        Me.BtnOK.Location = New System.Drawing.Point(717, 439)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(85, 24)
        Me.BtnOK.TabIndex = 219
        Me.BtnOK.Text = "   OK"
        Me.BtnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnOK, "Pour quitter le formulaire en conservant les valeurs renseignées")
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'TbEdit
        '
        Me.TbEdit.Controls.Add(Me.RbtnWordPad)
        Me.TbEdit.Controls.Add(Me.Label13)
        Me.TbEdit.Controls.Add(Me.RbtnWord)
        Me.TbEdit.Controls.Add(Me.RbtnEditeurInterne)
        Me.TbEdit.Location = New System.Drawing.Point(4, 22)
        Me.TbEdit.Name = "TbEdit"
        Me.TbEdit.Size = New System.Drawing.Size(870, 386)
        Me.TbEdit.TabIndex = 4
        Me.TbEdit.Text = "Editeur"
        Me.TbEdit.UseVisualStyleBackColor = True
        '
        'RbtnWordPad
        '
        Me.RbtnWordPad.AutoSize = True
        Me.RbtnWordPad.Location = New System.Drawing.Point(22, 126)
        Me.RbtnWordPad.Name = "RbtnWordPad"
        Me.RbtnWordPad.Size = New System.Drawing.Size(233, 17)
        Me.RbtnWordPad.TabIndex = 37
        Me.RbtnWordPad.Text = "WordPad - implanté de base avec Windows"
        Me.RbtnWordPad.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(362, 15)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Choix de l'éditeur pour l'affichage de la note de calcul :"
        '
        'RbtnWord
        '
        Me.RbtnWord.AutoSize = True
        Me.RbtnWord.Location = New System.Drawing.Point(22, 173)
        Me.RbtnWord.Name = "RbtnWord"
        Me.RbtnWord.Size = New System.Drawing.Size(215, 17)
        Me.RbtnWord.TabIndex = 35
        Me.RbtnWord.Text = "Word de Microsoft - Version quelconque"
        Me.RbtnWord.UseVisualStyleBackColor = True
        '
        'RbtnEditeurInterne
        '
        Me.RbtnEditeurInterne.AutoSize = True
        Me.RbtnEditeurInterne.Checked = True
        Me.RbtnEditeurInterne.Location = New System.Drawing.Point(22, 84)
        Me.RbtnEditeurInterne.Name = "RbtnEditeurInterne"
        Me.RbtnEditeurInterne.Size = New System.Drawing.Size(143, 17)
        Me.RbtnEditeurInterne.TabIndex = 34
        Me.RbtnEditeurInterne.TabStop = True
        Me.RbtnEditeurInterne.Text = "Editeur interne au logiciel"
        Me.RbtnEditeurInterne.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.RbtnPVC)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.RbtnPVC_C)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.RbtnMulticouche)
        Me.TabPage3.Controls.Add(Me.RbtnPER)
        Me.TabPage3.Controls.Add(Me.RbtnAcierGalva)
        Me.TabPage3.Controls.Add(Me.RbtnCuivre)
        Me.TabPage3.Controls.Add(Me.Dgv2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(870, 386)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tuyauteries"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'RbtnPVC_C
        '
        Me.RbtnPVC_C.AutoSize = True
        Me.RbtnPVC_C.Location = New System.Drawing.Point(399, 188)
        Me.RbtnPVC_C.Name = "RbtnPVC_C"
        Me.RbtnPVC_C.Size = New System.Drawing.Size(84, 17)
        Me.RbtnPVC_C.TabIndex = 202
        Me.RbtnPVC_C.Text = "Tube PVC-C"
        Me.RbtnPVC_C.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(396, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(421, 13)
        Me.Label2.TabIndex = 201
        Me.Label2.Text = "Affichage des caractéristiques des tuyauteries d'alimentation EF et ECS :"
        '
        'RbtnMulticouche
        '
        Me.RbtnMulticouche.AutoSize = True
        Me.RbtnMulticouche.Location = New System.Drawing.Point(399, 154)
        Me.RbtnMulticouche.Name = "RbtnMulticouche"
        Me.RbtnMulticouche.Size = New System.Drawing.Size(110, 17)
        Me.RbtnMulticouche.TabIndex = 200
        Me.RbtnMulticouche.Text = "Tube multicouche"
        Me.RbtnMulticouche.UseVisualStyleBackColor = True
        '
        'RbtnPER
        '
        Me.RbtnPER.AutoSize = True
        Me.RbtnPER.Location = New System.Drawing.Point(399, 122)
        Me.RbtnPER.Name = "RbtnPER"
        Me.RbtnPER.Size = New System.Drawing.Size(75, 17)
        Me.RbtnPER.TabIndex = 199
        Me.RbtnPER.Text = "Tube PER"
        Me.RbtnPER.UseVisualStyleBackColor = True
        '
        'RbtnAcierGalva
        '
        Me.RbtnAcierGalva.AutoSize = True
        Me.RbtnAcierGalva.Location = New System.Drawing.Point(399, 90)
        Me.RbtnAcierGalva.Name = "RbtnAcierGalva"
        Me.RbtnAcierGalva.Size = New System.Drawing.Size(124, 17)
        Me.RbtnAcierGalva.TabIndex = 198
        Me.RbtnAcierGalva.Text = "Tube acier galvanisé"
        Me.RbtnAcierGalva.UseVisualStyleBackColor = True
        '
        'RbtnCuivre
        '
        Me.RbtnCuivre.AutoSize = True
        Me.RbtnCuivre.Location = New System.Drawing.Point(399, 58)
        Me.RbtnCuivre.Name = "RbtnCuivre"
        Me.RbtnCuivre.Size = New System.Drawing.Size(82, 17)
        Me.RbtnCuivre.TabIndex = 197
        Me.RbtnCuivre.Text = "Tube cuivre"
        Me.RbtnCuivre.UseVisualStyleBackColor = True
        '
        'Dgv2
        '
        Me.Dgv2.AllowUserToAddRows = False
        Me.Dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv2.Location = New System.Drawing.Point(13, 17)
        Me.Dgv2.Name = "Dgv2"
        Me.Dgv2.Size = New System.Drawing.Size(337, 349)
        Me.Dgv2.TabIndex = 196
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnHlpVlimTronçonInviduel)
        Me.TabPage1.Controls.Add(Me.TxtVlimIndiv)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Dgv1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(870, 386)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Débits Pression"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnHlpVlimTronçonInviduel
        '
        Me.BtnHlpVlimTronçonInviduel.AutoSize = True
        Me.BtnHlpVlimTronçonInviduel.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpVlimTronçonInviduel.FlatAppearance.BorderSize = 0
        Me.BtnHlpVlimTronçonInviduel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpVlimTronçonInviduel.Image = CType(resources.GetObject("BtnHlpVlimTronçonInviduel.Image"), System.Drawing.Image)
        Me.BtnHlpVlimTronçonInviduel.Location = New System.Drawing.Point(763, 303)
        Me.BtnHlpVlimTronçonInviduel.Name = "BtnHlpVlimTronçonInviduel"
        Me.BtnHlpVlimTronçonInviduel.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpVlimTronçonInviduel.TabIndex = 304
        Me.BtnHlpVlimTronçonInviduel.UseVisualStyleBackColor = True
        '
        'TxtVlimIndiv
        '
        Me.TxtVlimIndiv.Location = New System.Drawing.Point(651, 305)
        Me.TxtVlimIndiv.Name = "TxtVlimIndiv"
        Me.TxtVlimIndiv.Size = New System.Drawing.Size(55, 20)
        Me.TxtVlimIndiv.TabIndex = 200
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(712, 308)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 199
        Me.Label4.Text = "(m/s)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(577, 281)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(247, 13)
        Me.Label3.TabIndex = 198
        Me.Label3.Text = "Vitesse limite pour tronçon individuel de tuyauterie: "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtPrEFS)
        Me.GroupBox1.Controls.Add(Me.RbtnEFPrAutre)
        Me.GroupBox1.Controls.Add(Me.RbtnEFPr3)
        Me.GroupBox1.Controls.Add(Me.RbtnEFPr10)
        Me.GroupBox1.Location = New System.Drawing.Point(580, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(262, 116)
        Me.GroupBox1.TabIndex = 196
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pression résiduelle eau froide sanitaire :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(132, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "(Bar)"
        '
        'TxtPrEFS
        '
        Me.TxtPrEFS.Location = New System.Drawing.Point(71, 89)
        Me.TxtPrEFS.Name = "TxtPrEFS"
        Me.TxtPrEFS.Size = New System.Drawing.Size(55, 20)
        Me.TxtPrEFS.TabIndex = 9
        '
        'RbtnEFPrAutre
        '
        Me.RbtnEFPrAutre.AutoSize = True
        Me.RbtnEFPrAutre.Location = New System.Drawing.Point(6, 89)
        Me.RbtnEFPrAutre.Name = "RbtnEFPrAutre"
        Me.RbtnEFPrAutre.Size = New System.Drawing.Size(59, 17)
        Me.RbtnEFPrAutre.TabIndex = 2
        Me.RbtnEFPrAutre.TabStop = True
        Me.RbtnEFPrAutre.Text = "Autre : "
        Me.RbtnEFPrAutre.UseVisualStyleBackColor = True
        '
        'RbtnEFPr3
        '
        Me.RbtnEFPr3.Location = New System.Drawing.Point(6, 52)
        Me.RbtnEFPr3.Name = "RbtnEFPr3"
        Me.RbtnEFPr3.Size = New System.Drawing.Size(237, 31)
        Me.RbtnEFPr3.TabIndex = 1
        Me.RbtnEFPr3.TabStop = True
        Me.RbtnEFPr3.Text = "Suivant Règlement Sanitaire Départemental type soit 0,3 bar  (3 mCE)"
        Me.RbtnEFPr3.UseVisualStyleBackColor = True
        '
        'RbtnEFPr10
        '
        Me.RbtnEFPr10.AutoSize = True
        Me.RbtnEFPr10.Location = New System.Drawing.Point(6, 29)
        Me.RbtnEFPr10.Name = "RbtnEFPr10"
        Me.RbtnEFPr10.Size = New System.Drawing.Size(243, 17)
        Me.RbtnEFPr10.TabIndex = 0
        Me.RbtnEFPr10.TabStop = True
        Me.RbtnEFPr10.Text = "Suivant DTU 60.11 S2.1.1 soit 1 bar (10 mCE)"
        Me.RbtnEFPr10.UseVisualStyleBackColor = True
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv1.Location = New System.Drawing.Point(6, 6)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.Size = New System.Drawing.Size(536, 363)
        Me.Dgv1.TabIndex = 195
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TxtChantier)
        Me.TabPage2.Controls.Add(Me.TxtRedacteur)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.LblRedacteur)
        Me.TabPage2.Controls.Add(Me.GbDonnees)
        Me.TabPage2.Controls.Add(Me.GbResult)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(870, 386)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Général"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TxtChantier
        '
        Me.TxtChantier.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtChantier.Location = New System.Drawing.Point(26, 340)
        Me.TxtChantier.Name = "TxtChantier"
        Me.TxtChantier.Size = New System.Drawing.Size(510, 20)
        Me.TxtChantier.TabIndex = 33
        '
        'TxtRedacteur
        '
        Me.TxtRedacteur.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtRedacteur.Location = New System.Drawing.Point(26, 281)
        Me.TxtRedacteur.Name = "TxtRedacteur"
        Me.TxtRedacteur.Size = New System.Drawing.Size(510, 20)
        Me.TxtRedacteur.TabIndex = 32
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(23, 322)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 13)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Chantier:"
        '
        'LblRedacteur
        '
        Me.LblRedacteur.AutoSize = True
        Me.LblRedacteur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRedacteur.Location = New System.Drawing.Point(23, 265)
        Me.LblRedacteur.Name = "LblRedacteur"
        Me.LblRedacteur.Size = New System.Drawing.Size(70, 13)
        Me.LblRedacteur.TabIndex = 30
        Me.LblRedacteur.Text = "Rédacteur:"
        '
        'GbDonnees
        '
        Me.GbDonnees.Controls.Add(Me.BtnDataModif)
        Me.GbDonnees.Controls.Add(Me.LblData)
        Me.GbDonnees.Controls.Add(Me.RbtndataPerso)
        Me.GbDonnees.Controls.Add(Me.RbtnDatadefaut)
        Me.GbDonnees.Location = New System.Drawing.Point(26, 140)
        Me.GbDonnees.Name = "GbDonnees"
        Me.GbDonnees.Size = New System.Drawing.Size(516, 100)
        Me.GbDonnees.TabIndex = 24
        Me.GbDonnees.TabStop = False
        Me.GbDonnees.Text = "Répertoire de sauvegarde des fichiers de données:"
        '
        'BtnDataModif
        '
        Me.BtnDataModif.Location = New System.Drawing.Point(179, 42)
        Me.BtnDataModif.Name = "BtnDataModif"
        Me.BtnDataModif.Size = New System.Drawing.Size(75, 23)
        Me.BtnDataModif.TabIndex = 12
        Me.BtnDataModif.Text = "Modifier"
        Me.BtnDataModif.UseVisualStyleBackColor = True
        '
        'LblData
        '
        Me.LblData.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblData.Location = New System.Drawing.Point(6, 72)
        Me.LblData.Name = "LblData"
        Me.LblData.Size = New System.Drawing.Size(504, 20)
        Me.LblData.TabIndex = 11
        Me.LblData.Text = "C:\users\documents\"
        '
        'RbtndataPerso
        '
        Me.RbtndataPerso.AutoSize = True
        Me.RbtndataPerso.Location = New System.Drawing.Point(6, 45)
        Me.RbtndataPerso.Name = "RbtndataPerso"
        Me.RbtndataPerso.Size = New System.Drawing.Size(136, 17)
        Me.RbtndataPerso.TabIndex = 1
        Me.RbtndataPerso.TabStop = True
        Me.RbtndataPerso.Text = "Répertoire personnalisé"
        Me.RbtndataPerso.UseVisualStyleBackColor = True
        '
        'RbtnDatadefaut
        '
        Me.RbtnDatadefaut.AutoSize = True
        Me.RbtnDatadefaut.Location = New System.Drawing.Point(6, 19)
        Me.RbtnDatadefaut.Name = "RbtnDatadefaut"
        Me.RbtnDatadefaut.Size = New System.Drawing.Size(233, 17)
        Me.RbtnDatadefaut.TabIndex = 0
        Me.RbtnDatadefaut.TabStop = True
        Me.RbtnDatadefaut.Text = "Répertoire par défaut - Répertoire du logiciel"
        Me.RbtnDatadefaut.UseVisualStyleBackColor = True
        '
        'GbResult
        '
        Me.GbResult.Controls.Add(Me.BtnResultModif)
        Me.GbResult.Controls.Add(Me.LblResult)
        Me.GbResult.Controls.Add(Me.RbtnResultPerso)
        Me.GbResult.Controls.Add(Me.RbtnResultDefaut)
        Me.GbResult.Location = New System.Drawing.Point(26, 20)
        Me.GbResult.Name = "GbResult"
        Me.GbResult.Size = New System.Drawing.Size(516, 100)
        Me.GbResult.TabIndex = 23
        Me.GbResult.TabStop = False
        Me.GbResult.Text = "Répertoire de sauvegarde des notes de calcul:"
        '
        'BtnResultModif
        '
        Me.BtnResultModif.Location = New System.Drawing.Point(179, 42)
        Me.BtnResultModif.Name = "BtnResultModif"
        Me.BtnResultModif.Size = New System.Drawing.Size(75, 23)
        Me.BtnResultModif.TabIndex = 12
        Me.BtnResultModif.Text = "Modifier"
        Me.BtnResultModif.UseVisualStyleBackColor = True
        '
        'LblResult
        '
        Me.LblResult.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblResult.Location = New System.Drawing.Point(6, 72)
        Me.LblResult.Name = "LblResult"
        Me.LblResult.Size = New System.Drawing.Size(504, 20)
        Me.LblResult.TabIndex = 11
        Me.LblResult.Text = "C:\users\documents\"
        '
        'RbtnResultPerso
        '
        Me.RbtnResultPerso.AutoSize = True
        Me.RbtnResultPerso.Location = New System.Drawing.Point(6, 45)
        Me.RbtnResultPerso.Name = "RbtnResultPerso"
        Me.RbtnResultPerso.Size = New System.Drawing.Size(136, 17)
        Me.RbtnResultPerso.TabIndex = 1
        Me.RbtnResultPerso.TabStop = True
        Me.RbtnResultPerso.Text = "Répertoire personnalisé"
        Me.RbtnResultPerso.UseVisualStyleBackColor = True
        '
        'RbtnResultDefaut
        '
        Me.RbtnResultDefaut.AutoSize = True
        Me.RbtnResultDefaut.Location = New System.Drawing.Point(6, 19)
        Me.RbtnResultDefaut.Name = "RbtnResultDefaut"
        Me.RbtnResultDefaut.Size = New System.Drawing.Size(233, 17)
        Me.RbtnResultDefaut.TabIndex = 0
        Me.RbtnResultDefaut.TabStop = True
        Me.RbtnResultDefaut.Text = "Répertoire par défaut - Répertoire du logiciel"
        Me.RbtnResultDefaut.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TbEdit)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(878, 412)
        Me.TabControl1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(396, 241)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(430, 13)
        Me.Label1.TabIndex = 203
        Me.Label1.Text = "Affichage des caractéristiques des tuyauteries d'évacuation EU, EV et EP:"
        '
        'RbtnPVC
        '
        Me.RbtnPVC.AutoSize = True
        Me.RbtnPVC.Location = New System.Drawing.Point(399, 281)
        Me.RbtnPVC.Name = "RbtnPVC"
        Me.RbtnPVC.Size = New System.Drawing.Size(157, 17)
        Me.RbtnPVC.TabIndex = 204
        Me.RbtnPVC.Text = "Tube PVC (NICOLL, etc. ...)"
        Me.RbtnPVC.UseVisualStyleBackColor = True
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 474)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnQuit)
        Me.Controls.Add(Me.BtnSauvegarde)
        Me.Controls.Add(Me.BtnReinit)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuration du logiciel"
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbEdit.ResumeLayout(False)
        Me.TbEdit.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.Dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GbDonnees.ResumeLayout(False)
        Me.GbDonnees.PerformLayout()
        Me.GbResult.ResumeLayout(False)
        Me.GbResult.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnReinit As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents BtnSauvegarde As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BtnQuit As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TxtChantier As System.Windows.Forms.TextBox
    Friend WithEvents TxtRedacteur As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LblRedacteur As System.Windows.Forms.Label
    Friend WithEvents GbDonnees As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDataModif As System.Windows.Forms.Button
    Friend WithEvents LblData As System.Windows.Forms.Label
    Friend WithEvents RbtndataPerso As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDatadefaut As System.Windows.Forms.RadioButton
    Friend WithEvents GbResult As System.Windows.Forms.GroupBox
    Friend WithEvents BtnResultModif As System.Windows.Forms.Button
    Friend WithEvents LblResult As System.Windows.Forms.Label
    Friend WithEvents RbtnResultPerso As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnResultDefaut As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents BtnHlpVlimTronçonInviduel As System.Windows.Forms.Button
    Friend WithEvents TxtVlimIndiv As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPrEFS As System.Windows.Forms.TextBox
    Friend WithEvents RbtnEFPrAutre As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnEFPr3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnEFPr10 As System.Windows.Forms.RadioButton
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents RbtnPVC_C As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RbtnMulticouche As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPER As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnAcierGalva As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnCuivre As System.Windows.Forms.RadioButton
    Friend WithEvents Dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents TbEdit As System.Windows.Forms.TabPage
    Friend WithEvents RbtnWordPad As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RbtnWord As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnEditeurInterne As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPVC As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
