Partial Class frmReseau_EF_ECS
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReseau_EF_ECS))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tc1 = New System.Windows.Forms.TabControl()
        Me.TbExutoire = New System.Windows.Forms.TabPage()
        Me.lblNbExut = New System.Windows.Forms.Label()
        Me.BtnHlpOnglet_Exutoire = New System.Windows.Forms.Button()
        Me.GbExutMat = New System.Windows.Forms.GroupBox()
        Me.CbExutMat = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.RbtnExutMat_Identique = New System.Windows.Forms.RadioButton()
        Me.RbtnExutMat_Non_Identique = New System.Windows.Forms.RadioButton()
        Me.BtnSuppExutoire = New System.Windows.Forms.Button()
        Me.Btn8Moins = New System.Windows.Forms.Button()
        Me.Nud8 = New System.Windows.Forms.NumericUpDown()
        Me.lblnb8 = New System.Windows.Forms.Label()
        Me.Cb8App = New System.Windows.Forms.ComboBox()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Btn7Plus = New System.Windows.Forms.Button()
        Me.Btn7Moins = New System.Windows.Forms.Button()
        Me.Nud7 = New System.Windows.Forms.NumericUpDown()
        Me.lblnb7 = New System.Windows.Forms.Label()
        Me.Cb7App = New System.Windows.Forms.ComboBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Btn6Plus = New System.Windows.Forms.Button()
        Me.Btn6Moins = New System.Windows.Forms.Button()
        Me.Nud6 = New System.Windows.Forms.NumericUpDown()
        Me.lblnb6 = New System.Windows.Forms.Label()
        Me.Cb6App = New System.Windows.Forms.ComboBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Btn5Plus = New System.Windows.Forms.Button()
        Me.Btn5Moins = New System.Windows.Forms.Button()
        Me.Nud5 = New System.Windows.Forms.NumericUpDown()
        Me.lblnb5 = New System.Windows.Forms.Label()
        Me.Cb5App = New System.Windows.Forms.ComboBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Btn4Plus = New System.Windows.Forms.Button()
        Me.Btn4Moins = New System.Windows.Forms.Button()
        Me.Nud4 = New System.Windows.Forms.NumericUpDown()
        Me.lblnb4 = New System.Windows.Forms.Label()
        Me.Cb4App = New System.Windows.Forms.ComboBox()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Btn3Plus = New System.Windows.Forms.Button()
        Me.Btn3Moins = New System.Windows.Forms.Button()
        Me.Nud3 = New System.Windows.Forms.NumericUpDown()
        Me.lblnb3 = New System.Windows.Forms.Label()
        Me.Cb3App = New System.Windows.Forms.ComboBox()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.Btn2Plus = New System.Windows.Forms.Button()
        Me.Btn2Moins = New System.Windows.Forms.Button()
        Me.Nud2 = New System.Windows.Forms.NumericUpDown()
        Me.lblnb2 = New System.Windows.Forms.Label()
        Me.Cb2App = New System.Windows.Forms.ComboBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Btn1Plus = New System.Windows.Forms.Button()
        Me.Nud1 = New System.Windows.Forms.NumericUpDown()
        Me.lblnb1 = New System.Windows.Forms.Label()
        Me.Cb1App = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnExutPlus = New System.Windows.Forms.Button()
        Me.BtnExutMoins = New System.Windows.Forms.Button()
        Me.LblExut = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TbGeoReseau = New System.Windows.Forms.TabPage()
        Me.BtnSupprTronçon = New System.Windows.Forms.Button()
        Me.lblnbTronçon = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TxtL = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtHp = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblRaccord_Tronçon_Amont = New System.Windows.Forms.Label()
        Me.TxtTrAmont = New System.Windows.Forms.TextBox()
        Me.CbTuyauterie = New System.Windows.Forms.ComboBox()
        Me.ChkbDiam_Impose = New System.Windows.Forms.CheckBox()
        Me.CbMatière = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CbVlim = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtPdcLocal = New System.Windows.Forms.TextBox()
        Me.TxtDebit = New System.Windows.Forms.TextBox()
        Me.ChkbDebit = New System.Windows.Forms.CheckBox()
        Me.BtnHlpDebitImpose = New System.Windows.Forms.Button()
        Me.BtnHlpDiamImpose = New System.Windows.Forms.Button()
        Me.BtnHlpTuyauterie = New System.Windows.Forms.Button()
        Me.BtnHlpVlimit = New System.Windows.Forms.Button()
        Me.BtnHlpHp = New System.Windows.Forms.Button()
        Me.BtnHlpLongDevelop = New System.Windows.Forms.Button()
        Me.GbReseau_Exutoire = New System.Windows.Forms.GroupBox()
        Me.DgvExut = New System.Windows.Forms.DataGridView()
        Me.C2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C3 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.RbtnInstal_Indiv_Plusieurs = New System.Windows.Forms.RadioButton()
        Me.RbtnInstal_Indiv_Aucune = New System.Windows.Forms.RadioButton()
        Me.BtnTrPlus = New System.Windows.Forms.Button()
        Me.BtnTrMoins = New System.Windows.Forms.Button()
        Me.LblTronçon = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbCarReseau = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TxtPresiduel = New System.Windows.Forms.TextBox()
        Me.RbtnPresiduelOui = New System.Windows.Forms.RadioButton()
        Me.RbtnPresiduelNon = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GbCoefSimultDTU = New System.Windows.Forms.GroupBox()
        Me.BtnHlpdtu1988CoefCorrecteur = New System.Windows.Forms.Button()
        Me.BtnHlpCoefCorrecteur = New System.Windows.Forms.Button()
        Me.TxtCoefCorrectAutre = New System.Windows.Forms.TextBox()
        Me.RbtnCoefEcole = New System.Windows.Forms.RadioButton()
        Me.RbtnCoefHotel = New System.Windows.Forms.RadioButton()
        Me.RbtnCoefHabitation = New System.Windows.Forms.RadioButton()
        Me.RbtnCoefSimultAutre = New System.Windows.Forms.RadioButton()
        Me.RbtnCoefSimultDTU = New System.Windows.Forms.RadioButton()
        Me.TbPdcCommun = New System.Windows.Forms.TabPage()
        Me.BtnHlpPdcECEF = New System.Windows.Forms.Button()
        Me.CbPr7 = New System.Windows.Forms.ComboBox()
        Me.TxtPrEntree = New System.Windows.Forms.TextBox()
        Me.RbtnPrEntreeConnu = New System.Windows.Forms.RadioButton()
        Me.RbtnPrEntreeInconnu = New System.Windows.Forms.RadioButton()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.CbPr6 = New System.Windows.Forms.ComboBox()
        Me.CbPr5 = New System.Windows.Forms.ComboBox()
        Me.CbPr4 = New System.Windows.Forms.ComboBox()
        Me.CbPr3 = New System.Windows.Forms.ComboBox()
        Me.CbPr2 = New System.Windows.Forms.ComboBox()
        Me.cbPr1 = New System.Windows.Forms.ComboBox()
        Me.TxtReduc = New System.Windows.Forms.TextBox()
        Me.TxtPrepECS = New System.Windows.Forms.TextBox()
        Me.TxtFiltre = New System.Windows.Forms.TextBox()
        Me.TxtCompteur = New System.Windows.Forms.TextBox()
        Me.TxtDiscon = New System.Windows.Forms.TextBox()
        Me.TxtPdcVanne = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnZero = New System.Windows.Forms.Button()
        Me.BtnSauvegarde = New System.Windows.Forms.Button()
        Me.BtnFichier = New System.Windows.Forms.Button()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Tc1.SuspendLayout()
        Me.TbExutoire.SuspendLayout()
        Me.GbExutMat.SuspendLayout()
        CType(Me.Nud8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbGeoReseau.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GbReseau_Exutoire.SuspendLayout()
        CType(Me.DgvExut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbCarReseau.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GbCoefSimultDTU.SuspendLayout()
        Me.TbPdcCommun.SuspendLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tc1
        '
        Me.Tc1.Controls.Add(Me.TbExutoire)
        Me.Tc1.Controls.Add(Me.TbGeoReseau)
        Me.Tc1.Controls.Add(Me.TbCarReseau)
        Me.Tc1.Controls.Add(Me.TbPdcCommun)
        Me.Tc1.Location = New System.Drawing.Point(12, 12)
        Me.Tc1.Name = "Tc1"
        Me.Tc1.SelectedIndex = 0
        Me.Tc1.Size = New System.Drawing.Size(974, 533)
        Me.Tc1.TabIndex = 0
        '
        'TbExutoire
        '
        Me.TbExutoire.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbExutoire.Controls.Add(Me.lblNbExut)
        Me.TbExutoire.Controls.Add(Me.BtnHlpOnglet_Exutoire)
        Me.TbExutoire.Controls.Add(Me.GbExutMat)
        Me.TbExutoire.Controls.Add(Me.BtnSuppExutoire)
        Me.TbExutoire.Controls.Add(Me.Btn8Moins)
        Me.TbExutoire.Controls.Add(Me.Nud8)
        Me.TbExutoire.Controls.Add(Me.lblnb8)
        Me.TbExutoire.Controls.Add(Me.Cb8App)
        Me.TbExutoire.Controls.Add(Me.Lbl8)
        Me.TbExutoire.Controls.Add(Me.Btn7Plus)
        Me.TbExutoire.Controls.Add(Me.Btn7Moins)
        Me.TbExutoire.Controls.Add(Me.Nud7)
        Me.TbExutoire.Controls.Add(Me.lblnb7)
        Me.TbExutoire.Controls.Add(Me.Cb7App)
        Me.TbExutoire.Controls.Add(Me.Lbl7)
        Me.TbExutoire.Controls.Add(Me.Btn6Plus)
        Me.TbExutoire.Controls.Add(Me.Btn6Moins)
        Me.TbExutoire.Controls.Add(Me.Nud6)
        Me.TbExutoire.Controls.Add(Me.lblnb6)
        Me.TbExutoire.Controls.Add(Me.Cb6App)
        Me.TbExutoire.Controls.Add(Me.Lbl6)
        Me.TbExutoire.Controls.Add(Me.Btn5Plus)
        Me.TbExutoire.Controls.Add(Me.Btn5Moins)
        Me.TbExutoire.Controls.Add(Me.Nud5)
        Me.TbExutoire.Controls.Add(Me.lblnb5)
        Me.TbExutoire.Controls.Add(Me.Cb5App)
        Me.TbExutoire.Controls.Add(Me.Lbl5)
        Me.TbExutoire.Controls.Add(Me.Btn4Plus)
        Me.TbExutoire.Controls.Add(Me.Btn4Moins)
        Me.TbExutoire.Controls.Add(Me.Nud4)
        Me.TbExutoire.Controls.Add(Me.lblnb4)
        Me.TbExutoire.Controls.Add(Me.Cb4App)
        Me.TbExutoire.Controls.Add(Me.Lbl4)
        Me.TbExutoire.Controls.Add(Me.Btn3Plus)
        Me.TbExutoire.Controls.Add(Me.Btn3Moins)
        Me.TbExutoire.Controls.Add(Me.Nud3)
        Me.TbExutoire.Controls.Add(Me.lblnb3)
        Me.TbExutoire.Controls.Add(Me.Cb3App)
        Me.TbExutoire.Controls.Add(Me.lbl3)
        Me.TbExutoire.Controls.Add(Me.Btn2Plus)
        Me.TbExutoire.Controls.Add(Me.Btn2Moins)
        Me.TbExutoire.Controls.Add(Me.Nud2)
        Me.TbExutoire.Controls.Add(Me.lblnb2)
        Me.TbExutoire.Controls.Add(Me.Cb2App)
        Me.TbExutoire.Controls.Add(Me.Lbl2)
        Me.TbExutoire.Controls.Add(Me.Btn1Plus)
        Me.TbExutoire.Controls.Add(Me.Nud1)
        Me.TbExutoire.Controls.Add(Me.lblnb1)
        Me.TbExutoire.Controls.Add(Me.Cb1App)
        Me.TbExutoire.Controls.Add(Me.Label1)
        Me.TbExutoire.Controls.Add(Me.BtnExutPlus)
        Me.TbExutoire.Controls.Add(Me.BtnExutMoins)
        Me.TbExutoire.Controls.Add(Me.LblExut)
        Me.TbExutoire.Controls.Add(Me.Label33)
        Me.TbExutoire.Location = New System.Drawing.Point(4, 22)
        Me.TbExutoire.Name = "TbExutoire"
        Me.TbExutoire.Padding = New System.Windows.Forms.Padding(3)
        Me.TbExutoire.Size = New System.Drawing.Size(966, 507)
        Me.TbExutoire.TabIndex = 0
        Me.TbExutoire.Text = "Exutoires"
        '
        'lblNbExut
        '
        Me.lblNbExut.AutoSize = True
        Me.lblNbExut.Location = New System.Drawing.Point(631, 165)
        Me.lblNbExut.Name = "lblNbExut"
        Me.lblNbExut.Size = New System.Drawing.Size(52, 13)
        Me.lblNbExut.TabIndex = 250
        Me.lblNbExut.Text = "lblNbExut"
        '
        'BtnHlpOnglet_Exutoire
        '
        Me.BtnHlpOnglet_Exutoire.AutoSize = True
        Me.BtnHlpOnglet_Exutoire.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpOnglet_Exutoire.FlatAppearance.BorderSize = 0
        Me.BtnHlpOnglet_Exutoire.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpOnglet_Exutoire.Image = CType(resources.GetObject("BtnHlpOnglet_Exutoire.Image"), System.Drawing.Image)
        Me.BtnHlpOnglet_Exutoire.Location = New System.Drawing.Point(275, 26)
        Me.BtnHlpOnglet_Exutoire.Name = "BtnHlpOnglet_Exutoire"
        Me.BtnHlpOnglet_Exutoire.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpOnglet_Exutoire.TabIndex = 249
        Me.ToolTip1.SetToolTip(Me.BtnHlpOnglet_Exutoire, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpOnglet_Exutoire.UseVisualStyleBackColor = True
        '
        'GbExutMat
        '
        Me.GbExutMat.Controls.Add(Me.CbExutMat)
        Me.GbExutMat.Controls.Add(Me.Button1)
        Me.GbExutMat.Controls.Add(Me.RbtnExutMat_Identique)
        Me.GbExutMat.Controls.Add(Me.RbtnExutMat_Non_Identique)
        Me.GbExutMat.Location = New System.Drawing.Point(634, 27)
        Me.GbExutMat.Name = "GbExutMat"
        Me.GbExutMat.Size = New System.Drawing.Size(317, 125)
        Me.GbExutMat.TabIndex = 230
        Me.GbExutMat.TabStop = False
        Me.GbExutMat.Text = "Modèle de tuyauterie alimentant cet exutoire:"
        '
        'CbExutMat
        '
        Me.CbExutMat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbExutMat.FormattingEnabled = True
        Me.CbExutMat.Items.AddRange(New Object() {"Tube en cuivre", "Tube en acier galvanisé", "Tube en PER", "Tube multicouche", "Tube en PVC-C"})
        Me.CbExutMat.Location = New System.Drawing.Point(36, 93)
        Me.CbExutMat.Name = "CbExutMat"
        Me.CbExutMat.Size = New System.Drawing.Size(233, 21)
        Me.CbExutMat.TabIndex = 249
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Help
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(288, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 248
        Me.ToolTip1.SetToolTip(Me.Button1, "Cliquez sur le bouton pour afficher l'Aide")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RbtnExutMat_Identique
        '
        Me.RbtnExutMat_Identique.AutoSize = True
        Me.RbtnExutMat_Identique.Location = New System.Drawing.Point(15, 63)
        Me.RbtnExutMat_Identique.Name = "RbtnExutMat_Identique"
        Me.RbtnExutMat_Identique.Size = New System.Drawing.Size(268, 17)
        Me.RbtnExutMat_Identique.TabIndex = 1
        Me.RbtnExutMat_Identique.Text = "Tuyauteries identiques pour le même type d'exutoire"
        Me.RbtnExutMat_Identique.UseVisualStyleBackColor = True
        '
        'RbtnExutMat_Non_Identique
        '
        Me.RbtnExutMat_Non_Identique.AutoSize = True
        Me.RbtnExutMat_Non_Identique.Checked = True
        Me.RbtnExutMat_Non_Identique.Location = New System.Drawing.Point(15, 37)
        Me.RbtnExutMat_Non_Identique.Name = "RbtnExutMat_Non_Identique"
        Me.RbtnExutMat_Non_Identique.Size = New System.Drawing.Size(296, 17)
        Me.RbtnExutMat_Non_Identique.TabIndex = 0
        Me.RbtnExutMat_Non_Identique.TabStop = True
        Me.RbtnExutMat_Non_Identique.Text = "Tuyauteries differentes alimentant le même type d'exutoire"
        Me.RbtnExutMat_Non_Identique.UseVisualStyleBackColor = True
        '
        'BtnSuppExutoire
        '
        Me.BtnSuppExutoire.Location = New System.Drawing.Point(447, 27)
        Me.BtnSuppExutoire.Name = "BtnSuppExutoire"
        Me.BtnSuppExutoire.Size = New System.Drawing.Size(143, 23)
        Me.BtnSuppExutoire.TabIndex = 229
        Me.BtnSuppExutoire.Text = "Supprimer cet exutoire"
        Me.BtnSuppExutoire.UseVisualStyleBackColor = True
        '
        'Btn8Moins
        '
        Me.Btn8Moins.Image = My.Resources.Resources.MISC191
        Me.Btn8Moins.Location = New System.Drawing.Point(507, 458)
        Me.Btn8Moins.Name = "Btn8Moins"
        Me.Btn8Moins.Size = New System.Drawing.Size(36, 23)
        Me.Btn8Moins.TabIndex = 228
        Me.ToolTip1.SetToolTip(Me.Btn8Moins, "Cliquez sur ce bouton pour supprimer cet appareil")
        Me.Btn8Moins.UseVisualStyleBackColor = True
        '
        'Nud8
        '
        Me.Nud8.Location = New System.Drawing.Point(457, 460)
        Me.Nud8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud8.Name = "Nud8"
        Me.Nud8.Size = New System.Drawing.Size(37, 20)
        Me.Nud8.TabIndex = 227
        Me.Nud8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblnb8
        '
        Me.lblnb8.AutoSize = True
        Me.lblnb8.Location = New System.Drawing.Point(398, 462)
        Me.lblnb8.Name = "lblnb8"
        Me.lblnb8.Size = New System.Drawing.Size(53, 13)
        Me.lblnb8.TabIndex = 226
        Me.lblnb8.Text = "Nombre : "
        '
        'Cb8App
        '
        Me.Cb8App.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb8App.FormattingEnabled = True
        Me.Cb8App.Items.AddRange(New Object() {"Baignoire", "Bidet", "Douche", "Evier", "Lavabo", "Lave-Linge", "Lave-main", "Lave-vaisselle", "WC avec réservoir de chasse à usage individuel", "WC avec réservoir de chasse à usage collectif", "Timbre d'Office", "Bac à Laver", "Urinoirs à robinet individuel", "Poste d'eau 1/2", "Lavabo collectif (ou assimilé)"})
        Me.Cb8App.Location = New System.Drawing.Point(111, 460)
        Me.Cb8App.Name = "Cb8App"
        Me.Cb8App.Size = New System.Drawing.Size(258, 21)
        Me.Cb8App.TabIndex = 225
        '
        'Lbl8
        '
        Me.Lbl8.AutoSize = True
        Me.Lbl8.Location = New System.Drawing.Point(59, 463)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(51, 13)
        Me.Lbl8.TabIndex = 224
        Me.Lbl8.Text = "Appareil :"
        '
        'Btn7Plus
        '
        Me.Btn7Plus.Image = My.Resources.Resources.MISC181
        Me.Btn7Plus.Location = New System.Drawing.Point(554, 411)
        Me.Btn7Plus.Name = "Btn7Plus"
        Me.Btn7Plus.Size = New System.Drawing.Size(36, 23)
        Me.Btn7Plus.TabIndex = 223
        Me.Btn7Plus.UseVisualStyleBackColor = True
        '
        'Btn7Moins
        '
        Me.Btn7Moins.Image = My.Resources.Resources.MISC191
        Me.Btn7Moins.Location = New System.Drawing.Point(507, 411)
        Me.Btn7Moins.Name = "Btn7Moins"
        Me.Btn7Moins.Size = New System.Drawing.Size(36, 23)
        Me.Btn7Moins.TabIndex = 222
        Me.ToolTip1.SetToolTip(Me.Btn7Moins, "Cliquez sur ce bouton pour supprimer cet appareil")
        Me.Btn7Moins.UseVisualStyleBackColor = True
        '
        'Nud7
        '
        Me.Nud7.Location = New System.Drawing.Point(457, 413)
        Me.Nud7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud7.Name = "Nud7"
        Me.Nud7.Size = New System.Drawing.Size(37, 20)
        Me.Nud7.TabIndex = 221
        Me.Nud7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblnb7
        '
        Me.lblnb7.AutoSize = True
        Me.lblnb7.Location = New System.Drawing.Point(398, 415)
        Me.lblnb7.Name = "lblnb7"
        Me.lblnb7.Size = New System.Drawing.Size(53, 13)
        Me.lblnb7.TabIndex = 220
        Me.lblnb7.Text = "Nombre : "
        '
        'Cb7App
        '
        Me.Cb7App.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb7App.FormattingEnabled = True
        Me.Cb7App.Items.AddRange(New Object() {"Baignoire", "Bidet", "Douche", "Evier", "Lavabo", "Lave-Linge", "Lave-main", "Lave-vaisselle", "WC avec réservoir de chasse à usage individuel", "WC avec réservoir de chasse à usage collectif", "Timbre d'Office", "Bac à Laver", "Urinoirs à robinet individuel", "Poste d'eau 1/2", "Lavabo collectif (ou assimilé)"})
        Me.Cb7App.Location = New System.Drawing.Point(111, 413)
        Me.Cb7App.Name = "Cb7App"
        Me.Cb7App.Size = New System.Drawing.Size(258, 21)
        Me.Cb7App.TabIndex = 219
        '
        'Lbl7
        '
        Me.Lbl7.AutoSize = True
        Me.Lbl7.Location = New System.Drawing.Point(59, 416)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(51, 13)
        Me.Lbl7.TabIndex = 218
        Me.Lbl7.Text = "Appareil :"
        '
        'Btn6Plus
        '
        Me.Btn6Plus.Image = My.Resources.Resources.MISC181
        Me.Btn6Plus.Location = New System.Drawing.Point(554, 351)
        Me.Btn6Plus.Name = "Btn6Plus"
        Me.Btn6Plus.Size = New System.Drawing.Size(36, 23)
        Me.Btn6Plus.TabIndex = 217
        Me.Btn6Plus.UseVisualStyleBackColor = True
        '
        'Btn6Moins
        '
        Me.Btn6Moins.Image = My.Resources.Resources.MISC191
        Me.Btn6Moins.Location = New System.Drawing.Point(507, 351)
        Me.Btn6Moins.Name = "Btn6Moins"
        Me.Btn6Moins.Size = New System.Drawing.Size(36, 23)
        Me.Btn6Moins.TabIndex = 216
        Me.ToolTip1.SetToolTip(Me.Btn6Moins, "Cliquez sur ce bouton pour supprimer cet appareil")
        Me.Btn6Moins.UseVisualStyleBackColor = True
        '
        'Nud6
        '
        Me.Nud6.Location = New System.Drawing.Point(457, 353)
        Me.Nud6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud6.Name = "Nud6"
        Me.Nud6.Size = New System.Drawing.Size(37, 20)
        Me.Nud6.TabIndex = 215
        Me.Nud6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblnb6
        '
        Me.lblnb6.AutoSize = True
        Me.lblnb6.Location = New System.Drawing.Point(398, 355)
        Me.lblnb6.Name = "lblnb6"
        Me.lblnb6.Size = New System.Drawing.Size(53, 13)
        Me.lblnb6.TabIndex = 214
        Me.lblnb6.Text = "Nombre : "
        '
        'Cb6App
        '
        Me.Cb6App.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb6App.FormattingEnabled = True
        Me.Cb6App.Items.AddRange(New Object() {"Baignoire", "Bidet", "Douche", "Evier", "Lavabo", "Lave-Linge", "Lave-main", "Lave-vaisselle", "WC avec réservoir de chasse à usage individuel", "WC avec réservoir de chasse à usage collectif", "Timbre d'Office", "Bac à Laver", "Urinoirs à robinet individuel", "Poste d'eau 1/2", "Lavabo collectif (ou assimilé)"})
        Me.Cb6App.Location = New System.Drawing.Point(111, 353)
        Me.Cb6App.Name = "Cb6App"
        Me.Cb6App.Size = New System.Drawing.Size(258, 21)
        Me.Cb6App.TabIndex = 213
        '
        'Lbl6
        '
        Me.Lbl6.AutoSize = True
        Me.Lbl6.Location = New System.Drawing.Point(59, 356)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(51, 13)
        Me.Lbl6.TabIndex = 212
        Me.Lbl6.Text = "Appareil :"
        '
        'Btn5Plus
        '
        Me.Btn5Plus.Image = My.Resources.Resources.MISC181
        Me.Btn5Plus.Location = New System.Drawing.Point(554, 297)
        Me.Btn5Plus.Name = "Btn5Plus"
        Me.Btn5Plus.Size = New System.Drawing.Size(36, 23)
        Me.Btn5Plus.TabIndex = 211
        Me.Btn5Plus.UseVisualStyleBackColor = True
        '
        'Btn5Moins
        '
        Me.Btn5Moins.Image = My.Resources.Resources.MISC191
        Me.Btn5Moins.Location = New System.Drawing.Point(507, 297)
        Me.Btn5Moins.Name = "Btn5Moins"
        Me.Btn5Moins.Size = New System.Drawing.Size(36, 23)
        Me.Btn5Moins.TabIndex = 210
        Me.ToolTip1.SetToolTip(Me.Btn5Moins, "Cliquez sur ce bouton pour supprimer cet appareil")
        Me.Btn5Moins.UseVisualStyleBackColor = True
        '
        'Nud5
        '
        Me.Nud5.Location = New System.Drawing.Point(457, 299)
        Me.Nud5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud5.Name = "Nud5"
        Me.Nud5.Size = New System.Drawing.Size(37, 20)
        Me.Nud5.TabIndex = 209
        Me.Nud5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblnb5
        '
        Me.lblnb5.AutoSize = True
        Me.lblnb5.Location = New System.Drawing.Point(398, 301)
        Me.lblnb5.Name = "lblnb5"
        Me.lblnb5.Size = New System.Drawing.Size(53, 13)
        Me.lblnb5.TabIndex = 208
        Me.lblnb5.Text = "Nombre : "
        '
        'Cb5App
        '
        Me.Cb5App.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb5App.FormattingEnabled = True
        Me.Cb5App.Items.AddRange(New Object() {"Baignoire", "Bidet", "Douche", "Evier", "Lavabo", "Lave-Linge", "Lave-main", "Lave-vaisselle", "WC avec réservoir de chasse à usage individuel", "WC avec réservoir de chasse à usage collectif", "Timbre d'Office", "Bac à Laver", "Urinoirs à robinet individuel", "Poste d'eau 1/2", "Lavabo collectif (ou assimilé)"})
        Me.Cb5App.Location = New System.Drawing.Point(111, 299)
        Me.Cb5App.Name = "Cb5App"
        Me.Cb5App.Size = New System.Drawing.Size(258, 21)
        Me.Cb5App.TabIndex = 207
        '
        'Lbl5
        '
        Me.Lbl5.AutoSize = True
        Me.Lbl5.Location = New System.Drawing.Point(59, 302)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(51, 13)
        Me.Lbl5.TabIndex = 206
        Me.Lbl5.Text = "Appareil :"
        '
        'Btn4Plus
        '
        Me.Btn4Plus.Image = My.Resources.Resources.MISC181
        Me.Btn4Plus.Location = New System.Drawing.Point(554, 237)
        Me.Btn4Plus.Name = "Btn4Plus"
        Me.Btn4Plus.Size = New System.Drawing.Size(36, 23)
        Me.Btn4Plus.TabIndex = 205
        Me.Btn4Plus.UseVisualStyleBackColor = True
        '
        'Btn4Moins
        '
        Me.Btn4Moins.Image = My.Resources.Resources.MISC191
        Me.Btn4Moins.Location = New System.Drawing.Point(507, 237)
        Me.Btn4Moins.Name = "Btn4Moins"
        Me.Btn4Moins.Size = New System.Drawing.Size(36, 23)
        Me.Btn4Moins.TabIndex = 204
        Me.ToolTip1.SetToolTip(Me.Btn4Moins, "Cliquez sur ce bouton pour supprimer cet appareil")
        Me.Btn4Moins.UseVisualStyleBackColor = True
        '
        'Nud4
        '
        Me.Nud4.Location = New System.Drawing.Point(457, 239)
        Me.Nud4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud4.Name = "Nud4"
        Me.Nud4.Size = New System.Drawing.Size(37, 20)
        Me.Nud4.TabIndex = 203
        Me.Nud4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblnb4
        '
        Me.lblnb4.AutoSize = True
        Me.lblnb4.Location = New System.Drawing.Point(398, 241)
        Me.lblnb4.Name = "lblnb4"
        Me.lblnb4.Size = New System.Drawing.Size(53, 13)
        Me.lblnb4.TabIndex = 202
        Me.lblnb4.Text = "Nombre : "
        '
        'Cb4App
        '
        Me.Cb4App.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb4App.FormattingEnabled = True
        Me.Cb4App.Items.AddRange(New Object() {"Baignoire", "Bidet", "Douche", "Evier", "Lavabo", "Lave-Linge", "Lave-main", "Lave-vaisselle", "WC avec réservoir de chasse à usage individuel", "WC avec réservoir de chasse à usage collectif", "Timbre d'Office", "Bac à Laver", "Urinoirs à robinet individuel", "Poste d'eau 1/2", "Lavabo collectif (ou assimilé)"})
        Me.Cb4App.Location = New System.Drawing.Point(111, 239)
        Me.Cb4App.Name = "Cb4App"
        Me.Cb4App.Size = New System.Drawing.Size(258, 21)
        Me.Cb4App.TabIndex = 201
        '
        'Lbl4
        '
        Me.Lbl4.AutoSize = True
        Me.Lbl4.Location = New System.Drawing.Point(59, 242)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(51, 13)
        Me.Lbl4.TabIndex = 200
        Me.Lbl4.Text = "Appareil :"
        '
        'Btn3Plus
        '
        Me.Btn3Plus.Image = My.Resources.Resources.MISC181
        Me.Btn3Plus.Location = New System.Drawing.Point(554, 189)
        Me.Btn3Plus.Name = "Btn3Plus"
        Me.Btn3Plus.Size = New System.Drawing.Size(36, 23)
        Me.Btn3Plus.TabIndex = 199
        Me.Btn3Plus.UseVisualStyleBackColor = True
        '
        'Btn3Moins
        '
        Me.Btn3Moins.Image = My.Resources.Resources.MISC191
        Me.Btn3Moins.Location = New System.Drawing.Point(507, 189)
        Me.Btn3Moins.Name = "Btn3Moins"
        Me.Btn3Moins.Size = New System.Drawing.Size(36, 23)
        Me.Btn3Moins.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.Btn3Moins, "Cliquez sur ce bouton pour supprimer cet appareil")
        Me.Btn3Moins.UseVisualStyleBackColor = True
        '
        'Nud3
        '
        Me.Nud3.Location = New System.Drawing.Point(457, 191)
        Me.Nud3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud3.Name = "Nud3"
        Me.Nud3.Size = New System.Drawing.Size(37, 20)
        Me.Nud3.TabIndex = 197
        Me.Nud3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblnb3
        '
        Me.lblnb3.AutoSize = True
        Me.lblnb3.Location = New System.Drawing.Point(398, 193)
        Me.lblnb3.Name = "lblnb3"
        Me.lblnb3.Size = New System.Drawing.Size(53, 13)
        Me.lblnb3.TabIndex = 196
        Me.lblnb3.Text = "Nombre : "
        '
        'Cb3App
        '
        Me.Cb3App.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb3App.FormattingEnabled = True
        Me.Cb3App.Items.AddRange(New Object() {"Baignoire", "Bidet", "Douche", "Evier", "Lavabo", "Lave-Linge", "Lave-main", "Lave-vaisselle", "WC avec réservoir de chasse à usage individuel", "WC avec réservoir de chasse à usage collectif", "Timbre d'Office", "Bac à Laver", "Urinoirs à robinet individuel", "Poste d'eau 1/2", "Lavabo collectif (ou assimilé)"})
        Me.Cb3App.Location = New System.Drawing.Point(111, 191)
        Me.Cb3App.Name = "Cb3App"
        Me.Cb3App.Size = New System.Drawing.Size(258, 21)
        Me.Cb3App.TabIndex = 195
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.Location = New System.Drawing.Point(59, 194)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(51, 13)
        Me.lbl3.TabIndex = 194
        Me.lbl3.Text = "Appareil :"
        '
        'Btn2Plus
        '
        Me.Btn2Plus.Image = My.Resources.Resources.MISC181
        Me.Btn2Plus.Location = New System.Drawing.Point(554, 129)
        Me.Btn2Plus.Name = "Btn2Plus"
        Me.Btn2Plus.Size = New System.Drawing.Size(36, 23)
        Me.Btn2Plus.TabIndex = 193
        Me.Btn2Plus.UseVisualStyleBackColor = True
        '
        'Btn2Moins
        '
        Me.Btn2Moins.Image = My.Resources.Resources.MISC191
        Me.Btn2Moins.Location = New System.Drawing.Point(507, 129)
        Me.Btn2Moins.Name = "Btn2Moins"
        Me.Btn2Moins.Size = New System.Drawing.Size(36, 23)
        Me.Btn2Moins.TabIndex = 192
        Me.ToolTip1.SetToolTip(Me.Btn2Moins, "Cliquez sur ce bouton pour supprimer cet appareil")
        Me.Btn2Moins.UseVisualStyleBackColor = True
        '
        'Nud2
        '
        Me.Nud2.Location = New System.Drawing.Point(457, 131)
        Me.Nud2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud2.Name = "Nud2"
        Me.Nud2.Size = New System.Drawing.Size(37, 20)
        Me.Nud2.TabIndex = 191
        Me.Nud2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblnb2
        '
        Me.lblnb2.AutoSize = True
        Me.lblnb2.Location = New System.Drawing.Point(398, 133)
        Me.lblnb2.Name = "lblnb2"
        Me.lblnb2.Size = New System.Drawing.Size(53, 13)
        Me.lblnb2.TabIndex = 190
        Me.lblnb2.Text = "Nombre : "
        '
        'Cb2App
        '
        Me.Cb2App.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb2App.FormattingEnabled = True
        Me.Cb2App.Items.AddRange(New Object() {"Baignoire", "Bidet", "Douche", "Evier", "Lavabo", "Lave-Linge", "Lave-main", "Lave-vaisselle", "WC avec réservoir de chasse à usage individuel", "WC avec réservoir de chasse à usage collectif", "Timbre d'Office", "Bac à Laver", "Urinoirs à robinet individuel", "Poste d'eau 1/2", "Lavabo collectif (ou assimilé)"})
        Me.Cb2App.Location = New System.Drawing.Point(111, 131)
        Me.Cb2App.Name = "Cb2App"
        Me.Cb2App.Size = New System.Drawing.Size(258, 21)
        Me.Cb2App.TabIndex = 189
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Location = New System.Drawing.Point(59, 134)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(51, 13)
        Me.Lbl2.TabIndex = 188
        Me.Lbl2.Text = "Appareil :"
        '
        'Btn1Plus
        '
        Me.Btn1Plus.Image = My.Resources.Resources.MISC181
        Me.Btn1Plus.Location = New System.Drawing.Point(554, 84)
        Me.Btn1Plus.Name = "Btn1Plus"
        Me.Btn1Plus.Size = New System.Drawing.Size(36, 23)
        Me.Btn1Plus.TabIndex = 187
        Me.ToolTip1.SetToolTip(Me.Btn1Plus, "Cliquez sur ce bouton pour afficher un appareil supplémentaire")
        Me.Btn1Plus.UseVisualStyleBackColor = True
        '
        'Nud1
        '
        Me.Nud1.Location = New System.Drawing.Point(457, 83)
        Me.Nud1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Nud1.Name = "Nud1"
        Me.Nud1.Size = New System.Drawing.Size(37, 20)
        Me.Nud1.TabIndex = 185
        Me.Nud1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblnb1
        '
        Me.lblnb1.AutoSize = True
        Me.lblnb1.Location = New System.Drawing.Point(398, 85)
        Me.lblnb1.Name = "lblnb1"
        Me.lblnb1.Size = New System.Drawing.Size(53, 13)
        Me.lblnb1.TabIndex = 184
        Me.lblnb1.Text = "Nombre : "
        '
        'Cb1App
        '
        Me.Cb1App.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb1App.FormattingEnabled = True
        Me.Cb1App.Items.AddRange(New Object() {"Baignoire", "Bidet", "Douche", "Evier", "Lavabo", "Lave-Linge", "Lave-main", "Lave-vaisselle", "WC avec réservoir de chasse à usage individuel", "WC avec réservoir de chasse à usage collectif", "Timbre d'Office", "Bac à Laver", "Urinoirs à robinet individuel", "Poste d'eau 1/2", "Lavabo collectif (ou assimilé)"})
        Me.Cb1App.Location = New System.Drawing.Point(111, 83)
        Me.Cb1App.Name = "Cb1App"
        Me.Cb1App.Size = New System.Drawing.Size(258, 21)
        Me.Cb1App.TabIndex = 183
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(59, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "Appareil :"
        '
        'BtnExutPlus
        '
        Me.BtnExutPlus.Image = CType(resources.GetObject("BtnExutPlus.Image"), System.Drawing.Image)
        Me.BtnExutPlus.Location = New System.Drawing.Point(215, 27)
        Me.BtnExutPlus.Name = "BtnExutPlus"
        Me.BtnExutPlus.Size = New System.Drawing.Size(36, 23)
        Me.BtnExutPlus.TabIndex = 181
        Me.ToolTip1.SetToolTip(Me.BtnExutPlus, "Cliquez pour afficher l'exutoire suivant")
        Me.BtnExutPlus.UseVisualStyleBackColor = True
        '
        'BtnExutMoins
        '
        Me.BtnExutMoins.Image = CType(resources.GetObject("BtnExutMoins.Image"), System.Drawing.Image)
        Me.BtnExutMoins.Location = New System.Drawing.Point(168, 27)
        Me.BtnExutMoins.Name = "BtnExutMoins"
        Me.BtnExutMoins.Size = New System.Drawing.Size(36, 23)
        Me.BtnExutMoins.TabIndex = 180
        Me.BtnExutMoins.UseVisualStyleBackColor = True
        '
        'LblExut
        '
        Me.LblExut.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblExut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblExut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblExut.Location = New System.Drawing.Point(111, 29)
        Me.LblExut.Name = "LblExut"
        Me.LblExut.Size = New System.Drawing.Size(45, 20)
        Me.LblExut.TabIndex = 179
        Me.LblExut.Text = "1"
        Me.LblExut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 13)
        Me.Label33.TabIndex = 178
        Me.Label33.Text = "Exutoire de type n°:"
        '
        'TbGeoReseau
        '
        Me.TbGeoReseau.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbGeoReseau.Controls.Add(Me.BtnSupprTronçon)
        Me.TbGeoReseau.Controls.Add(Me.lblnbTronçon)
        Me.TbGeoReseau.Controls.Add(Me.TableLayoutPanel2)
        Me.TbGeoReseau.Controls.Add(Me.GbReseau_Exutoire)
        Me.TbGeoReseau.Controls.Add(Me.BtnTrPlus)
        Me.TbGeoReseau.Controls.Add(Me.BtnTrMoins)
        Me.TbGeoReseau.Controls.Add(Me.LblTronçon)
        Me.TbGeoReseau.Controls.Add(Me.Label3)
        Me.TbGeoReseau.Location = New System.Drawing.Point(4, 22)
        Me.TbGeoReseau.Name = "TbGeoReseau"
        Me.TbGeoReseau.Padding = New System.Windows.Forms.Padding(3)
        Me.TbGeoReseau.Size = New System.Drawing.Size(966, 507)
        Me.TbGeoReseau.TabIndex = 1
        Me.TbGeoReseau.Text = "Géométrie Réseau"
        '
        'BtnSupprTronçon
        '
        Me.BtnSupprTronçon.Location = New System.Drawing.Point(633, 32)
        Me.BtnSupprTronçon.Name = "BtnSupprTronçon"
        Me.BtnSupprTronçon.Size = New System.Drawing.Size(143, 23)
        Me.BtnSupprTronçon.TabIndex = 252
        Me.BtnSupprTronçon.Text = "Supprimer ce tronçon"
        Me.BtnSupprTronçon.UseVisualStyleBackColor = True
        '
        'lblnbTronçon
        '
        Me.lblnbTronçon.AutoSize = True
        Me.lblnbTronçon.Location = New System.Drawing.Point(289, 27)
        Me.lblnbTronçon.Name = "lblnbTronçon"
        Me.lblnbTronçon.Size = New System.Drawing.Size(69, 13)
        Me.lblnbTronçon.TabIndex = 251
        Me.lblnbTronçon.Text = "lblnbTronçon"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 204.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 204.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TxtL, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtHp, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblRaccord_Tronçon_Amont, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtTrAmont, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.CbTuyauterie, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.ChkbDiam_Impose, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.CbMatière, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label19, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.CbVlim, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtPdcLocal, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtDebit, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.ChkbDebit, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.BtnHlpDebitImpose, 2, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.BtnHlpDiamImpose, 2, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.BtnHlpTuyauterie, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.BtnHlpVlimit, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.BtnHlpHp, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.BtnHlpLongDevelop, 2, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(44, 46)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 8
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(451, 251)
        Me.TableLayoutPanel2.TabIndex = 215
        '
        'TxtL
        '
        Me.TxtL.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtL.Location = New System.Drawing.Point(268, 37)
        Me.TxtL.Name = "TxtL"
        Me.TxtL.Size = New System.Drawing.Size(80, 20)
        Me.TxtL.TabIndex = 2
        Me.TxtL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(38, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 13)
        Me.Label6.TabIndex = 209
        Me.Label6.Text = "Hauteur piézométrique (m)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtHp
        '
        Me.TxtHp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtHp.Location = New System.Drawing.Point(268, 68)
        Me.TxtHp.Name = "TxtHp"
        Me.TxtHp.Size = New System.Drawing.Size(80, 20)
        Me.TxtHp.TabIndex = 3
        Me.TxtHp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(39, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 208
        Me.Label8.Text = "Longueur développée (m)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblRaccord_Tronçon_Amont
        '
        Me.LblRaccord_Tronçon_Amont.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblRaccord_Tronçon_Amont.AutoSize = True
        Me.LblRaccord_Tronçon_Amont.Location = New System.Drawing.Point(26, 9)
        Me.LblRaccord_Tronçon_Amont.Name = "LblRaccord_Tronçon_Amont"
        Me.LblRaccord_Tronçon_Amont.Size = New System.Drawing.Size(153, 13)
        Me.LblRaccord_Tronçon_Amont.TabIndex = 217
        Me.LblRaccord_Tronçon_Amont.Text = "Raccordé au tronçon amont n°"
        Me.LblRaccord_Tronçon_Amont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtTrAmont
        '
        Me.TxtTrAmont.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtTrAmont.Location = New System.Drawing.Point(268, 6)
        Me.TxtTrAmont.Name = "TxtTrAmont"
        Me.TxtTrAmont.Size = New System.Drawing.Size(80, 20)
        Me.TxtTrAmont.TabIndex = 1
        Me.TxtTrAmont.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CbTuyauterie
        '
        Me.CbTuyauterie.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CbTuyauterie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTuyauterie.FormattingEnabled = True
        Me.CbTuyauterie.Location = New System.Drawing.Point(232, 191)
        Me.CbTuyauterie.Name = "CbTuyauterie"
        Me.CbTuyauterie.Size = New System.Drawing.Size(152, 21)
        Me.CbTuyauterie.TabIndex = 7
        '
        'ChkbDiam_Impose
        '
        Me.ChkbDiam_Impose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ChkbDiam_Impose.Location = New System.Drawing.Point(28, 190)
        Me.ChkbDiam_Impose.Name = "ChkbDiam_Impose"
        Me.ChkbDiam_Impose.Size = New System.Drawing.Size(150, 24)
        Me.ChkbDiam_Impose.TabIndex = 219
        Me.ChkbDiam_Impose.Text = "Diamètre interieur imposé"
        Me.ToolTip1.SetToolTip(Me.ChkbDiam_Impose, "Il s'agit du diamètre intérieur de la tuyauterie")
        Me.ChkbDiam_Impose.UseVisualStyleBackColor = True
        '
        'CbMatière
        '
        Me.CbMatière.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CbMatière.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbMatière.FormattingEnabled = True
        Me.CbMatière.Items.AddRange(New Object() {"Tube en cuivre", "Tube en acier galvanisé", "Tube en PER", "Tube multicouche", "Tube en PVC-C"})
        Me.CbMatière.Location = New System.Drawing.Point(232, 160)
        Me.CbMatière.Name = "CbMatière"
        Me.CbMatière.Size = New System.Drawing.Size(152, 21)
        Me.CbMatière.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(82, 164)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 13)
        Me.Label19.TabIndex = 221
        Me.Label19.Text = "Matière"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CbVlim
        '
        Me.CbVlim.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CbVlim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbVlim.FormattingEnabled = True
        Me.CbVlim.Items.AddRange(New Object() {"1,5 m/s", "2   m/s", "Pas de limite"})
        Me.CbVlim.Location = New System.Drawing.Point(232, 129)
        Me.CbVlim.Name = "CbVlim"
        Me.CbVlim.Size = New System.Drawing.Size(152, 21)
        Me.CbVlim.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(54, 133)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 13)
        Me.Label17.TabIndex = 215
        Me.Label17.Text = "Vitesse limite  (m/s)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 13)
        Me.Label2.TabIndex = 223
        Me.Label2.Text = "Perte de charge Locale  (mCE)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPdcLocal
        '
        Me.TxtPdcLocal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtPdcLocal.Location = New System.Drawing.Point(268, 99)
        Me.TxtPdcLocal.Name = "TxtPdcLocal"
        Me.TxtPdcLocal.Size = New System.Drawing.Size(80, 20)
        Me.TxtPdcLocal.TabIndex = 4
        Me.TxtPdcLocal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtDebit
        '
        Me.TxtDebit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtDebit.Enabled = False
        Me.TxtDebit.Location = New System.Drawing.Point(268, 224)
        Me.TxtDebit.Name = "TxtDebit"
        Me.TxtDebit.Size = New System.Drawing.Size(80, 20)
        Me.TxtDebit.TabIndex = 251
        Me.TxtDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ChkbDebit
        '
        Me.ChkbDebit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ChkbDebit.Location = New System.Drawing.Point(28, 222)
        Me.ChkbDebit.Name = "ChkbDebit"
        Me.ChkbDebit.Size = New System.Drawing.Size(150, 24)
        Me.ChkbDebit.TabIndex = 250
        Me.ChkbDebit.Text = "Débit imposé  (L/s)"
        Me.ToolTip1.SetToolTip(Me.ChkbDebit, "Cochez si vous voulez imposé un débit sur ce tronçon")
        Me.ChkbDebit.UseVisualStyleBackColor = True
        '
        'BtnHlpDebitImpose
        '
        Me.BtnHlpDebitImpose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnHlpDebitImpose.AutoSize = True
        Me.BtnHlpDebitImpose.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpDebitImpose.FlatAppearance.BorderSize = 0
        Me.BtnHlpDebitImpose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpDebitImpose.Image = CType(resources.GetObject("BtnHlpDebitImpose.Image"), System.Drawing.Image)
        Me.BtnHlpDebitImpose.Location = New System.Drawing.Point(425, 222)
        Me.BtnHlpDebitImpose.Name = "BtnHlpDebitImpose"
        Me.BtnHlpDebitImpose.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpDebitImpose.TabIndex = 253
        Me.ToolTip1.SetToolTip(Me.BtnHlpDebitImpose, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpDebitImpose.UseVisualStyleBackColor = True
        '
        'BtnHlpDiamImpose
        '
        Me.BtnHlpDiamImpose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnHlpDiamImpose.AutoSize = True
        Me.BtnHlpDiamImpose.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpDiamImpose.FlatAppearance.BorderSize = 0
        Me.BtnHlpDiamImpose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpDiamImpose.Image = CType(resources.GetObject("BtnHlpDiamImpose.Image"), System.Drawing.Image)
        Me.BtnHlpDiamImpose.Location = New System.Drawing.Point(425, 190)
        Me.BtnHlpDiamImpose.Name = "BtnHlpDiamImpose"
        Me.BtnHlpDiamImpose.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpDiamImpose.TabIndex = 252
        Me.ToolTip1.SetToolTip(Me.BtnHlpDiamImpose, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpDiamImpose.UseVisualStyleBackColor = True
        '
        'BtnHlpTuyauterie
        '
        Me.BtnHlpTuyauterie.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnHlpTuyauterie.AutoSize = True
        Me.BtnHlpTuyauterie.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpTuyauterie.FlatAppearance.BorderSize = 0
        Me.BtnHlpTuyauterie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTuyauterie.Image = CType(resources.GetObject("BtnHlpTuyauterie.Image"), System.Drawing.Image)
        Me.BtnHlpTuyauterie.Location = New System.Drawing.Point(425, 159)
        Me.BtnHlpTuyauterie.Name = "BtnHlpTuyauterie"
        Me.BtnHlpTuyauterie.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpTuyauterie.TabIndex = 248
        Me.ToolTip1.SetToolTip(Me.BtnHlpTuyauterie, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpTuyauterie.UseVisualStyleBackColor = True
        '
        'BtnHlpVlimit
        '
        Me.BtnHlpVlimit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnHlpVlimit.AutoSize = True
        Me.BtnHlpVlimit.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpVlimit.FlatAppearance.BorderSize = 0
        Me.BtnHlpVlimit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpVlimit.Image = CType(resources.GetObject("BtnHlpVlimit.Image"), System.Drawing.Image)
        Me.BtnHlpVlimit.Location = New System.Drawing.Point(425, 128)
        Me.BtnHlpVlimit.Name = "BtnHlpVlimit"
        Me.BtnHlpVlimit.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpVlimit.TabIndex = 247
        Me.ToolTip1.SetToolTip(Me.BtnHlpVlimit, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpVlimit.UseVisualStyleBackColor = True
        '
        'BtnHlpHp
        '
        Me.BtnHlpHp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnHlpHp.AutoSize = True
        Me.BtnHlpHp.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpHp.FlatAppearance.BorderSize = 0
        Me.BtnHlpHp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHp.Image = CType(resources.GetObject("BtnHlpHp.Image"), System.Drawing.Image)
        Me.BtnHlpHp.Location = New System.Drawing.Point(425, 66)
        Me.BtnHlpHp.Name = "BtnHlpHp"
        Me.BtnHlpHp.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpHp.TabIndex = 249
        Me.ToolTip1.SetToolTip(Me.BtnHlpHp, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpHp.UseVisualStyleBackColor = True
        '
        'BtnHlpLongDevelop
        '
        Me.BtnHlpLongDevelop.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnHlpLongDevelop.AutoSize = True
        Me.BtnHlpLongDevelop.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpLongDevelop.FlatAppearance.BorderSize = 0
        Me.BtnHlpLongDevelop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpLongDevelop.Image = CType(resources.GetObject("BtnHlpLongDevelop.Image"), System.Drawing.Image)
        Me.BtnHlpLongDevelop.Location = New System.Drawing.Point(425, 35)
        Me.BtnHlpLongDevelop.Name = "BtnHlpLongDevelop"
        Me.BtnHlpLongDevelop.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpLongDevelop.TabIndex = 254
        Me.ToolTip1.SetToolTip(Me.BtnHlpLongDevelop, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpLongDevelop.UseVisualStyleBackColor = True
        '
        'GbReseau_Exutoire
        '
        Me.GbReseau_Exutoire.Controls.Add(Me.DgvExut)
        Me.GbReseau_Exutoire.Controls.Add(Me.RbtnInstal_Indiv_Plusieurs)
        Me.GbReseau_Exutoire.Controls.Add(Me.RbtnInstal_Indiv_Aucune)
        Me.GbReseau_Exutoire.Location = New System.Drawing.Point(44, 315)
        Me.GbReseau_Exutoire.Name = "GbReseau_Exutoire"
        Me.GbReseau_Exutoire.Size = New System.Drawing.Size(565, 186)
        Me.GbReseau_Exutoire.TabIndex = 214
        Me.GbReseau_Exutoire.TabStop = False
        Me.GbReseau_Exutoire.Text = "Installations individuelles - Exutoires :"
        '
        'DgvExut
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvExut.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvExut.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvExut.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C2, Me.C3})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvExut.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvExut.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DgvExut.Location = New System.Drawing.Point(7, 61)
        Me.DgvExut.Name = "DgvExut"
        Me.DgvExut.Size = New System.Drawing.Size(535, 115)
        Me.DgvExut.TabIndex = 203
        '
        'C2
        '
        Me.C2.HeaderText = "Nombre d'exutoire"
        Me.C2.Name = "C2"
        Me.C2.Width = 150
        '
        'C3
        '
        Me.C3.HeaderText = "Matière"
        Me.C3.Items.AddRange(New Object() {"Tube en cuivre", "Tube en acier galvanisé", "Tube en PER", "Tube multicouche", "Tube en PVC-C"})
        Me.C3.Name = "C3"
        Me.C3.Width = 200
        '
        'RbtnInstal_Indiv_Plusieurs
        '
        Me.RbtnInstal_Indiv_Plusieurs.AutoSize = True
        Me.RbtnInstal_Indiv_Plusieurs.Location = New System.Drawing.Point(297, 28)
        Me.RbtnInstal_Indiv_Plusieurs.Name = "RbtnInstal_Indiv_Plusieurs"
        Me.RbtnInstal_Indiv_Plusieurs.Size = New System.Drawing.Size(245, 17)
        Me.RbtnInstal_Indiv_Plusieurs.TabIndex = 202
        Me.RbtnInstal_Indiv_Plusieurs.Text = "Dessert les installations individuelles suivantes:"
        Me.RbtnInstal_Indiv_Plusieurs.UseVisualStyleBackColor = True
        '
        'RbtnInstal_Indiv_Aucune
        '
        Me.RbtnInstal_Indiv_Aucune.AutoSize = True
        Me.RbtnInstal_Indiv_Aucune.Location = New System.Drawing.Point(19, 28)
        Me.RbtnInstal_Indiv_Aucune.Name = "RbtnInstal_Indiv_Aucune"
        Me.RbtnInstal_Indiv_Aucune.Size = New System.Drawing.Size(222, 17)
        Me.RbtnInstal_Indiv_Aucune.TabIndex = 201
        Me.RbtnInstal_Indiv_Aucune.Text = "Ne dessert aucune installation individuelle"
        Me.RbtnInstal_Indiv_Aucune.UseVisualStyleBackColor = True
        '
        'BtnTrPlus
        '
        Me.BtnTrPlus.Image = My.Resources.Resources.ARW02RT1
        Me.BtnTrPlus.Location = New System.Drawing.Point(214, 17)
        Me.BtnTrPlus.Name = "BtnTrPlus"
        Me.BtnTrPlus.Size = New System.Drawing.Size(36, 23)
        Me.BtnTrPlus.TabIndex = 211
        Me.ToolTip1.SetToolTip(Me.BtnTrPlus, "Cliquez pour afficher le tronçon suivant")
        Me.BtnTrPlus.UseVisualStyleBackColor = True
        '
        'BtnTrMoins
        '
        Me.BtnTrMoins.Image = My.Resources.Resources.ARW02LT1
        Me.BtnTrMoins.Location = New System.Drawing.Point(167, 17)
        Me.BtnTrMoins.Name = "BtnTrMoins"
        Me.BtnTrMoins.Size = New System.Drawing.Size(36, 23)
        Me.BtnTrMoins.TabIndex = 210
        Me.BtnTrMoins.UseVisualStyleBackColor = True
        '
        'LblTronçon
        '
        Me.LblTronçon.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTronçon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTronçon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTronçon.Location = New System.Drawing.Point(110, 19)
        Me.LblTronçon.Name = "LblTronçon"
        Me.LblTronçon.Size = New System.Drawing.Size(45, 20)
        Me.LblTronçon.TabIndex = 209
        Me.LblTronçon.Text = "1"
        Me.LblTronçon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(41, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 208
        Me.Label3.Text = "Tronçon n°:"
        '
        'TbCarReseau
        '
        Me.TbCarReseau.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbCarReseau.Controls.Add(Me.GroupBox4)
        Me.TbCarReseau.Controls.Add(Me.GroupBox2)
        Me.TbCarReseau.Controls.Add(Me.GroupBox1)
        Me.TbCarReseau.Location = New System.Drawing.Point(4, 22)
        Me.TbCarReseau.Name = "TbCarReseau"
        Me.TbCarReseau.Size = New System.Drawing.Size(966, 507)
        Me.TbCarReseau.TabIndex = 2
        Me.TbCarReseau.Text = "Caractéristiques du réseau"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Location = New System.Drawing.Point(606, 27)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(344, 182)
        Me.GroupBox4.TabIndex = 192
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Topologie du réseau :"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(28, 84)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(274, 17)
        Me.RadioButton4.TabIndex = 2
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Géographie du réseau suivant modèle colonne à plat"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(28, 42)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(292, 17)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Géographie du réseau suivant modèle colonne montante"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.TxtPresiduel)
        Me.GroupBox2.Controls.Add(Me.RbtnPresiduelOui)
        Me.GroupBox2.Controls.Add(Me.RbtnPresiduelNon)
        Me.GroupBox2.Location = New System.Drawing.Point(26, 211)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(510, 78)
        Me.GroupBox2.TabIndex = 191
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Pression résiduelle :"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "Pression résiduelle sur le circuit le plus défavorisé")
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(179, 44)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(35, 13)
        Me.Label49.TabIndex = 15
        Me.Label49.Text = "(mCE)"
        '
        'TxtPresiduel
        '
        Me.TxtPresiduel.Location = New System.Drawing.Point(117, 41)
        Me.TxtPresiduel.Name = "TxtPresiduel"
        Me.TxtPresiduel.Size = New System.Drawing.Size(56, 20)
        Me.TxtPresiduel.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.TxtPresiduel, "Suivant le DTU 60.11, ce coefficient est pris généralement égal à 1,25")
        '
        'RbtnPresiduelOui
        '
        Me.RbtnPresiduelOui.AutoSize = True
        Me.RbtnPresiduelOui.Location = New System.Drawing.Point(6, 42)
        Me.RbtnPresiduelOui.Name = "RbtnPresiduelOui"
        Me.RbtnPresiduelOui.Size = New System.Drawing.Size(105, 17)
        Me.RbtnPresiduelOui.TabIndex = 13
        Me.RbtnPresiduelOui.Text = "Pression exigée :"
        Me.RbtnPresiduelOui.UseVisualStyleBackColor = True
        '
        'RbtnPresiduelNon
        '
        Me.RbtnPresiduelNon.AutoSize = True
        Me.RbtnPresiduelNon.Checked = True
        Me.RbtnPresiduelNon.Location = New System.Drawing.Point(6, 19)
        Me.RbtnPresiduelNon.Name = "RbtnPresiduelNon"
        Me.RbtnPresiduelNon.Size = New System.Drawing.Size(136, 17)
        Me.RbtnPresiduelNon.TabIndex = 2
        Me.RbtnPresiduelNon.TabStop = True
        Me.RbtnPresiduelNon.Text = "Suivant règlementation "
        Me.ToolTip1.SetToolTip(Me.RbtnPresiduelNon, "(voir formulaire Configuration)")
        Me.RbtnPresiduelNon.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GbCoefSimultDTU)
        Me.GroupBox1.Controls.Add(Me.RbtnCoefSimultAutre)
        Me.GroupBox1.Controls.Add(Me.RbtnCoefSimultDTU)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(574, 145)
        Me.GroupBox1.TabIndex = 188
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Coefficient de simultanéité:"
        '
        'GbCoefSimultDTU
        '
        Me.GbCoefSimultDTU.Controls.Add(Me.BtnHlpdtu1988CoefCorrecteur)
        Me.GbCoefSimultDTU.Controls.Add(Me.BtnHlpCoefCorrecteur)
        Me.GbCoefSimultDTU.Controls.Add(Me.TxtCoefCorrectAutre)
        Me.GbCoefSimultDTU.Controls.Add(Me.RbtnCoefEcole)
        Me.GbCoefSimultDTU.Controls.Add(Me.RbtnCoefHotel)
        Me.GbCoefSimultDTU.Controls.Add(Me.RbtnCoefHabitation)
        Me.GbCoefSimultDTU.Location = New System.Drawing.Point(6, 42)
        Me.GbCoefSimultDTU.Name = "GbCoefSimultDTU"
        Me.GbCoefSimultDTU.Size = New System.Drawing.Size(562, 97)
        Me.GbCoefSimultDTU.TabIndex = 2
        Me.GbCoefSimultDTU.TabStop = False
        Me.GbCoefSimultDTU.Text = "Suivant DTU 60.11:"
        '
        'BtnHlpdtu1988CoefCorrecteur
        '
        Me.BtnHlpdtu1988CoefCorrecteur.AutoSize = True
        Me.BtnHlpdtu1988CoefCorrecteur.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpdtu1988CoefCorrecteur.FlatAppearance.BorderSize = 0
        Me.BtnHlpdtu1988CoefCorrecteur.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpdtu1988CoefCorrecteur.Image = CType(resources.GetObject("BtnHlpdtu1988CoefCorrecteur.Image"), System.Drawing.Image)
        Me.BtnHlpdtu1988CoefCorrecteur.Location = New System.Drawing.Point(254, 62)
        Me.BtnHlpdtu1988CoefCorrecteur.Name = "BtnHlpdtu1988CoefCorrecteur"
        Me.BtnHlpdtu1988CoefCorrecteur.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpdtu1988CoefCorrecteur.TabIndex = 222
        Me.ToolTip1.SetToolTip(Me.BtnHlpdtu1988CoefCorrecteur, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpdtu1988CoefCorrecteur.UseVisualStyleBackColor = True
        '
        'BtnHlpCoefCorrecteur
        '
        Me.BtnHlpCoefCorrecteur.AutoSize = True
        Me.BtnHlpCoefCorrecteur.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpCoefCorrecteur.FlatAppearance.BorderSize = 0
        Me.BtnHlpCoefCorrecteur.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpCoefCorrecteur.Location = New System.Drawing.Point(254, 62)
        Me.BtnHlpCoefCorrecteur.Name = "BtnHlpCoefCorrecteur"
        Me.BtnHlpCoefCorrecteur.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpCoefCorrecteur.TabIndex = 221
        Me.ToolTip1.SetToolTip(Me.BtnHlpCoefCorrecteur, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpCoefCorrecteur.UseVisualStyleBackColor = True
        '
        'TxtCoefCorrectAutre
        '
        Me.TxtCoefCorrectAutre.Location = New System.Drawing.Point(186, 64)
        Me.TxtCoefCorrectAutre.Name = "TxtCoefCorrectAutre"
        Me.TxtCoefCorrectAutre.Size = New System.Drawing.Size(56, 20)
        Me.TxtCoefCorrectAutre.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.TxtCoefCorrectAutre, "Suivant le DTU 60.11, ce coefficient est pris généralement égal à 1,25")
        '
        'RbtnCoefEcole
        '
        Me.RbtnCoefEcole.AutoSize = True
        Me.RbtnCoefEcole.Location = New System.Drawing.Point(6, 65)
        Me.RbtnCoefEcole.Name = "RbtnCoefEcole"
        Me.RbtnCoefEcole.Size = New System.Drawing.Size(175, 17)
        Me.RbtnCoefEcole.TabIndex = 13
        Me.RbtnCoefEcole.TabStop = True
        Me.RbtnCoefEcole.Text = "Autre  -  Coefficient correcteur : "
        Me.ToolTip1.SetToolTip(Me.RbtnCoefEcole, "Ecole internats stades gymnases casernes - Coefficient correcteur")
        Me.RbtnCoefEcole.UseVisualStyleBackColor = True
        '
        'RbtnCoefHotel
        '
        Me.RbtnCoefHotel.AutoSize = True
        Me.RbtnCoefHotel.Location = New System.Drawing.Point(6, 42)
        Me.RbtnCoefHotel.Name = "RbtnCoefHotel"
        Me.RbtnCoefHotel.Size = New System.Drawing.Size(198, 17)
        Me.RbtnCoefHotel.TabIndex = 2
        Me.RbtnCoefHotel.TabStop = True
        Me.RbtnCoefHotel.Text = "Hôtels - Coefficient correcteur :  1,25"
        Me.RbtnCoefHotel.UseVisualStyleBackColor = True
        '
        'RbtnCoefHabitation
        '
        Me.RbtnCoefHabitation.AutoSize = True
        Me.RbtnCoefHabitation.Location = New System.Drawing.Point(6, 19)
        Me.RbtnCoefHabitation.Name = "RbtnCoefHabitation"
        Me.RbtnCoefHabitation.Size = New System.Drawing.Size(527, 17)
        Me.RbtnCoefHabitation.TabIndex = 1
        Me.RbtnCoefHabitation.TabStop = True
        Me.RbtnCoefHabitation.Text = "Habitation, Hôpitaux, Bureaux, Maison de retraite, Foyer de personnes agées - Coef" & _
    "ficient correcteur:  1,00"
        Me.RbtnCoefHabitation.UseVisualStyleBackColor = True
        '
        'RbtnCoefSimultAutre
        '
        Me.RbtnCoefSimultAutre.AutoSize = True
        Me.RbtnCoefSimultAutre.Location = New System.Drawing.Point(279, 19)
        Me.RbtnCoefSimultAutre.Name = "RbtnCoefSimultAutre"
        Me.RbtnCoefSimultAutre.Size = New System.Drawing.Size(50, 17)
        Me.RbtnCoefSimultAutre.TabIndex = 1
        Me.RbtnCoefSimultAutre.TabStop = True
        Me.RbtnCoefSimultAutre.Text = "Autre"
        Me.RbtnCoefSimultAutre.UseVisualStyleBackColor = True
        '
        'RbtnCoefSimultDTU
        '
        Me.RbtnCoefSimultDTU.AutoSize = True
        Me.RbtnCoefSimultDTU.Location = New System.Drawing.Point(18, 19)
        Me.RbtnCoefSimultDTU.Name = "RbtnCoefSimultDTU"
        Me.RbtnCoefSimultDTU.Size = New System.Drawing.Size(218, 17)
        Me.RbtnCoefSimultDTU.TabIndex = 0
        Me.RbtnCoefSimultDTU.TabStop = True
        Me.RbtnCoefSimultDTU.Text = "Etabli suivant DTU 60.11 - Octobre 1988"
        Me.RbtnCoefSimultDTU.UseVisualStyleBackColor = True
        '
        'TbPdcCommun
        '
        Me.TbPdcCommun.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbPdcCommun.Controls.Add(Me.BtnHlpPdcECEF)
        Me.TbPdcCommun.Controls.Add(Me.CbPr7)
        Me.TbPdcCommun.Controls.Add(Me.TxtPrEntree)
        Me.TbPdcCommun.Controls.Add(Me.RbtnPrEntreeConnu)
        Me.TbPdcCommun.Controls.Add(Me.RbtnPrEntreeInconnu)
        Me.TbPdcCommun.Controls.Add(Me.Label37)
        Me.TbPdcCommun.Controls.Add(Me.CbPr6)
        Me.TbPdcCommun.Controls.Add(Me.CbPr5)
        Me.TbPdcCommun.Controls.Add(Me.CbPr4)
        Me.TbPdcCommun.Controls.Add(Me.CbPr3)
        Me.TbPdcCommun.Controls.Add(Me.CbPr2)
        Me.TbPdcCommun.Controls.Add(Me.cbPr1)
        Me.TbPdcCommun.Controls.Add(Me.TxtReduc)
        Me.TbPdcCommun.Controls.Add(Me.TxtPrepECS)
        Me.TbPdcCommun.Controls.Add(Me.TxtFiltre)
        Me.TbPdcCommun.Controls.Add(Me.TxtCompteur)
        Me.TbPdcCommun.Controls.Add(Me.TxtDiscon)
        Me.TbPdcCommun.Controls.Add(Me.TxtPdcVanne)
        Me.TbPdcCommun.Controls.Add(Me.Label36)
        Me.TbPdcCommun.Controls.Add(Me.Label35)
        Me.TbPdcCommun.Controls.Add(Me.Label34)
        Me.TbPdcCommun.Controls.Add(Me.Label32)
        Me.TbPdcCommun.Controls.Add(Me.Label22)
        Me.TbPdcCommun.Controls.Add(Me.Label21)
        Me.TbPdcCommun.Controls.Add(Me.Label5)
        Me.TbPdcCommun.Location = New System.Drawing.Point(4, 22)
        Me.TbPdcCommun.Name = "TbPdcCommun"
        Me.TbPdcCommun.Size = New System.Drawing.Size(966, 507)
        Me.TbPdcCommun.TabIndex = 3
        Me.TbPdcCommun.Text = "Pertes de charge Communes "
        '
        'BtnHlpPdcECEF
        '
        Me.BtnHlpPdcECEF.AutoSize = True
        Me.BtnHlpPdcECEF.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpPdcECEF.FlatAppearance.BorderSize = 0
        Me.BtnHlpPdcECEF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpPdcECEF.Image = CType(resources.GetObject("BtnHlpPdcECEF.Image"), System.Drawing.Image)
        Me.BtnHlpPdcECEF.Location = New System.Drawing.Point(340, 34)
        Me.BtnHlpPdcECEF.Name = "BtnHlpPdcECEF"
        Me.BtnHlpPdcECEF.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpPdcECEF.TabIndex = 245
        Me.ToolTip1.SetToolTip(Me.BtnHlpPdcECEF, "Cliquez sur le bouton pour afficher l'Aide")
        Me.BtnHlpPdcECEF.UseVisualStyleBackColor = True
        '
        'CbPr7
        '
        Me.CbPr7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPr7.FormattingEnabled = True
        Me.CbPr7.Items.AddRange(New Object() {"(daPa)", "(bar)", "(mCE)", "(mmCE)"})
        Me.CbPr7.Location = New System.Drawing.Point(270, 384)
        Me.CbPr7.Name = "CbPr7"
        Me.CbPr7.Size = New System.Drawing.Size(70, 21)
        Me.CbPr7.TabIndex = 244
        Me.CbPr7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CbPr7, "Unité de mesure")
        '
        'TxtPrEntree
        '
        Me.TxtPrEntree.Location = New System.Drawing.Point(183, 384)
        Me.TxtPrEntree.Name = "TxtPrEntree"
        Me.TxtPrEntree.Size = New System.Drawing.Size(61, 20)
        Me.TxtPrEntree.TabIndex = 243
        '
        'RbtnPrEntreeConnu
        '
        Me.RbtnPrEntreeConnu.AutoSize = True
        Me.RbtnPrEntreeConnu.Location = New System.Drawing.Point(104, 385)
        Me.RbtnPrEntreeConnu.Name = "RbtnPrEntreeConnu"
        Me.RbtnPrEntreeConnu.Size = New System.Drawing.Size(66, 17)
        Me.RbtnPrEntreeConnu.TabIndex = 235
        Me.RbtnPrEntreeConnu.TabStop = True
        Me.RbtnPrEntreeConnu.Text = "égale à :"
        Me.RbtnPrEntreeConnu.UseVisualStyleBackColor = True
        '
        'RbtnPrEntreeInconnu
        '
        Me.RbtnPrEntreeInconnu.AutoSize = True
        Me.RbtnPrEntreeInconnu.Location = New System.Drawing.Point(104, 349)
        Me.RbtnPrEntreeInconnu.Name = "RbtnPrEntreeInconnu"
        Me.RbtnPrEntreeInconnu.Size = New System.Drawing.Size(64, 17)
        Me.RbtnPrEntreeInconnu.TabIndex = 234
        Me.RbtnPrEntreeInconnu.TabStop = True
        Me.RbtnPrEntreeInconnu.Text = "Inconnu"
        Me.RbtnPrEntreeInconnu.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(55, 319)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(149, 13)
        Me.Label37.TabIndex = 242
        Me.Label37.Text = "Pression à l'entrée du réseau :"
        '
        'CbPr6
        '
        Me.CbPr6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPr6.FormattingEnabled = True
        Me.CbPr6.Items.AddRange(New Object() {"(daPa)", "(bar)", "(mCE)", "(mmCE)"})
        Me.CbPr6.Location = New System.Drawing.Point(340, 257)
        Me.CbPr6.Name = "CbPr6"
        Me.CbPr6.Size = New System.Drawing.Size(70, 21)
        Me.CbPr6.TabIndex = 241
        Me.CbPr6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CbPr6, "Unité de mesure")
        '
        'CbPr5
        '
        Me.CbPr5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPr5.FormattingEnabled = True
        Me.CbPr5.Items.AddRange(New Object() {"(daPa)", "(bar)", "(mCE)", "(mmCE)"})
        Me.CbPr5.Location = New System.Drawing.Point(340, 213)
        Me.CbPr5.Name = "CbPr5"
        Me.CbPr5.Size = New System.Drawing.Size(70, 21)
        Me.CbPr5.TabIndex = 240
        Me.CbPr5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CbPr5, "Unité de mesure")
        '
        'CbPr4
        '
        Me.CbPr4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPr4.FormattingEnabled = True
        Me.CbPr4.Items.AddRange(New Object() {"(daPa)", "(bar)", "(mCE)", "(mmCE)"})
        Me.CbPr4.Location = New System.Drawing.Point(340, 177)
        Me.CbPr4.Name = "CbPr4"
        Me.CbPr4.Size = New System.Drawing.Size(70, 21)
        Me.CbPr4.TabIndex = 239
        Me.CbPr4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CbPr4, "Unité de mesure")
        '
        'CbPr3
        '
        Me.CbPr3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPr3.FormattingEnabled = True
        Me.CbPr3.Items.AddRange(New Object() {"(daPa)", "(bar)", "(mCE)", "(mmCE)"})
        Me.CbPr3.Location = New System.Drawing.Point(340, 137)
        Me.CbPr3.Name = "CbPr3"
        Me.CbPr3.Size = New System.Drawing.Size(70, 21)
        Me.CbPr3.TabIndex = 238
        Me.CbPr3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CbPr3, "Unité de mesure")
        '
        'CbPr2
        '
        Me.CbPr2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPr2.FormattingEnabled = True
        Me.CbPr2.Items.AddRange(New Object() {"(daPa)", "(bar)", "(mCE)", "(mmCE)"})
        Me.CbPr2.Location = New System.Drawing.Point(340, 104)
        Me.CbPr2.Name = "CbPr2"
        Me.CbPr2.Size = New System.Drawing.Size(70, 21)
        Me.CbPr2.TabIndex = 237
        Me.CbPr2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CbPr2, "Unité de mesure")
        '
        'cbPr1
        '
        Me.cbPr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPr1.FormattingEnabled = True
        Me.cbPr1.Items.AddRange(New Object() {"(daPa)", "(bar)", "(mCE)", "(mmCE)"})
        Me.cbPr1.Location = New System.Drawing.Point(340, 70)
        Me.cbPr1.Name = "cbPr1"
        Me.cbPr1.Size = New System.Drawing.Size(70, 21)
        Me.cbPr1.TabIndex = 236
        Me.cbPr1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cbPr1, "Unité de mesure")
        '
        'TxtReduc
        '
        Me.TxtReduc.Location = New System.Drawing.Point(253, 257)
        Me.TxtReduc.Name = "TxtReduc"
        Me.TxtReduc.Size = New System.Drawing.Size(61, 20)
        Me.TxtReduc.TabIndex = 233
        '
        'TxtPrepECS
        '
        Me.TxtPrepECS.Location = New System.Drawing.Point(253, 213)
        Me.TxtPrepECS.Name = "TxtPrepECS"
        Me.TxtPrepECS.Size = New System.Drawing.Size(61, 20)
        Me.TxtPrepECS.TabIndex = 231
        '
        'TxtFiltre
        '
        Me.TxtFiltre.Location = New System.Drawing.Point(253, 177)
        Me.TxtFiltre.Name = "TxtFiltre"
        Me.TxtFiltre.Size = New System.Drawing.Size(61, 20)
        Me.TxtFiltre.TabIndex = 229
        '
        'TxtCompteur
        '
        Me.TxtCompteur.Location = New System.Drawing.Point(253, 104)
        Me.TxtCompteur.Name = "TxtCompteur"
        Me.TxtCompteur.Size = New System.Drawing.Size(61, 20)
        Me.TxtCompteur.TabIndex = 225
        '
        'TxtDiscon
        '
        Me.TxtDiscon.Location = New System.Drawing.Point(253, 137)
        Me.TxtDiscon.Name = "TxtDiscon"
        Me.TxtDiscon.Size = New System.Drawing.Size(61, 20)
        Me.TxtDiscon.TabIndex = 227
        '
        'TxtPdcVanne
        '
        Me.TxtPdcVanne.Location = New System.Drawing.Point(253, 70)
        Me.TxtPdcVanne.Name = "TxtPdcVanne"
        Me.TxtPdcVanne.Size = New System.Drawing.Size(61, 20)
        Me.TxtPdcVanne.TabIndex = 222
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(168, 260)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(67, 13)
        Me.Label36.TabIndex = 232
        Me.Label36.Text = "Réductions :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(143, 216)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(92, 13)
        Me.Label35.TabIndex = 230
        Me.Label35.Text = "Préparateur ECS :"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(195, 185)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 13)
        Me.Label34.TabIndex = 228
        Me.Label34.Text = "Filtres :"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(153, 140)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(82, 13)
        Me.Label32.TabIndex = 226
        Me.Label32.Text = "Disconnecteur :"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(180, 107)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 13)
        Me.Label22.TabIndex = 224
        Me.Label22.Text = "Compteur:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(85, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 13)
        Me.Label21.TabIndex = 223
        Me.Label21.Text = "Robinets - vannes de barrage:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(55, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(235, 13)
        Me.Label5.TabIndex = 221
        Me.Label5.Text = "Pertes de charges communes à tous les réseaux"
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'BtnEdit
        '
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(872, 551)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(110, 25)
        Me.BtnEdit.TabIndex = 227
        Me.BtnEdit.Text = "Editer"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnZero
        '
        Me.BtnZero.Image = CType(resources.GetObject("BtnZero.Image"), System.Drawing.Image)
        Me.BtnZero.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnZero.Location = New System.Drawing.Point(16, 551)
        Me.BtnZero.Name = "BtnZero"
        Me.BtnZero.Size = New System.Drawing.Size(110, 25)
        Me.BtnZero.TabIndex = 226
        Me.BtnZero.Text = "Effacer"
        Me.BtnZero.UseVisualStyleBackColor = True
        '
        'BtnSauvegarde
        '
        Me.BtnSauvegarde.Image = CType(resources.GetObject("BtnSauvegarde.Image"), System.Drawing.Image)
        Me.BtnSauvegarde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSauvegarde.Location = New System.Drawing.Point(423, 551)
        Me.BtnSauvegarde.Name = "BtnSauvegarde"
        Me.BtnSauvegarde.Size = New System.Drawing.Size(110, 25)
        Me.BtnSauvegarde.TabIndex = 225
        Me.BtnSauvegarde.Text = "Sauvegarde"
        Me.BtnSauvegarde.UseVisualStyleBackColor = True
        '
        'BtnFichier
        '
        Me.BtnFichier.Image = CType(resources.GetObject("BtnFichier.Image"), System.Drawing.Image)
        Me.BtnFichier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFichier.Location = New System.Drawing.Point(275, 551)
        Me.BtnFichier.Name = "BtnFichier"
        Me.BtnFichier.Size = New System.Drawing.Size(110, 25)
        Me.BtnFichier.TabIndex = 224
        Me.BtnFichier.Text = "Fichier"
        Me.BtnFichier.UseVisualStyleBackColor = True
        '
        'BtnCalcul
        '
        Me.BtnCalcul.Image = CType(resources.GetObject("BtnCalcul.Image"), System.Drawing.Image)
        Me.BtnCalcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCalcul.Location = New System.Drawing.Point(726, 551)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnCalcul.TabIndex = 223
        Me.BtnCalcul.Text = "Calcul"
        Me.BtnCalcul.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmReseau_EF_ECS
        '
        Me.AcceptButton = Me.BtnCalcul
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 588)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnZero)
        Me.Controls.Add(Me.BtnSauvegarde)
        Me.Controls.Add(Me.BtnFichier)
        Me.Controls.Add(Me.BtnCalcul)
        Me.Controls.Add(Me.Tc1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReseau_EF_ECS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmReseau_EF_ECS"
        Me.Tc1.ResumeLayout(False)
        Me.TbExutoire.ResumeLayout(False)
        Me.TbExutoire.PerformLayout()
        Me.GbExutMat.ResumeLayout(False)
        Me.GbExutMat.PerformLayout()
        CType(Me.Nud8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbGeoReseau.ResumeLayout(False)
        Me.TbGeoReseau.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GbReseau_Exutoire.ResumeLayout(False)
        Me.GbReseau_Exutoire.PerformLayout()
        CType(Me.DgvExut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbCarReseau.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GbCoefSimultDTU.ResumeLayout(False)
        Me.GbCoefSimultDTU.PerformLayout()
        Me.TbPdcCommun.ResumeLayout(False)
        Me.TbPdcCommun.PerformLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
