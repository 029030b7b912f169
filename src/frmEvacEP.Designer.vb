Partial Class frmEvacEP
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEvacEP))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LblTb1ValLibre = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnTb1Edit = New System.Windows.Forms.Button()
        Me.LblTb1debit = New System.Windows.Forms.Label()
        Me.LblTb1Triangulaire = New System.Windows.Forms.Label()
        Me.LblTb1Rectangulaire = New System.Windows.Forms.Label()
        Me.LblTb1Circulaire = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnTb1Calcul = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkbTb1Triangulaire = New System.Windows.Forms.CheckBox()
        Me.ChkbTb1Rectangulaire = New System.Windows.Forms.CheckBox()
        Me.ChkbTb1Circulaire = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RbtnTb1ValLibre = New System.Windows.Forms.RadioButton()
        Me.TxtTb1PenteConduit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RbtnTb1PenteImpose = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CbTb1Pente = New System.Windows.Forms.ComboBox()
        Me.TxtTb1PenteToiture = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtTb1SurfPlan = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtTb1SurfBrute = New System.Windows.Forms.TextBox()
        Me.RbtnTb1SurfBrute = New System.Windows.Forms.RadioButton()
        Me.RbtnTb1SurfPlan = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.LblTb21DiamEP = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.BtnTb21Editer = New System.Windows.Forms.Button()
        Me.BtnTb21Calcul = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RbtnTb21Cuvette = New System.Windows.Forms.RadioButton()
        Me.RbtnTb21Moignon = New System.Windows.Forms.RadioButton()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.PanelTb22 = New System.Windows.Forms.Panel()
        Me.LblTb22diam = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.LblTb22h = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LblTb22D = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RbtnTb22Autre = New System.Windows.Forms.RadioButton()
        Me.RbtnTb22Bois = New System.Windows.Forms.RadioButton()
        Me.RbtnTb22Acier = New System.Windows.Forms.RadioButton()
        Me.RbtnTb22Maçonnerie = New System.Windows.Forms.RadioButton()
        Me.LblTb22DiamEP = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.BtnTb22Editer = New System.Windows.Forms.Button()
        Me.BtnTb22Calcul = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RbtnTb22Conique = New System.Windows.Forms.RadioButton()
        Me.RbtnTb22Cylind = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CbTb2Pente = New System.Windows.Forms.ComboBox()
        Me.TxtTb2PenteToiture = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtTb2SurfPlan = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtTb2SurfBrute = New System.Windows.Forms.TextBox()
        Me.RbtnTb2SurfBrute = New System.Windows.Forms.RadioButton()
        Me.RbtnTb2SurfPlan = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RbtnTb3RvtSansEtanch = New System.Windows.Forms.RadioButton()
        Me.RbtnTb3RvtAvecEtanch = New System.Windows.Forms.RadioButton()
        Me.BtnTb3Edit = New System.Windows.Forms.Button()
        Me.LblTb3Debit = New System.Windows.Forms.Label()
        Me.LblTb3EP = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.BtnTb3Calcul = New System.Windows.Forms.Button()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CbTb3Pente = New System.Windows.Forms.ComboBox()
        Me.TxtTb3PenteToiture = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxtTb3SurfPlan = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TxtTb3SurfBrute = New System.Windows.Forms.TextBox()
        Me.RbtnTb3SurfBrute = New System.Windows.Forms.RadioButton()
        Me.RbtnTb3SurfPlan = New System.Windows.Forms.RadioButton()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.PnTb4 = New System.Windows.Forms.Panel()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnTb4Edit = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.BtnTb4Calcul = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GbTb4SurfaceCollecte = New System.Windows.Forms.GroupBox()
        Me.CbTb4Pente = New System.Windows.Forms.ComboBox()
        Me.TxtTb4PenteToiture = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.TxtTb4SurfPlan = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TxtTb4SurfBrute = New System.Windows.Forms.TextBox()
        Me.RbtnTb4SurfBrute = New System.Windows.Forms.RadioButton()
        Me.RbtnTb4SurfPlan = New System.Windows.Forms.RadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtTb4debit = New System.Windows.Forms.TextBox()
        Me.RbtnTb4DebitCalcule = New System.Windows.Forms.RadioButton()
        Me.RbtnTb4DebitConnu = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.RbtnTb4ValLibre = New System.Windows.Forms.RadioButton()
        Me.TxtTb4PenteConduit = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.RbtnTb4PenteImpose = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.CbTb4debit = New System.Windows.Forms.ComboBox()
        Me.RbtnTB4Separatif = New System.Windows.Forms.RadioButton()
        Me.TxtTb4DebEP = New System.Windows.Forms.TextBox()
        Me.RbtnTB4Unitaire = New System.Windows.Forms.RadioButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.PanelTb22.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.PnTb4.SuspendLayout()
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GbTb4SurfaceCollecte.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        Me.SuspendLayout()
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(645, 598)
        Me.TabControl1.TabIndex = 0
        'TabPage1
        Me.TabPage1.Controls.Add(Me.LblTb1ValLibre)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.BtnTb1Edit)
        Me.TabPage1.Controls.Add(Me.LblTb1debit)
        Me.TabPage1.Controls.Add(Me.LblTb1Triangulaire)
        Me.TabPage1.Controls.Add(Me.LblTb1Rectangulaire)
        Me.TabPage1.Controls.Add(Me.LblTb1Circulaire)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.BtnTb1Calcul)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(637, 572)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Gouttières - Cheneaux"
        Me.TabPage1.UseVisualStyleBackColor = True
        'LblTb1ValLibre
        Me.LblTb1ValLibre.AutoSize = True
        Me.LblTb1ValLibre.Location = New System.Drawing.Point(111, 231)
        Me.LblTb1ValLibre.Name = "LblTb1ValLibre"
        Me.LblTb1ValLibre.Size = New System.Drawing.Size(514, 13)
        Me.LblTb1ValLibre.TabIndex = 249
        Me.LblTb1ValLibre.Text = "(calcul réalisé pour une valeur de pente de conduit de 10mm/m - Voir note de calcu" & _
            "l pour les autres valeurs)"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 20)
        Me.Label8.TabIndex = 248
        Me.Label8.Text = "Résultats :"
        'BtnTb1Edit
        Me.BtnTb1Edit.Image = CType(resources.GetObject("BtnTb1Edit.Image"), System.Drawing.Image)
        Me.BtnTb1Edit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb1Edit.Location = New System.Drawing.Point(145, 197)
        Me.BtnTb1Edit.Name = "BtnTb1Edit"
        Me.BtnTb1Edit.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb1Edit.TabIndex = 14
        Me.BtnTb1Edit.Text = "Editer"
        Me.BtnTb1Edit.UseVisualStyleBackColor = True
        'LblTb1debit
        Me.LblTb1debit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb1debit.Location = New System.Drawing.Point(447, 331)
        Me.LblTb1debit.Name = "LblTb1debit"
        Me.LblTb1debit.Size = New System.Drawing.Size(60, 20)
        Me.LblTb1debit.TabIndex = 239
        Me.LblTb1debit.Text = "36,59"
        Me.LblTb1debit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LblTb1Triangulaire
        Me.LblTb1Triangulaire.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb1Triangulaire.Location = New System.Drawing.Point(197, 369)
        Me.LblTb1Triangulaire.Name = "LblTb1Triangulaire"
        Me.LblTb1Triangulaire.Size = New System.Drawing.Size(60, 20)
        Me.LblTb1Triangulaire.TabIndex = 238
        Me.LblTb1Triangulaire.Text = "36,59"
        Me.LblTb1Triangulaire.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LblTb1Rectangulaire
        Me.LblTb1Rectangulaire.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb1Rectangulaire.Location = New System.Drawing.Point(197, 334)
        Me.LblTb1Rectangulaire.Name = "LblTb1Rectangulaire"
        Me.LblTb1Rectangulaire.Size = New System.Drawing.Size(60, 20)
        Me.LblTb1Rectangulaire.TabIndex = 237
        Me.LblTb1Rectangulaire.Text = "36,59"
        Me.LblTb1Rectangulaire.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LblTb1Circulaire
        Me.LblTb1Circulaire.BackColor = System.Drawing.Color.Transparent
        Me.LblTb1Circulaire.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb1Circulaire.Location = New System.Drawing.Point(197, 301)
        Me.LblTb1Circulaire.Name = "LblTb1Circulaire"
        Me.LblTb1Circulaire.Size = New System.Drawing.Size(60, 20)
        Me.LblTb1Circulaire.TabIndex = 236
        Me.LblTb1Circulaire.Text = "36,59"
        Me.LblTb1Circulaire.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(513, 335)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 234
        Me.Label14.Text = "(l/mn)"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(263, 338)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "(cm²)"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(263, 305)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 13)
        Me.Label12.TabIndex = 232
        Me.Label12.Text = "(cm²)"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(263, 373)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 231
        Me.Label11.Text = "(cm²)"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(406, 335)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 230
        Me.Label9.Text = "Débit:"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(127, 373)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 229
        Me.Label10.Text = "triangulaire :"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(111, 305)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 228
        Me.Label7.Text = "demi-circulaire :"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(55, 338)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 13)
        Me.Label6.TabIndex = 226
        Me.Label6.Text = "rectangulaire/trapézoidale :"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 274)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(247, 13)
        Me.Label5.TabIndex = 225
        Me.Label5.Text = "Section minimale de la gouttière/cheneau de type :"
        'BtnTb1Calcul
        Me.BtnTb1Calcul.Image = CType(resources.GetObject("BtnTb1Calcul.Image"), System.Drawing.Image)
        Me.BtnTb1Calcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb1Calcul.Location = New System.Drawing.Point(21, 197)
        Me.BtnTb1Calcul.Name = "BtnTb1Calcul"
        Me.BtnTb1Calcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb1Calcul.TabIndex = 13
        Me.BtnTb1Calcul.Text = "Calcul"
        Me.BtnTb1Calcul.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.ChkbTb1Triangulaire)
        Me.GroupBox3.Controls.Add(Me.ChkbTb1Rectangulaire)
        Me.GroupBox3.Controls.Add(Me.ChkbTb1Circulaire)
        Me.GroupBox3.Location = New System.Drawing.Point(408, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 111)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Type de gouttière :"
        'ChkbTb1Triangulaire
        Me.ChkbTb1Triangulaire.AutoSize = True
        Me.ChkbTb1Triangulaire.Location = New System.Drawing.Point(6, 77)
        Me.ChkbTb1Triangulaire.Name = "ChkbTb1Triangulaire"
        Me.ChkbTb1Triangulaire.Size = New System.Drawing.Size(77, 17)
        Me.ChkbTb1Triangulaire.TabIndex = 9
        Me.ChkbTb1Triangulaire.Text = "triangulaire"
        Me.ChkbTb1Triangulaire.UseVisualStyleBackColor = True
        'ChkbTb1Rectangulaire
        Me.ChkbTb1Rectangulaire.AutoSize = True
        Me.ChkbTb1Rectangulaire.Location = New System.Drawing.Point(6, 46)
        Me.ChkbTb1Rectangulaire.Name = "ChkbTb1Rectangulaire"
        Me.ChkbTb1Rectangulaire.Size = New System.Drawing.Size(162, 17)
        Me.ChkbTb1Rectangulaire.TabIndex = 8
        Me.ChkbTb1Rectangulaire.Text = "rectangulaire ou trapézoidale"
        Me.ChkbTb1Rectangulaire.UseVisualStyleBackColor = True
        'ChkbTb1Circulaire
        Me.ChkbTb1Circulaire.AutoSize = True
        Me.ChkbTb1Circulaire.Location = New System.Drawing.Point(6, 19)
        Me.ChkbTb1Circulaire.Name = "ChkbTb1Circulaire"
        Me.ChkbTb1Circulaire.Size = New System.Drawing.Size(93, 17)
        Me.ChkbTb1Circulaire.TabIndex = 7
        Me.ChkbTb1Circulaire.Text = "demi-circulaire"
        Me.ChkbTb1Circulaire.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.RbtnTb1ValLibre)
        Me.GroupBox2.Controls.Add(Me.TxtTb1PenteConduit)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.RbtnTb1PenteImpose)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(587, 52)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pente du conduit :"
        'RbtnTb1ValLibre
        Me.RbtnTb1ValLibre.AutoSize = True
        Me.RbtnTb1ValLibre.Location = New System.Drawing.Point(315, 22)
        Me.RbtnTb1ValLibre.Name = "RbtnTb1ValLibre"
        Me.RbtnTb1ValLibre.Size = New System.Drawing.Size(77, 17)
        Me.RbtnTb1ValLibre.TabIndex = 12
        Me.RbtnTb1ValLibre.TabStop = True
        Me.RbtnTb1ValLibre.Text = "Valeur libre"
        Me.RbtnTb1ValLibre.UseVisualStyleBackColor = True
        'TxtTb1PenteConduit
        Me.TxtTb1PenteConduit.Location = New System.Drawing.Point(126, 19)
        Me.TxtTb1PenteConduit.Name = "TxtTb1PenteConduit"
        Me.TxtTb1PenteConduit.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb1PenteConduit.TabIndex = 11
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(192, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "(mm/m)"
        'RbtnTb1PenteImpose
        Me.RbtnTb1PenteImpose.AutoSize = True
        Me.RbtnTb1PenteImpose.Location = New System.Drawing.Point(55, 20)
        Me.RbtnTb1PenteImpose.Name = "RbtnTb1PenteImpose"
        Me.RbtnTb1PenteImpose.Size = New System.Drawing.Size(65, 17)
        Me.RbtnTb1PenteImpose.TabIndex = 10
        Me.RbtnTb1PenteImpose.TabStop = True
        Me.RbtnTb1PenteImpose.Text = "Imposé :"
        Me.RbtnTb1PenteImpose.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.CbTb1Pente)
        Me.GroupBox1.Controls.Add(Me.TxtTb1PenteToiture)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtTb1SurfPlan)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxtTb1SurfBrute)
        Me.GroupBox1.Controls.Add(Me.RbtnTb1SurfBrute)
        Me.GroupBox1.Controls.Add(Me.RbtnTb1SurfPlan)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 111)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Surface collectée :"
        'CbTb1Pente
        Me.CbTb1Pente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTb1Pente.FormattingEnabled = True
        Me.CbTb1Pente.Items.AddRange(New Object() {"(%)", "(°)"})
        Me.CbTb1Pente.Location = New System.Drawing.Point(208, 73)
        Me.CbTb1Pente.Name = "CbTb1Pente"
        Me.CbTb1Pente.Size = New System.Drawing.Size(51, 21)
        Me.CbTb1Pente.TabIndex = 6
        'TxtTb1PenteToiture
        Me.TxtTb1PenteToiture.Location = New System.Drawing.Point(140, 73)
        Me.TxtTb1PenteToiture.Name = "TxtTb1PenteToiture"
        Me.TxtTb1PenteToiture.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb1PenteToiture.TabIndex = 5
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(34, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Pente de la toiture :"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(205, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(m²)"
        'TxtTb1SurfPlan
        Me.TxtTb1SurfPlan.Location = New System.Drawing.Point(140, 15)
        Me.TxtTb1SurfPlan.Name = "TxtTb1SurfPlan"
        Me.TxtTb1SurfPlan.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb1SurfPlan.TabIndex = 2
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(205, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "(m²)"
        'TxtTb1SurfBrute
        Me.TxtTb1SurfBrute.Location = New System.Drawing.Point(139, 41)
        Me.TxtTb1SurfBrute.Name = "TxtTb1SurfBrute"
        Me.TxtTb1SurfBrute.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb1SurfBrute.TabIndex = 4
        'RbtnTb1SurfBrute
        Me.RbtnTb1SurfBrute.AutoSize = True
        Me.RbtnTb1SurfBrute.Location = New System.Drawing.Point(6, 42)
        Me.RbtnTb1SurfBrute.Name = "RbtnTb1SurfBrute"
        Me.RbtnTb1SurfBrute.Size = New System.Drawing.Size(127, 17)
        Me.RbtnTb1SurfBrute.TabIndex = 3
        Me.RbtnTb1SurfBrute.TabStop = True
        Me.RbtnTb1SurfBrute.Text = "Surface brute toiture :"
        Me.RbtnTb1SurfBrute.UseVisualStyleBackColor = True
        'RbtnTb1SurfPlan
        Me.RbtnTb1SurfPlan.AutoSize = True
        Me.RbtnTb1SurfPlan.Location = New System.Drawing.Point(6, 16)
        Me.RbtnTb1SurfPlan.Name = "RbtnTb1SurfPlan"
        Me.RbtnTb1SurfPlan.Size = New System.Drawing.Size(106, 17)
        Me.RbtnTb1SurfPlan.TabIndex = 1
        Me.RbtnTb1SurfPlan.TabStop = True
        Me.RbtnTb1SurfPlan.Text = "Surface en plan :"
        Me.ToolTip1.SetToolTip(Me.RbtnTb1SurfPlan, "égale à la surface projeté sur un plan horizontal")
        Me.RbtnTb1SurfPlan.UseVisualStyleBackColor = True
        'TabPage2
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(637, 572)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Descentes"
        Me.TabPage2.UseVisualStyleBackColor = True
        'TabControl2
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(6, 102)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(617, 334)
        Me.TabControl2.TabIndex = 271
        'TabPage5
        Me.TabPage5.Controls.Add(Me.LblTb21DiamEP)
        Me.TabPage5.Controls.Add(Me.Label39)
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.Label48)
        Me.TabPage5.Controls.Add(Me.BtnTb21Editer)
        Me.TabPage5.Controls.Add(Me.BtnTb21Calcul)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(609, 308)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Couverture ne comportant pas de revètements d'étanchéité"
        Me.TabPage5.UseVisualStyleBackColor = True
        'LblTb21DiamEP
        Me.LblTb21DiamEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb21DiamEP.Location = New System.Drawing.Point(210, 209)
        Me.LblTb21DiamEP.Name = "LblTb21DiamEP"
        Me.LblTb21DiamEP.Size = New System.Drawing.Size(60, 20)
        Me.LblTb21DiamEP.TabIndex = 264
        Me.LblTb21DiamEP.Text = "36,59"
        Me.LblTb21DiamEP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(276, 213)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(29, 13)
        Me.Label39.TabIndex = 263
        Me.Label39.Text = "(mm)"
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(25, 213)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(179, 13)
        Me.Label42.TabIndex = 262
        Me.Label42.Text = "Diamètre minimal de la descente EP:"
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(15, 168)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(96, 20)
        Me.Label48.TabIndex = 261
        Me.Label48.Text = "Résultats :"
        'BtnTb21Editer
        Me.BtnTb21Editer.Image = CType(resources.GetObject("BtnTb21Editer.Image"), System.Drawing.Image)
        Me.BtnTb21Editer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb21Editer.Location = New System.Drawing.Point(138, 116)
        Me.BtnTb21Editer.Name = "BtnTb21Editer"
        Me.BtnTb21Editer.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb21Editer.TabIndex = 260
        Me.BtnTb21Editer.Text = "Editer"
        Me.BtnTb21Editer.UseVisualStyleBackColor = True
        'BtnTb21Calcul
        Me.BtnTb21Calcul.Image = CType(resources.GetObject("BtnTb21Calcul.Image"), System.Drawing.Image)
        Me.BtnTb21Calcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb21Calcul.Location = New System.Drawing.Point(19, 116)
        Me.BtnTb21Calcul.Name = "BtnTb21Calcul"
        Me.BtnTb21Calcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb21Calcul.TabIndex = 245
        Me.BtnTb21Calcul.Text = "Calcul"
        Me.BtnTb21Calcul.UseVisualStyleBackColor = True
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.RbtnTb21Cuvette)
        Me.GroupBox8.Controls.Add(Me.RbtnTb21Moignon)
        Me.GroupBox8.Location = New System.Drawing.Point(19, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(538, 76)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Type de raccordement du tuyau de descente :"
        'RbtnTb21Cuvette
        Me.RbtnTb21Cuvette.AutoSize = True
        Me.RbtnTb21Cuvette.Location = New System.Drawing.Point(15, 46)
        Me.RbtnTb21Cuvette.Name = "RbtnTb21Cuvette"
        Me.RbtnTb21Cuvette.Size = New System.Drawing.Size(297, 17)
        Me.RbtnTb21Cuvette.TabIndex = 1
        Me.RbtnTb21Cuvette.TabStop = True
        Me.RbtnTb21Cuvette.Text = "Si le tuyau est raccordé par un large cône ou une cuvette"
        Me.RbtnTb21Cuvette.UseVisualStyleBackColor = True
        'RbtnTb21Moignon
        Me.RbtnTb21Moignon.AutoSize = True
        Me.RbtnTb21Moignon.Location = New System.Drawing.Point(15, 23)
        Me.RbtnTb21Moignon.Name = "RbtnTb21Moignon"
        Me.RbtnTb21Moignon.Size = New System.Drawing.Size(404, 17)
        Me.RbtnTb21Moignon.TabIndex = 0
        Me.RbtnTb21Moignon.TabStop = True
        Me.RbtnTb21Moignon.Text = "Si le tuyau est raccordé au cheneau ou à la gouttière par un moignon cylindrique"
        Me.RbtnTb21Moignon.UseVisualStyleBackColor = True
        'TabPage6
        Me.TabPage6.Controls.Add(Me.PanelTb22)
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Controls.Add(Me.LblTb22DiamEP)
        Me.TabPage6.Controls.Add(Me.Label46)
        Me.TabPage6.Controls.Add(Me.Label49)
        Me.TabPage6.Controls.Add(Me.Label50)
        Me.TabPage6.Controls.Add(Me.BtnTb22Editer)
        Me.TabPage6.Controls.Add(Me.BtnTb22Calcul)
        Me.TabPage6.Controls.Add(Me.GroupBox5)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(609, 308)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Couverture comportant un revètement d'étanchéité"
        Me.TabPage6.UseVisualStyleBackColor = True
        'PanelTb22
        Me.PanelTb22.Controls.Add(Me.LblTb22diam)
        Me.PanelTb22.Controls.Add(Me.Label63)
        Me.PanelTb22.Controls.Add(Me.Label64)
        Me.PanelTb22.Controls.Add(Me.LblTb22h)
        Me.PanelTb22.Controls.Add(Me.Label59)
        Me.PanelTb22.Controls.Add(Me.Label60)
        Me.PanelTb22.Controls.Add(Me.LblTb22D)
        Me.PanelTb22.Controls.Add(Me.Label55)
        Me.PanelTb22.Controls.Add(Me.Label56)
        Me.PanelTb22.Controls.Add(Me.PictureBox1)
        Me.PanelTb22.Location = New System.Drawing.Point(321, 191)
        Me.PanelTb22.Name = "PanelTb22"
        Me.PanelTb22.Size = New System.Drawing.Size(273, 106)
        Me.PanelTb22.TabIndex = 282
        'LblTb22diam
        Me.LblTb22diam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb22diam.Location = New System.Drawing.Point(165, 41)
        Me.LblTb22diam.Name = "LblTb22diam"
        Me.LblTb22diam.Size = New System.Drawing.Size(60, 20)
        Me.LblTb22diam.TabIndex = 291
        Me.LblTb22diam.Text = "36,59"
        Me.LblTb22diam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(231, 45)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(29, 13)
        Me.Label63.TabIndex = 290
        Me.Label63.Text = "(mm)"
        'Label64
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(138, 45)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(19, 13)
        Me.Label64.TabIndex = 289
        Me.Label64.Text = "d :"
        'LblTb22h
        Me.LblTb22h.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb22h.Location = New System.Drawing.Point(165, 70)
        Me.LblTb22h.Name = "LblTb22h"
        Me.LblTb22h.Size = New System.Drawing.Size(60, 20)
        Me.LblTb22h.TabIndex = 288
        Me.LblTb22h.Text = "36,59"
        Me.LblTb22h.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label59
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(231, 74)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(29, 13)
        Me.Label59.TabIndex = 287
        Me.Label59.Text = "(mm)"
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(138, 74)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(19, 13)
        Me.Label60.TabIndex = 286
        Me.Label60.Text = "h :"
        'LblTb22D
        Me.LblTb22D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb22D.Location = New System.Drawing.Point(165, 7)
        Me.LblTb22D.Name = "LblTb22D"
        Me.LblTb22D.Size = New System.Drawing.Size(60, 20)
        Me.LblTb22D.TabIndex = 285
        Me.LblTb22D.Text = "36,59"
        Me.LblTb22D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(231, 11)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(29, 13)
        Me.Label55.TabIndex = 284
        Me.Label55.Text = "(mm)"
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(138, 11)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(21, 13)
        Me.Label56.TabIndex = 283
        Me.Label56.Text = "D :"
        'PictureBox1
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(107, 86)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 282
        Me.PictureBox1.TabStop = False
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.RbtnTb22Autre)
        Me.GroupBox4.Controls.Add(Me.RbtnTb22Bois)
        Me.GroupBox4.Controls.Add(Me.RbtnTb22Acier)
        Me.GroupBox4.Controls.Add(Me.RbtnTb22Maçonnerie)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(589, 104)
        Me.GroupBox4.TabIndex = 271
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Entrée d'eau dans la descente EP :"
        'RbtnTb22Autre
        Me.RbtnTb22Autre.AutoSize = True
        Me.RbtnTb22Autre.Location = New System.Drawing.Point(10, 85)
        Me.RbtnTb22Autre.Name = "RbtnTb22Autre"
        Me.RbtnTb22Autre.Size = New System.Drawing.Size(49, 17)
        Me.RbtnTb22Autre.TabIndex = 9
        Me.RbtnTb22Autre.TabStop = True
        Me.RbtnTb22Autre.Text = "autre"
        Me.RbtnTb22Autre.UseVisualStyleBackColor = True
        'RbtnTb22Bois
        Me.RbtnTb22Bois.AutoSize = True
        Me.RbtnTb22Bois.Location = New System.Drawing.Point(10, 65)
        Me.RbtnTb22Bois.Name = "RbtnTb22Bois"
        Me.RbtnTb22Bois.Size = New System.Drawing.Size(570, 17)
        Me.RbtnTb22Bois.TabIndex = 8
        Me.RbtnTb22Bois.TabStop = True
        Me.RbtnTb22Bois.Text = "toiture avec revètement d'étanchéité établi sur éléments porteurs en bois ou panne" & _
            "aux dérivés du bois (cf DTU43.4)"
        Me.RbtnTb22Bois.UseVisualStyleBackColor = True
        'RbtnTb22Acier
        Me.RbtnTb22Acier.AutoSize = True
        Me.RbtnTb22Acier.Location = New System.Drawing.Point(10, 42)
        Me.RbtnTb22Acier.Name = "RbtnTb22Acier"
        Me.RbtnTb22Acier.Size = New System.Drawing.Size(508, 17)
        Me.RbtnTb22Acier.TabIndex = 7
        Me.RbtnTb22Acier.TabStop = True
        Me.RbtnTb22Acier.Text = "toiture avec revètement d'étanchéité établi sur éléments porteurs en tôle d'acier " & _
            "nervurée (cf DTU43.3)"
        Me.RbtnTb22Acier.UseVisualStyleBackColor = True
        'RbtnTb22Maçonnerie
        Me.RbtnTb22Maçonnerie.AutoSize = True
        Me.RbtnTb22Maçonnerie.Location = New System.Drawing.Point(10, 19)
        Me.RbtnTb22Maçonnerie.Name = "RbtnTb22Maçonnerie"
        Me.RbtnTb22Maçonnerie.Size = New System.Drawing.Size(510, 17)
        Me.RbtnTb22Maçonnerie.TabIndex = 6
        Me.RbtnTb22Maçonnerie.TabStop = True
        Me.RbtnTb22Maçonnerie.Text = "toiture non accessible établie sur éléments porteurs en maçonnerie type A,B,C ou D" & _
            " suivant DTU 20.12"
        Me.RbtnTb22Maçonnerie.UseVisualStyleBackColor = True
        'LblTb22DiamEP
        Me.LblTb22DiamEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb22DiamEP.Location = New System.Drawing.Point(204, 243)
        Me.LblTb22DiamEP.Name = "LblTb22DiamEP"
        Me.LblTb22DiamEP.Size = New System.Drawing.Size(60, 20)
        Me.LblTb22DiamEP.TabIndex = 270
        Me.LblTb22DiamEP.Text = "36,59"
        Me.LblTb22DiamEP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(270, 247)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(29, 13)
        Me.Label46.TabIndex = 269
        Me.Label46.Text = "(mm)"
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(19, 247)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(179, 13)
        Me.Label49.TabIndex = 268
        Me.Label49.Text = "Diamètre minimal de la descente EP:"
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(18, 209)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(96, 20)
        Me.Label50.TabIndex = 267
        Me.Label50.Text = "Résultats :"
        'BtnTb22Editer
        Me.BtnTb22Editer.Image = CType(resources.GetObject("BtnTb22Editer.Image"), System.Drawing.Image)
        Me.BtnTb22Editer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb22Editer.Location = New System.Drawing.Point(135, 176)
        Me.BtnTb22Editer.Name = "BtnTb22Editer"
        Me.BtnTb22Editer.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb22Editer.TabIndex = 266
        Me.BtnTb22Editer.Text = "Editer"
        Me.BtnTb22Editer.UseVisualStyleBackColor = True
        'BtnTb22Calcul
        Me.BtnTb22Calcul.Image = CType(resources.GetObject("BtnTb22Calcul.Image"), System.Drawing.Image)
        Me.BtnTb22Calcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb22Calcul.Location = New System.Drawing.Point(16, 176)
        Me.BtnTb22Calcul.Name = "BtnTb22Calcul"
        Me.BtnTb22Calcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb22Calcul.TabIndex = 265
        Me.BtnTb22Calcul.Text = "Calcul"
        Me.BtnTb22Calcul.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.RbtnTb22Conique)
        Me.GroupBox5.Controls.Add(Me.RbtnTb22Cylind)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 128)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(589, 42)
        Me.GroupBox5.TabIndex = 244
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Entrée d'eau dans la descente EP :"
        'RbtnTb22Conique
        Me.RbtnTb22Conique.AutoSize = True
        Me.RbtnTb22Conique.Location = New System.Drawing.Point(254, 19)
        Me.RbtnTb22Conique.Name = "RbtnTb22Conique"
        Me.RbtnTb22Conique.Size = New System.Drawing.Size(151, 17)
        Me.RbtnTb22Conique.TabIndex = 7
        Me.RbtnTb22Conique.TabStop = True
        Me.RbtnTb22Conique.Text = "avec moignon tronconique"
        Me.RbtnTb22Conique.UseVisualStyleBackColor = True
        'RbtnTb22Cylind
        Me.RbtnTb22Cylind.AutoSize = True
        Me.RbtnTb22Cylind.Location = New System.Drawing.Point(38, 19)
        Me.RbtnTb22Cylind.Name = "RbtnTb22Cylind"
        Me.RbtnTb22Cylind.Size = New System.Drawing.Size(145, 17)
        Me.RbtnTb22Cylind.TabIndex = 6
        Me.RbtnTb22Cylind.TabStop = True
        Me.RbtnTb22Cylind.Text = "avec moignon cylindrique"
        Me.RbtnTb22Cylind.UseVisualStyleBackColor = True
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.CbTb2Pente)
        Me.GroupBox6.Controls.Add(Me.TxtTb2PenteToiture)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.TxtTb2SurfPlan)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.TxtTb2SurfBrute)
        Me.GroupBox6.Controls.Add(Me.RbtnTb2SurfBrute)
        Me.GroupBox6.Controls.Add(Me.RbtnTb2SurfPlan)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(617, 78)
        Me.GroupBox6.TabIndex = 241
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Surface collectée :"
        'CbTb2Pente
        Me.CbTb2Pente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTb2Pente.FormattingEnabled = True
        Me.CbTb2Pente.Items.AddRange(New Object() {"(%)", "(°)"})
        Me.CbTb2Pente.Location = New System.Drawing.Point(418, 49)
        Me.CbTb2Pente.Name = "CbTb2Pente"
        Me.CbTb2Pente.Size = New System.Drawing.Size(51, 21)
        Me.CbTb2Pente.TabIndex = 229
        'TxtTb2PenteToiture
        Me.TxtTb2PenteToiture.Location = New System.Drawing.Point(350, 49)
        Me.TxtTb2PenteToiture.Name = "TxtTb2PenteToiture"
        Me.TxtTb2PenteToiture.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb2PenteToiture.TabIndex = 8
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(244, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(99, 13)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "Pente de la toiture :"
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(205, 18)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(24, 13)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "(m²)"
        'TxtTb2SurfPlan
        Me.TxtTb2SurfPlan.Location = New System.Drawing.Point(139, 15)
        Me.TxtTb2SurfPlan.Name = "TxtTb2SurfPlan"
        Me.TxtTb2SurfPlan.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb2SurfPlan.TabIndex = 5
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(205, 52)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(24, 13)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "(m²)"
        'TxtTb2SurfBrute
        Me.TxtTb2SurfBrute.Location = New System.Drawing.Point(139, 47)
        Me.TxtTb2SurfBrute.Name = "TxtTb2SurfBrute"
        Me.TxtTb2SurfBrute.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb2SurfBrute.TabIndex = 3
        'RbtnTb2SurfBrute
        Me.RbtnTb2SurfBrute.AutoSize = True
        Me.RbtnTb2SurfBrute.Location = New System.Drawing.Point(6, 48)
        Me.RbtnTb2SurfBrute.Name = "RbtnTb2SurfBrute"
        Me.RbtnTb2SurfBrute.Size = New System.Drawing.Size(127, 17)
        Me.RbtnTb2SurfBrute.TabIndex = 2
        Me.RbtnTb2SurfBrute.TabStop = True
        Me.RbtnTb2SurfBrute.Text = "Surface brute toiture :"
        Me.RbtnTb2SurfBrute.UseVisualStyleBackColor = True
        'RbtnTb2SurfPlan
        Me.RbtnTb2SurfPlan.AutoSize = True
        Me.RbtnTb2SurfPlan.Location = New System.Drawing.Point(6, 16)
        Me.RbtnTb2SurfPlan.Name = "RbtnTb2SurfPlan"
        Me.RbtnTb2SurfPlan.Size = New System.Drawing.Size(106, 17)
        Me.RbtnTb2SurfPlan.TabIndex = 1
        Me.RbtnTb2SurfPlan.TabStop = True
        Me.RbtnTb2SurfPlan.Text = "Surface en plan :"
        Me.ToolTip1.SetToolTip(Me.RbtnTb2SurfPlan, "égale à la surface projeté sur un plan horizontal")
        Me.RbtnTb2SurfPlan.UseVisualStyleBackColor = True
        'TabPage3
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.BtnTb3Edit)
        Me.TabPage3.Controls.Add(Me.LblTb3Debit)
        Me.TabPage3.Controls.Add(Me.LblTb3EP)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.BtnTb3Calcul)
        Me.TabPage3.Controls.Add(Me.GroupBox9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(637, 572)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Regroupement de descentes"
        Me.TabPage3.UseVisualStyleBackColor = True
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 233)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 20)
        Me.Label30.TabIndex = 261
        Me.Label30.Text = "Résultats :"
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.RbtnTb3RvtSansEtanch)
        Me.GroupBox7.Controls.Add(Me.RbtnTb3RvtAvecEtanch)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 13)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(617, 46)
        Me.GroupBox7.TabIndex = 260
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Type de couverture :"
        'RbtnTb3RvtSansEtanch
        Me.RbtnTb3RvtSansEtanch.AutoSize = True
        Me.RbtnTb3RvtSansEtanch.Location = New System.Drawing.Point(307, 19)
        Me.RbtnTb3RvtSansEtanch.Name = "RbtnTb3RvtSansEtanch"
        Me.RbtnTb3RvtSansEtanch.Size = New System.Drawing.Size(238, 17)
        Me.RbtnTb3RvtSansEtanch.TabIndex = 3
        Me.RbtnTb3RvtSansEtanch.TabStop = True
        Me.RbtnTb3RvtSansEtanch.Text = "Ne comporte pas de revètement d'étanchéité"
        Me.RbtnTb3RvtSansEtanch.UseVisualStyleBackColor = True
        'RbtnTb3RvtAvecEtanch
        Me.RbtnTb3RvtAvecEtanch.AutoSize = True
        Me.RbtnTb3RvtAvecEtanch.Location = New System.Drawing.Point(6, 19)
        Me.RbtnTb3RvtAvecEtanch.Name = "RbtnTb3RvtAvecEtanch"
        Me.RbtnTb3RvtAvecEtanch.Size = New System.Drawing.Size(202, 17)
        Me.RbtnTb3RvtAvecEtanch.TabIndex = 0
        Me.RbtnTb3RvtAvecEtanch.TabStop = True
        Me.RbtnTb3RvtAvecEtanch.Text = "Comporte un revètement d'étanchéité"
        Me.RbtnTb3RvtAvecEtanch.UseVisualStyleBackColor = True
        'BtnTb3Edit
        Me.BtnTb3Edit.Image = CType(resources.GetObject("BtnTb3Edit.Image"), System.Drawing.Image)
        Me.BtnTb3Edit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb3Edit.Location = New System.Drawing.Point(145, 173)
        Me.BtnTb3Edit.Name = "BtnTb3Edit"
        Me.BtnTb3Edit.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb3Edit.TabIndex = 259
        Me.BtnTb3Edit.Text = "Editer"
        Me.BtnTb3Edit.UseVisualStyleBackColor = True
        'LblTb3Debit
        Me.LblTb3Debit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb3Debit.Location = New System.Drawing.Point(239, 312)
        Me.LblTb3Debit.Name = "LblTb3Debit"
        Me.LblTb3Debit.Size = New System.Drawing.Size(60, 20)
        Me.LblTb3Debit.TabIndex = 258
        Me.LblTb3Debit.Text = "36,59"
        Me.LblTb3Debit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'LblTb3EP
        Me.LblTb3EP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTb3EP.Location = New System.Drawing.Point(239, 273)
        Me.LblTb3EP.Name = "LblTb3EP"
        Me.LblTb3EP.Size = New System.Drawing.Size(60, 20)
        Me.LblTb3EP.TabIndex = 255
        Me.LblTb3EP.Text = "36,59"
        Me.LblTb3EP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(305, 316)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(34, 13)
        Me.Label41.TabIndex = 254
        Me.Label41.Text = "(l/mn)"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(305, 277)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(29, 13)
        Me.Label43.TabIndex = 252
        Me.Label43.Text = "(mm)"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(198, 316)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(35, 13)
        Me.Label45.TabIndex = 250
        Me.Label45.Text = "Débit:"
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(54, 277)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(179, 13)
        Me.Label47.TabIndex = 248
        Me.Label47.Text = "Diamètre minimal de la descente EP:"
        'BtnTb3Calcul
        Me.BtnTb3Calcul.Image = CType(resources.GetObject("BtnTb3Calcul.Image"), System.Drawing.Image)
        Me.BtnTb3Calcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb3Calcul.Location = New System.Drawing.Point(6, 173)
        Me.BtnTb3Calcul.Name = "BtnTb3Calcul"
        Me.BtnTb3Calcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb3Calcul.TabIndex = 244
        Me.BtnTb3Calcul.Text = "Calcul"
        Me.BtnTb3Calcul.UseVisualStyleBackColor = True
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.CbTb3Pente)
        Me.GroupBox9.Controls.Add(Me.TxtTb3PenteToiture)
        Me.GroupBox9.Controls.Add(Me.Label52)
        Me.GroupBox9.Controls.Add(Me.Label53)
        Me.GroupBox9.Controls.Add(Me.TxtTb3SurfPlan)
        Me.GroupBox9.Controls.Add(Me.Label54)
        Me.GroupBox9.Controls.Add(Me.TxtTb3SurfBrute)
        Me.GroupBox9.Controls.Add(Me.RbtnTb3SurfBrute)
        Me.GroupBox9.Controls.Add(Me.RbtnTb3SurfPlan)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 65)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(617, 79)
        Me.GroupBox9.TabIndex = 241
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Surface collectée :"
        'CbTb3Pente
        Me.CbTb3Pente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTb3Pente.FormattingEnabled = True
        Me.CbTb3Pente.Items.AddRange(New Object() {"(%)", "(°)"})
        Me.CbTb3Pente.Location = New System.Drawing.Point(413, 45)
        Me.CbTb3Pente.Name = "CbTb3Pente"
        Me.CbTb3Pente.Size = New System.Drawing.Size(51, 21)
        Me.CbTb3Pente.TabIndex = 229
        'TxtTb3PenteToiture
        Me.TxtTb3PenteToiture.Location = New System.Drawing.Point(345, 45)
        Me.TxtTb3PenteToiture.Name = "TxtTb3PenteToiture"
        Me.TxtTb3PenteToiture.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb3PenteToiture.TabIndex = 8
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(239, 48)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(99, 13)
        Me.Label52.TabIndex = 7
        Me.Label52.Text = "Pente de la toiture :"
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(205, 18)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(24, 13)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "(m²)"
        'TxtTb3SurfPlan
        Me.TxtTb3SurfPlan.Location = New System.Drawing.Point(140, 15)
        Me.TxtTb3SurfPlan.Name = "TxtTb3SurfPlan"
        Me.TxtTb3SurfPlan.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb3SurfPlan.TabIndex = 5
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(205, 46)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(24, 13)
        Me.Label54.TabIndex = 4
        Me.Label54.Text = "(m²)"
        'TxtTb3SurfBrute
        Me.TxtTb3SurfBrute.Location = New System.Drawing.Point(139, 41)
        Me.TxtTb3SurfBrute.Name = "TxtTb3SurfBrute"
        Me.TxtTb3SurfBrute.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb3SurfBrute.TabIndex = 3
        'RbtnTb3SurfBrute
        Me.RbtnTb3SurfBrute.AutoSize = True
        Me.RbtnTb3SurfBrute.Location = New System.Drawing.Point(6, 42)
        Me.RbtnTb3SurfBrute.Name = "RbtnTb3SurfBrute"
        Me.RbtnTb3SurfBrute.Size = New System.Drawing.Size(127, 17)
        Me.RbtnTb3SurfBrute.TabIndex = 2
        Me.RbtnTb3SurfBrute.TabStop = True
        Me.RbtnTb3SurfBrute.Text = "Surface brute toiture :"
        Me.RbtnTb3SurfBrute.UseVisualStyleBackColor = True
        'RbtnTb3SurfPlan
        Me.RbtnTb3SurfPlan.AutoSize = True
        Me.RbtnTb3SurfPlan.Location = New System.Drawing.Point(6, 16)
        Me.RbtnTb3SurfPlan.Name = "RbtnTb3SurfPlan"
        Me.RbtnTb3SurfPlan.Size = New System.Drawing.Size(106, 17)
        Me.RbtnTb3SurfPlan.TabIndex = 1
        Me.RbtnTb3SurfPlan.TabStop = True
        Me.RbtnTb3SurfPlan.Text = "Surface en plan :"
        Me.ToolTip1.SetToolTip(Me.RbtnTb3SurfPlan, "égale à la surface projeté sur un plan horizontal")
        Me.RbtnTb3SurfPlan.UseVisualStyleBackColor = True
        'TabPage4
        Me.TabPage4.Controls.Add(Me.GroupBox12)
        Me.TabPage4.Controls.Add(Me.PnTb4)
        Me.TabPage4.Controls.Add(Me.BtnTb4Edit)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.BtnTb4Calcul)
        Me.TabPage4.Controls.Add(Me.GroupBox10)
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(637, 572)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Collecteurs"
        Me.TabPage4.UseVisualStyleBackColor = True
        'PnTb4
        Me.PnTb4.Controls.Add(Me.Dgv1)
        Me.PnTb4.Location = New System.Drawing.Point(20, 369)
        Me.PnTb4.Name = "PnTb4"
        Me.PnTb4.Size = New System.Drawing.Size(599, 180)
        Me.PnTb4.TabIndex = 261
        'Dgv1
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.Dgv1.Location = New System.Drawing.Point(3, 3)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.Size = New System.Drawing.Size(593, 174)
        Me.Dgv1.TabIndex = 0
        'Column1
        Me.Column1.HeaderText = "Pente"
        Me.Column1.Name = "Column1"
        'Column2
        Me.Column2.HeaderText = "Débit"
        Me.Column2.Name = "Column2"
        'Column3
        Me.Column3.HeaderText = "Diamètre"
        Me.Column3.Name = "Column3"
        'Column4
        Me.Column4.HeaderText = "Vitesse écoulement"
        Me.Column4.Name = "Column4"
        'BtnTb4Edit
        Me.BtnTb4Edit.Image = CType(resources.GetObject("BtnTb4Edit.Image"), System.Drawing.Image)
        Me.BtnTb4Edit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb4Edit.Location = New System.Drawing.Point(509, 338)
        Me.BtnTb4Edit.Name = "BtnTb4Edit"
        Me.BtnTb4Edit.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb4Edit.TabIndex = 259
        Me.BtnTb4Edit.Text = "Editer"
        Me.BtnTb4Edit.UseVisualStyleBackColor = True
        'Label66
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(16, 339)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(96, 20)
        Me.Label66.TabIndex = 247
        Me.Label66.Text = "Résultats :"
        'BtnTb4Calcul
        Me.BtnTb4Calcul.Image = CType(resources.GetObject("BtnTb4Calcul.Image"), System.Drawing.Image)
        Me.BtnTb4Calcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb4Calcul.Location = New System.Drawing.Point(382, 338)
        Me.BtnTb4Calcul.Name = "BtnTb4Calcul"
        Me.BtnTb4Calcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb4Calcul.TabIndex = 244
        Me.BtnTb4Calcul.Text = "Calcul"
        Me.BtnTb4Calcul.UseVisualStyleBackColor = True
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.GbTb4SurfaceCollecte)
        Me.GroupBox10.Controls.Add(Me.Label33)
        Me.GroupBox10.Controls.Add(Me.TxtTb4debit)
        Me.GroupBox10.Controls.Add(Me.RbtnTb4DebitCalcule)
        Me.GroupBox10.Controls.Add(Me.RbtnTb4DebitConnu)
        Me.GroupBox10.Location = New System.Drawing.Point(19, 14)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(599, 155)
        Me.GroupBox10.TabIndex = 243
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Débit à évacuer :"
        'GbTb4SurfaceCollecte
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.CbTb4Pente)
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.TxtTb4PenteToiture)
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.Label70)
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.Label71)
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.TxtTb4SurfPlan)
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.Label72)
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.TxtTb4SurfBrute)
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.RbtnTb4SurfBrute)
        Me.GbTb4SurfaceCollecte.Controls.Add(Me.RbtnTb4SurfPlan)
        Me.GbTb4SurfaceCollecte.Location = New System.Drawing.Point(6, 74)
        Me.GbTb4SurfaceCollecte.Name = "GbTb4SurfaceCollecte"
        Me.GbTb4SurfaceCollecte.Size = New System.Drawing.Size(580, 75)
        Me.GbTb4SurfaceCollecte.TabIndex = 242
        Me.GbTb4SurfaceCollecte.TabStop = False
        Me.GbTb4SurfaceCollecte.Text = "Surface collectée :"
        'CbTb4Pente
        Me.CbTb4Pente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTb4Pente.FormattingEnabled = True
        Me.CbTb4Pente.Items.AddRange(New Object() {"(%)", "(°)"})
        Me.CbTb4Pente.Location = New System.Drawing.Point(424, 47)
        Me.CbTb4Pente.Name = "CbTb4Pente"
        Me.CbTb4Pente.Size = New System.Drawing.Size(51, 21)
        Me.CbTb4Pente.TabIndex = 229
        'TxtTb4PenteToiture
        Me.TxtTb4PenteToiture.Location = New System.Drawing.Point(356, 47)
        Me.TxtTb4PenteToiture.Name = "TxtTb4PenteToiture"
        Me.TxtTb4PenteToiture.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb4PenteToiture.TabIndex = 8
        'Label70
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(251, 50)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(99, 13)
        Me.Label70.TabIndex = 7
        Me.Label70.Text = "Pente de la toiture :"
        'Label71
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(204, 18)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(24, 13)
        Me.Label71.TabIndex = 6
        Me.Label71.Text = "(m²)"
        'TxtTb4SurfPlan
        Me.TxtTb4SurfPlan.Location = New System.Drawing.Point(139, 15)
        Me.TxtTb4SurfPlan.Name = "TxtTb4SurfPlan"
        Me.TxtTb4SurfPlan.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb4SurfPlan.TabIndex = 5
        'Label72
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(205, 50)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(24, 13)
        Me.Label72.TabIndex = 4
        Me.Label72.Text = "(m²)"
        'TxtTb4SurfBrute
        Me.TxtTb4SurfBrute.Location = New System.Drawing.Point(139, 45)
        Me.TxtTb4SurfBrute.Name = "TxtTb4SurfBrute"
        Me.TxtTb4SurfBrute.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb4SurfBrute.TabIndex = 3
        'RbtnTb4SurfBrute
        Me.RbtnTb4SurfBrute.AutoSize = True
        Me.RbtnTb4SurfBrute.Location = New System.Drawing.Point(6, 46)
        Me.RbtnTb4SurfBrute.Name = "RbtnTb4SurfBrute"
        Me.RbtnTb4SurfBrute.Size = New System.Drawing.Size(127, 17)
        Me.RbtnTb4SurfBrute.TabIndex = 2
        Me.RbtnTb4SurfBrute.TabStop = True
        Me.RbtnTb4SurfBrute.Text = "Surface brute toiture :"
        Me.RbtnTb4SurfBrute.UseVisualStyleBackColor = True
        'RbtnTb4SurfPlan
        Me.RbtnTb4SurfPlan.AutoSize = True
        Me.RbtnTb4SurfPlan.Location = New System.Drawing.Point(6, 16)
        Me.RbtnTb4SurfPlan.Name = "RbtnTb4SurfPlan"
        Me.RbtnTb4SurfPlan.Size = New System.Drawing.Size(106, 17)
        Me.RbtnTb4SurfPlan.TabIndex = 1
        Me.RbtnTb4SurfPlan.TabStop = True
        Me.RbtnTb4SurfPlan.Text = "Surface en plan :"
        Me.ToolTip1.SetToolTip(Me.RbtnTb4SurfPlan, "égale à la surface projeté sur un plan horizontal")
        Me.RbtnTb4SurfPlan.UseVisualStyleBackColor = True
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(164, 35)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "(l/mn)"
        'TxtTb4debit
        Me.TxtTb4debit.Enabled = False
        Me.TxtTb4debit.Location = New System.Drawing.Point(99, 32)
        Me.TxtTb4debit.Name = "TxtTb4debit"
        Me.TxtTb4debit.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb4debit.TabIndex = 7
        'RbtnTb4DebitCalcule
        Me.RbtnTb4DebitCalcule.AutoSize = True
        Me.RbtnTb4DebitCalcule.Checked = True
        Me.RbtnTb4DebitCalcule.Location = New System.Drawing.Point(292, 33)
        Me.RbtnTb4DebitCalcule.Name = "RbtnTb4DebitCalcule"
        Me.RbtnTb4DebitCalcule.Size = New System.Drawing.Size(160, 17)
        Me.RbtnTb4DebitCalcule.TabIndex = 5
        Me.RbtnTb4DebitCalcule.TabStop = True
        Me.RbtnTb4DebitCalcule.Text = "débit calculé suivant surface"
        Me.RbtnTb4DebitCalcule.UseVisualStyleBackColor = True
        'RbtnTb4DebitConnu
        Me.RbtnTb4DebitConnu.AutoSize = True
        Me.RbtnTb4DebitConnu.Location = New System.Drawing.Point(6, 32)
        Me.RbtnTb4DebitConnu.Name = "RbtnTb4DebitConnu"
        Me.RbtnTb4DebitConnu.Size = New System.Drawing.Size(87, 17)
        Me.RbtnTb4DebitConnu.TabIndex = 4
        Me.RbtnTb4DebitConnu.Text = "débit connu :"
        Me.RbtnTb4DebitConnu.UseVisualStyleBackColor = True
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.RbtnTb4ValLibre)
        Me.GroupBox11.Controls.Add(Me.TxtTb4PenteConduit)
        Me.GroupBox11.Controls.Add(Me.Label69)
        Me.GroupBox11.Controls.Add(Me.RbtnTb4PenteImpose)
        Me.GroupBox11.Location = New System.Drawing.Point(19, 188)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(599, 50)
        Me.GroupBox11.TabIndex = 242
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Pente du collecteur :"
        'RbtnTb4ValLibre
        Me.RbtnTb4ValLibre.AutoSize = True
        Me.RbtnTb4ValLibre.Location = New System.Drawing.Point(375, 21)
        Me.RbtnTb4ValLibre.Name = "RbtnTb4ValLibre"
        Me.RbtnTb4ValLibre.Size = New System.Drawing.Size(77, 17)
        Me.RbtnTb4ValLibre.TabIndex = 3
        Me.RbtnTb4ValLibre.TabStop = True
        Me.RbtnTb4ValLibre.Text = "Valeur libre"
        Me.RbtnTb4ValLibre.UseVisualStyleBackColor = True
        'TxtTb4PenteConduit
        Me.TxtTb4PenteConduit.Location = New System.Drawing.Point(77, 18)
        Me.TxtTb4PenteConduit.Name = "TxtTb4PenteConduit"
        Me.TxtTb4PenteConduit.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb4PenteConduit.TabIndex = 2
        'Label69
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(144, 21)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(40, 13)
        Me.Label69.TabIndex = 1
        Me.Label69.Text = "(cm/m)"
        'RbtnTb4PenteImpose
        Me.RbtnTb4PenteImpose.AutoSize = True
        Me.RbtnTb4PenteImpose.Location = New System.Drawing.Point(6, 19)
        Me.RbtnTb4PenteImpose.Name = "RbtnTb4PenteImpose"
        Me.RbtnTb4PenteImpose.Size = New System.Drawing.Size(65, 17)
        Me.RbtnTb4PenteImpose.TabIndex = 0
        Me.RbtnTb4PenteImpose.TabStop = True
        Me.RbtnTb4PenteImpose.Text = "Imposé :"
        Me.RbtnTb4PenteImpose.UseVisualStyleBackColor = True
        'EP1
        Me.EP1.ContainerControl = Me
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.CbTb4debit)
        Me.GroupBox12.Controls.Add(Me.RbtnTB4Separatif)
        Me.GroupBox12.Controls.Add(Me.TxtTb4DebEP)
        Me.GroupBox12.Controls.Add(Me.RbtnTB4Unitaire)
        Me.GroupBox12.Location = New System.Drawing.Point(19, 250)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(599, 54)
        Me.GroupBox12.TabIndex = 268
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Typologie du système d'évacuation:"
        'CbTb4debit
        Me.CbTb4debit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTb4debit.Enabled = False
        Me.CbTb4debit.FormattingEnabled = True
        Me.CbTb4debit.Items.AddRange(New Object() {"L/mn", "L/s", "m3/s"})
        Me.CbTb4debit.Location = New System.Drawing.Point(253, 18)
        Me.CbTb4debit.Name = "CbTb4debit"
        Me.CbTb4debit.Size = New System.Drawing.Size(51, 21)
        Me.CbTb4debit.TabIndex = 230
        'RbtnTB4Separatif
        Me.RbtnTB4Separatif.AutoSize = True
        Me.RbtnTB4Separatif.Checked = True
        Me.RbtnTB4Separatif.Location = New System.Drawing.Point(375, 19)
        Me.RbtnTB4Separatif.Name = "RbtnTB4Separatif"
        Me.RbtnTB4Separatif.Size = New System.Drawing.Size(67, 17)
        Me.RbtnTB4Separatif.TabIndex = 3
        Me.RbtnTB4Separatif.TabStop = True
        Me.RbtnTB4Separatif.Text = "Séparatif"
        Me.RbtnTB4Separatif.UseVisualStyleBackColor = True
        'TxtTb4DebEP
        Me.TxtTb4DebEP.Enabled = False
        Me.TxtTb4DebEP.Location = New System.Drawing.Point(177, 18)
        Me.TxtTb4DebEP.Name = "TxtTb4DebEP"
        Me.TxtTb4DebEP.Size = New System.Drawing.Size(60, 20)
        Me.TxtTb4DebEP.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TxtTb4DebEP, "Impératif si réseau unitaire")
        'RbtnTB4Unitaire
        Me.RbtnTB4Unitaire.AutoSize = True
        Me.RbtnTB4Unitaire.Enabled = False
        Me.RbtnTB4Unitaire.Location = New System.Drawing.Point(6, 19)
        Me.RbtnTB4Unitaire.Name = "RbtnTB4Unitaire"
        Me.RbtnTB4Unitaire.Size = New System.Drawing.Size(166, 17)
        Me.RbtnTB4Unitaire.TabIndex = 0
        Me.RbtnTB4Unitaire.Text = "Unitaire - Débit EU à rajouter :"
        Me.RbtnTB4Unitaire.UseVisualStyleBackColor = True
        'frmEvacEP
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 613)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmEvacEP"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dimensionnement des installations d'évacuations des eaux pluviales suivant le DT" & _
            "U 60.11 de 1988"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.PanelTb22.ResumeLayout(False)
        Me.PanelTb22.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.PnTb4.ResumeLayout(False)
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GbTb4SurfaceCollecte.ResumeLayout(False)
        Me.GbTb4SurfaceCollecte.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
