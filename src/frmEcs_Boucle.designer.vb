Partial Class frmEcs_Boucle
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEcs_Boucle))
        Me.Tc1 = New System.Windows.Forms.TabControl()
        Me.TbReseauAller = New System.Windows.Forms.TabPage()
        Me.lblNbTronçon = New System.Windows.Forms.Label()
        Me.LblFichierECS = New System.Windows.Forms.Label()
        Me.BtnAppelFichierECS = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BtnHlpRECStherm = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtLambda = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtdT = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Txtep = New System.Windows.Forms.TextBox()
        Me.RbtnPthCalculRes = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtPth = New System.Windows.Forms.TextBox()
        Me.RbtnPthDirectRes = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TxtL = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPdcLocal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblRaccord_Tronçon_Amont = New System.Windows.Forms.Label()
        Me.TxtTrAmont = New System.Windows.Forms.TextBox()
        Me.CbMatière = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CbTuyauterie = New System.Windows.Forms.ComboBox()
        Me.BtnTrPlus = New System.Windows.Forms.Button()
        Me.BtnTrMoins = New System.Windows.Forms.Button()
        Me.LblTronçon = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbReseauRetour = New System.Windows.Forms.TabPage()
        Me.Lbl_NbTronçonBECS = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtLambdaR = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtdTR = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtepR = New System.Windows.Forms.TextBox()
        Me.RbtnPthCalculResR = New System.Windows.Forms.RadioButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtPthR = New System.Windows.Forms.TextBox()
        Me.RbtnPthDirectResR = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtPdcR = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblTronCollAval = New System.Windows.Forms.Label()
        Me.LblTronDistrib = New System.Windows.Forms.Label()
        Me.TxtLR = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtNumAvalR = New System.Windows.Forms.TextBox()
        Me.TxtDistrib = New System.Windows.Forms.TextBox()
        Me.CbMatièreR = New System.Windows.Forms.ComboBox()
        Me.CbTuyauterieR = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.BtnBclPlus = New System.Windows.Forms.Button()
        Me.BtnBclMoins = New System.Windows.Forms.Button()
        Me.LblTronçonR = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TbPdcCommun = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnHlpHMVrd = New System.Windows.Forms.Button()
        Me.BtnHlpHMVC = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtHMVrd = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtHMVC = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnHlpTmECS = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtDtECS = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RbtnOrgColonne = New System.Windows.Forms.RadioButton()
        Me.BtnHlpPositionOrgReglage = New System.Windows.Forms.Button()
        Me.RbtnRecoCSTB = New System.Windows.Forms.RadioButton()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.BtnHlpPdcBoucleECS = New System.Windows.Forms.Button()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TxtClap = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxtPrepECS = New System.Windows.Forms.TextBox()
        Me.TxtPdcVanne = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tbCritDim = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RbtnCar = New System.Windows.Forms.RadioButton()
        Me.RbtnCarNul = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BtnHlpVminBoucle = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtVmin = New System.Windows.Forms.TextBox()
        Me.RbtnVminAutre = New System.Windows.Forms.RadioButton()
        Me.CbVitesse = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.RbtnVminReco = New System.Windows.Forms.RadioButton()
        Me.RbtnVminNul = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TxtDebMin = New System.Windows.Forms.TextBox()
        Me.RbtnDebMinAutre = New System.Windows.Forms.RadioButton()
        Me.CbDebit = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.RbtnDebMinReco = New System.Windows.Forms.RadioButton()
        Me.RbtnDebMinNul = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxtTempProd = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TxtdTboucle = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.RbtnProdRetour = New System.Windows.Forms.RadioButton()
        Me.RbtnProdExut = New System.Windows.Forms.RadioButton()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnZero = New System.Windows.Forms.Button()
        Me.BtnSauvegarde = New System.Windows.Forms.Button()
        Me.BtnFichier = New System.Windows.Forms.Button()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.BtnSupprTrECS = New System.Windows.Forms.Button()
        Me.BtnSupprTrBECS = New System.Windows.Forms.Button()
        Me.Tc1.SuspendLayout()
        Me.TbReseauAller.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TbReseauRetour.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TbPdcCommun.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbCritDim.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tc1
        '
        Me.Tc1.Controls.Add(Me.TbReseauAller)
        Me.Tc1.Controls.Add(Me.TbReseauRetour)
        Me.Tc1.Controls.Add(Me.TbPdcCommun)
        Me.Tc1.Controls.Add(Me.tbCritDim)
        Me.Tc1.Location = New System.Drawing.Point(12, 12)
        Me.Tc1.Name = "Tc1"
        Me.Tc1.SelectedIndex = 0
        Me.Tc1.Size = New System.Drawing.Size(880, 473)
        Me.Tc1.TabIndex = 0
        '
        'TbReseauAller
        '
        Me.TbReseauAller.Controls.Add(Me.BtnSupprTrECS)
        Me.TbReseauAller.Controls.Add(Me.lblNbTronçon)
        Me.TbReseauAller.Controls.Add(Me.LblFichierECS)
        Me.TbReseauAller.Controls.Add(Me.BtnAppelFichierECS)
        Me.TbReseauAller.Controls.Add(Me.GroupBox2)
        Me.TbReseauAller.Controls.Add(Me.TableLayoutPanel2)
        Me.TbReseauAller.Controls.Add(Me.BtnTrPlus)
        Me.TbReseauAller.Controls.Add(Me.BtnTrMoins)
        Me.TbReseauAller.Controls.Add(Me.LblTronçon)
        Me.TbReseauAller.Controls.Add(Me.Label3)
        Me.TbReseauAller.Location = New System.Drawing.Point(4, 22)
        Me.TbReseauAller.Name = "TbReseauAller"
        Me.TbReseauAller.Padding = New System.Windows.Forms.Padding(3)
        Me.TbReseauAller.Size = New System.Drawing.Size(872, 447)
        Me.TbReseauAller.TabIndex = 0
        Me.TbReseauAller.Text = "Réseau de distribution ECS"
        Me.TbReseauAller.UseVisualStyleBackColor = True
        '
        'lblNbTronçon
        '
        Me.lblNbTronçon.AutoSize = True
        Me.lblNbTronçon.Location = New System.Drawing.Point(303, 29)
        Me.lblNbTronçon.Name = "lblNbTronçon"
        Me.lblNbTronçon.Size = New System.Drawing.Size(67, 13)
        Me.lblNbTronçon.TabIndex = 234
        Me.lblNbTronçon.Text = "Nb_Tronçon"
        '
        'LblFichierECS
        '
        Me.LblFichierECS.AutoSize = True
        Me.LblFichierECS.Location = New System.Drawing.Point(556, 104)
        Me.LblFichierECS.Name = "LblFichierECS"
        Me.LblFichierECS.Size = New System.Drawing.Size(90, 13)
        Me.LblFichierECS.TabIndex = 233
        Me.LblFichierECS.Text = "Nom_Fichier_Ecs"
        '
        'BtnAppelFichierECS
        '
        Me.BtnAppelFichierECS.Image = CType(resources.GetObject("BtnAppelFichierECS.Image"), System.Drawing.Image)
        Me.BtnAppelFichierECS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAppelFichierECS.Location = New System.Drawing.Point(559, 24)
        Me.BtnAppelFichierECS.Name = "BtnAppelFichierECS"
        Me.BtnAppelFichierECS.Size = New System.Drawing.Size(137, 57)
        Me.BtnAppelFichierECS.TabIndex = 232
        Me.BtnAppelFichierECS.Text = "      Appel à un fichier       réseau eau chaude sanitaire"
        Me.BtnAppelFichierECS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnAppelFichierECS.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BtnHlpRECStherm)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.TxtLambda)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TxtdT)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Txtep)
        Me.GroupBox2.Controls.Add(Me.RbtnPthCalculRes)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.TxtPth)
        Me.GroupBox2.Controls.Add(Me.RbtnPthDirectRes)
        Me.GroupBox2.Location = New System.Drawing.Point(48, 279)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(648, 100)
        Me.GroupBox2.TabIndex = 231
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Perte thermique :"
        '
        'BtnHlpRECStherm
        '
        Me.BtnHlpRECStherm.AutoSize = True
        Me.BtnHlpRECStherm.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpRECStherm.FlatAppearance.BorderSize = 0
        Me.BtnHlpRECStherm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpRECStherm.Image = CType(resources.GetObject("BtnHlpRECStherm.Image"), System.Drawing.Image)
        Me.BtnHlpRECStherm.Location = New System.Drawing.Point(611, 19)
        Me.BtnHlpRECStherm.Name = "BtnHlpRECStherm"
        Me.BtnHlpRECStherm.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpRECStherm.TabIndex = 243
        Me.BtnHlpRECStherm.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(342, 68)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(48, 13)
        Me.Label38.TabIndex = 242
        Me.Label38.Text = "(W/m°C)"
        '
        'TxtLambda
        '
        Me.TxtLambda.Location = New System.Drawing.Point(280, 65)
        Me.TxtLambda.Name = "TxtLambda"
        Me.TxtLambda.Size = New System.Drawing.Size(56, 20)
        Me.TxtLambda.TabIndex = 236
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(223, 68)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(51, 13)
        Me.Label39.TabIndex = 241
        Me.Label39.Text = "λ isolant :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(610, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 239
        Me.Label4.Text = "(°C)"
        '
        'TxtdT
        '
        Me.TxtdT.Location = New System.Drawing.Point(548, 65)
        Me.TxtdT.Name = "TxtdT"
        Me.TxtdT.Size = New System.Drawing.Size(56, 20)
        Me.TxtdT.TabIndex = 237
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(399, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(143, 13)
        Me.Label5.TabIndex = 238
        Me.Label5.Text = "Température ambiance tube:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(182, 68)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 13)
        Me.Label26.TabIndex = 236
        Me.Label26.Text = "(mm)"
        '
        'Txtep
        '
        Me.Txtep.Location = New System.Drawing.Point(116, 65)
        Me.Txtep.Name = "Txtep"
        Me.Txtep.Size = New System.Drawing.Size(56, 20)
        Me.Txtep.TabIndex = 235
        '
        'RbtnPthCalculRes
        '
        Me.RbtnPthCalculRes.AutoSize = True
        Me.RbtnPthCalculRes.Location = New System.Drawing.Point(15, 66)
        Me.RbtnPthCalculRes.Name = "RbtnPthCalculRes"
        Me.RbtnPthCalculRes.Size = New System.Drawing.Size(99, 17)
        Me.RbtnPthCalculRes.TabIndex = 234
        Me.RbtnPthCalculRes.TabStop = True
        Me.RbtnPthCalculRes.Text = "Par calcul - ep :"
        Me.RbtnPthCalculRes.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(178, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 233
        Me.Label21.Text = "(W/ml)"
        '
        'TxtPth
        '
        Me.TxtPth.Location = New System.Drawing.Point(116, 27)
        Me.TxtPth.Name = "TxtPth"
        Me.TxtPth.Size = New System.Drawing.Size(56, 20)
        Me.TxtPth.TabIndex = 232
        '
        'RbtnPthDirectRes
        '
        Me.RbtnPthDirectRes.AutoSize = True
        Me.RbtnPthDirectRes.Location = New System.Drawing.Point(15, 28)
        Me.RbtnPthDirectRes.Name = "RbtnPthDirectRes"
        Me.RbtnPthDirectRes.Size = New System.Drawing.Size(96, 17)
        Me.RbtnPthDirectRes.TabIndex = 231
        Me.RbtnPthDirectRes.TabStop = True
        Me.RbtnPthDirectRes.Text = "Valeur directe :"
        Me.RbtnPthDirectRes.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TxtL, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtPdcLocal, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblRaccord_Tronçon_Amont, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtTrAmont, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.CbMatière, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label17, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label19, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.CbTuyauterie, 1, 4)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(48, 67)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(336, 165)
        Me.TableLayoutPanel2.TabIndex = 220
        '
        'TxtL
        '
        Me.TxtL.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtL.Location = New System.Drawing.Point(224, 37)
        Me.TxtL.Name = "TxtL"
        Me.TxtL.Size = New System.Drawing.Size(56, 20)
        Me.TxtL.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 13)
        Me.Label6.TabIndex = 209
        Me.Label6.Text = "Pdc ponctuelle (mCE)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPdcLocal
        '
        Me.TxtPdcLocal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtPdcLocal.Location = New System.Drawing.Point(224, 68)
        Me.TxtPdcLocal.Name = "TxtPdcLocal"
        Me.TxtPdcLocal.Size = New System.Drawing.Size(56, 20)
        Me.TxtPdcLocal.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 40)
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
        Me.LblRaccord_Tronçon_Amont.Location = New System.Drawing.Point(4, 9)
        Me.LblRaccord_Tronçon_Amont.Name = "LblRaccord_Tronçon_Amont"
        Me.LblRaccord_Tronçon_Amont.Size = New System.Drawing.Size(153, 13)
        Me.LblRaccord_Tronçon_Amont.TabIndex = 217
        Me.LblRaccord_Tronçon_Amont.Text = "Raccordé au tronçon amont n°"
        Me.LblRaccord_Tronçon_Amont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtTrAmont
        '
        Me.TxtTrAmont.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtTrAmont.Location = New System.Drawing.Point(224, 6)
        Me.TxtTrAmont.Name = "TxtTrAmont"
        Me.TxtTrAmont.Size = New System.Drawing.Size(56, 20)
        Me.TxtTrAmont.TabIndex = 1
        '
        'CbMatière
        '
        Me.CbMatière.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CbMatière.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbMatière.FormattingEnabled = True
        Me.CbMatière.Items.AddRange(New Object() {"Tube en cuivre", "Tube en acier galvanisé", "Tube en PER", "Tube multicouche", "Tube en PVC-C"})
        Me.CbMatière.Location = New System.Drawing.Point(180, 98)
        Me.CbMatière.Name = "CbMatière"
        Me.CbMatière.Size = New System.Drawing.Size(144, 21)
        Me.CbMatière.TabIndex = 216
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(60, 102)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 13)
        Me.Label17.TabIndex = 215
        Me.Label17.Text = "Matière"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(53, 138)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 13)
        Me.Label19.TabIndex = 221
        Me.Label19.Text = "Dimension"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CbTuyauterie
        '
        Me.CbTuyauterie.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CbTuyauterie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTuyauterie.FormattingEnabled = True
        Me.CbTuyauterie.Location = New System.Drawing.Point(181, 134)
        Me.CbTuyauterie.Name = "CbTuyauterie"
        Me.CbTuyauterie.Size = New System.Drawing.Size(142, 21)
        Me.CbTuyauterie.TabIndex = 220
        '
        'BtnTrPlus
        '
        Me.BtnTrPlus.Image = My.Resources.Resources.ARW02RT1
        Me.BtnTrPlus.Location = New System.Drawing.Point(218, 24)
        Me.BtnTrPlus.Name = "BtnTrPlus"
        Me.BtnTrPlus.Size = New System.Drawing.Size(36, 23)
        Me.BtnTrPlus.TabIndex = 219
        Me.ToolTip1.SetToolTip(Me.BtnTrPlus, "Cliquez pour afficher le tronçon suivant")
        Me.BtnTrPlus.UseVisualStyleBackColor = True
        '
        'BtnTrMoins
        '
        Me.BtnTrMoins.Image = My.Resources.Resources.ARW02LT1
        Me.BtnTrMoins.Location = New System.Drawing.Point(171, 24)
        Me.BtnTrMoins.Name = "BtnTrMoins"
        Me.BtnTrMoins.Size = New System.Drawing.Size(36, 23)
        Me.BtnTrMoins.TabIndex = 218
        Me.BtnTrMoins.UseVisualStyleBackColor = True
        '
        'LblTronçon
        '
        Me.LblTronçon.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTronçon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTronçon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTronçon.Location = New System.Drawing.Point(114, 26)
        Me.LblTronçon.Name = "LblTronçon"
        Me.LblTronçon.Size = New System.Drawing.Size(45, 20)
        Me.LblTronçon.TabIndex = 217
        Me.LblTronçon.Text = "1"
        Me.LblTronçon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LblTronçon, "n° du tronçon")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 216
        Me.Label3.Text = "Tronçon n°:"
        '
        'TbReseauRetour
        '
        Me.TbReseauRetour.Controls.Add(Me.BtnSupprTrBECS)
        Me.TbReseauRetour.Controls.Add(Me.Lbl_NbTronçonBECS)
        Me.TbReseauRetour.Controls.Add(Me.GroupBox3)
        Me.TbReseauRetour.Controls.Add(Me.TableLayoutPanel3)
        Me.TbReseauRetour.Controls.Add(Me.BtnBclPlus)
        Me.TbReseauRetour.Controls.Add(Me.BtnBclMoins)
        Me.TbReseauRetour.Controls.Add(Me.LblTronçonR)
        Me.TbReseauRetour.Controls.Add(Me.Label37)
        Me.TbReseauRetour.Location = New System.Drawing.Point(4, 22)
        Me.TbReseauRetour.Name = "TbReseauRetour"
        Me.TbReseauRetour.Size = New System.Drawing.Size(872, 447)
        Me.TbReseauRetour.TabIndex = 2
        Me.TbReseauRetour.Text = "Réseau Boucle ECS"
        Me.TbReseauRetour.UseVisualStyleBackColor = True
        '
        'Lbl_NbTronçonBECS
        '
        Me.Lbl_NbTronçonBECS.AutoSize = True
        Me.Lbl_NbTronçonBECS.Location = New System.Drawing.Point(391, 33)
        Me.Lbl_NbTronçonBECS.Name = "Lbl_NbTronçonBECS"
        Me.Lbl_NbTronçonBECS.Size = New System.Drawing.Size(67, 13)
        Me.Lbl_NbTronçonBECS.TabIndex = 238
        Me.Lbl_NbTronçonBECS.Text = "Nb_Tronçon"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.TxtLambdaR)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.TxtdTR)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.TxtepR)
        Me.GroupBox3.Controls.Add(Me.RbtnPthCalculResR)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.TxtPthR)
        Me.GroupBox3.Controls.Add(Me.RbtnPthDirectResR)
        Me.GroupBox3.Location = New System.Drawing.Point(114, 328)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(648, 95)
        Me.GroupBox3.TabIndex = 237
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Perte thermique :"
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Help
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(611, 19)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 23)
        Me.Button6.TabIndex = 243
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(342, 68)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 13)
        Me.Label24.TabIndex = 242
        Me.Label24.Text = "(W/m°C)"
        '
        'TxtLambdaR
        '
        Me.TxtLambdaR.Location = New System.Drawing.Point(280, 65)
        Me.TxtLambdaR.Name = "TxtLambdaR"
        Me.TxtLambdaR.Size = New System.Drawing.Size(56, 20)
        Me.TxtLambdaR.TabIndex = 236
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(223, 68)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 13)
        Me.Label25.TabIndex = 241
        Me.Label25.Text = "λ isolant :"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(610, 68)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 13)
        Me.Label27.TabIndex = 239
        Me.Label27.Text = "(°C)"
        '
        'TxtdTR
        '
        Me.TxtdTR.Location = New System.Drawing.Point(548, 65)
        Me.TxtdTR.Name = "TxtdTR"
        Me.TxtdTR.Size = New System.Drawing.Size(56, 20)
        Me.TxtdTR.TabIndex = 237
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(399, 68)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(143, 13)
        Me.Label28.TabIndex = 238
        Me.Label28.Text = "Température ambiance tube:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(182, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 13)
        Me.Label29.TabIndex = 236
        Me.Label29.Text = "(mm)"
        '
        'TxtepR
        '
        Me.TxtepR.Location = New System.Drawing.Point(116, 65)
        Me.TxtepR.Name = "TxtepR"
        Me.TxtepR.Size = New System.Drawing.Size(56, 20)
        Me.TxtepR.TabIndex = 235
        '
        'RbtnPthCalculResR
        '
        Me.RbtnPthCalculResR.AutoSize = True
        Me.RbtnPthCalculResR.Location = New System.Drawing.Point(15, 66)
        Me.RbtnPthCalculResR.Name = "RbtnPthCalculResR"
        Me.RbtnPthCalculResR.Size = New System.Drawing.Size(99, 17)
        Me.RbtnPthCalculResR.TabIndex = 234
        Me.RbtnPthCalculResR.TabStop = True
        Me.RbtnPthCalculResR.Text = "Par calcul - ep :"
        Me.RbtnPthCalculResR.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(178, 30)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(39, 13)
        Me.Label30.TabIndex = 233
        Me.Label30.Text = "(W/ml)"
        '
        'TxtPthR
        '
        Me.TxtPthR.Location = New System.Drawing.Point(116, 27)
        Me.TxtPthR.Name = "TxtPthR"
        Me.TxtPthR.Size = New System.Drawing.Size(56, 20)
        Me.TxtPthR.TabIndex = 232
        '
        'RbtnPthDirectResR
        '
        Me.RbtnPthDirectResR.AutoSize = True
        Me.RbtnPthDirectResR.Location = New System.Drawing.Point(15, 28)
        Me.RbtnPthDirectResR.Name = "RbtnPthDirectResR"
        Me.RbtnPthDirectResR.Size = New System.Drawing.Size(96, 17)
        Me.RbtnPthDirectResR.TabIndex = 231
        Me.RbtnPthDirectResR.TabStop = True
        Me.RbtnPthDirectResR.Text = "Valeur directe :"
        Me.RbtnPthDirectResR.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 220.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 219.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label34, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.TxtPdcR, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label32, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblTronCollAval, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LblTronDistrib, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TxtLR, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label31, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.TxtNumAvalR, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TxtDistrib, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.CbMatièreR, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.CbTuyauterieR, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label35, 0, 5)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(114, 89)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 6
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(437, 210)
        Me.TableLayoutPanel3.TabIndex = 236
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(90, 133)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 13)
        Me.Label34.TabIndex = 215
        Me.Label34.Text = "Matière"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPdcR
        '
        Me.TxtPdcR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtPdcR.Location = New System.Drawing.Point(287, 99)
        Me.TxtPdcR.Name = "TxtPdcR"
        Me.TxtPdcR.Size = New System.Drawing.Size(88, 20)
        Me.TxtPdcR.TabIndex = 4
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(47, 71)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(128, 13)
        Me.Label32.TabIndex = 208
        Me.Label32.Text = "Longueur développée (m)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTronCollAval
        '
        Me.lblTronCollAval.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTronCollAval.AutoSize = True
        Me.lblTronCollAval.Location = New System.Drawing.Point(14, 9)
        Me.lblTronCollAval.Name = "lblTronCollAval"
        Me.lblTronCollAval.Size = New System.Drawing.Size(193, 13)
        Me.lblTronCollAval.TabIndex = 217
        Me.lblTronCollAval.Text = "Raccordé au tronçon collecteur aval n°"
        Me.lblTronCollAval.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTronDistrib
        '
        Me.LblTronDistrib.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LblTronDistrib.AutoSize = True
        Me.LblTronDistrib.Location = New System.Drawing.Point(32, 40)
        Me.LblTronDistrib.Name = "LblTronDistrib"
        Me.LblTronDistrib.Size = New System.Drawing.Size(157, 13)
        Me.LblTronDistrib.TabIndex = 224
        Me.LblTronDistrib.Text = "Collecte le tronçon ditributeur n°"
        Me.LblTronDistrib.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtLR
        '
        Me.TxtLR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtLR.Location = New System.Drawing.Point(287, 68)
        Me.TxtLR.Name = "TxtLR"
        Me.TxtLR.Size = New System.Drawing.Size(88, 20)
        Me.TxtLR.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(56, 102)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(109, 13)
        Me.Label31.TabIndex = 209
        Me.Label31.Text = "Pdc ponctuelle (mCE)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtNumAvalR
        '
        Me.TxtNumAvalR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtNumAvalR.Location = New System.Drawing.Point(287, 6)
        Me.TxtNumAvalR.Name = "TxtNumAvalR"
        Me.TxtNumAvalR.Size = New System.Drawing.Size(88, 20)
        Me.TxtNumAvalR.TabIndex = 1
        '
        'TxtDistrib
        '
        Me.TxtDistrib.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TxtDistrib.Location = New System.Drawing.Point(287, 37)
        Me.TxtDistrib.Name = "TxtDistrib"
        Me.TxtDistrib.Size = New System.Drawing.Size(88, 20)
        Me.TxtDistrib.TabIndex = 2
        '
        'CbMatièreR
        '
        Me.CbMatièreR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CbMatièreR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbMatièreR.FormattingEnabled = True
        Me.CbMatièreR.Items.AddRange(New Object() {"Tube en cuivre", "Tube en acier galvanisé", "Tube en PER", "Tube multicouche", "Tube en PVC-C"})
        Me.CbMatièreR.Location = New System.Drawing.Point(262, 129)
        Me.CbMatièreR.Name = "CbMatièreR"
        Me.CbMatièreR.Size = New System.Drawing.Size(138, 21)
        Me.CbMatièreR.TabIndex = 216
        '
        'CbTuyauterieR
        '
        Me.CbTuyauterieR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CbTuyauterieR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbTuyauterieR.FormattingEnabled = True
        Me.CbTuyauterieR.Items.AddRange(New Object() {"Tube en cuivre", "Tube en acier galvanisé", "Tube en PER", "Tube multicouche", "Tube en PVC-C"})
        Me.CbTuyauterieR.Location = New System.Drawing.Point(263, 172)
        Me.CbTuyauterieR.Name = "CbTuyauterieR"
        Me.CbTuyauterieR.Size = New System.Drawing.Size(136, 21)
        Me.CbTuyauterieR.TabIndex = 220
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(74, 176)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(73, 13)
        Me.Label35.TabIndex = 221
        Me.Label35.Text = "Nomenclature"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnBclPlus
        '
        Me.BtnBclPlus.Image = My.Resources.Resources.ARW02RT1
        Me.BtnBclPlus.Location = New System.Drawing.Point(284, 24)
        Me.BtnBclPlus.Name = "BtnBclPlus"
        Me.BtnBclPlus.Size = New System.Drawing.Size(36, 23)
        Me.BtnBclPlus.TabIndex = 235
        Me.ToolTip1.SetToolTip(Me.BtnBclPlus, "Cliquez pour afficher le tronçon suivant")
        Me.BtnBclPlus.UseVisualStyleBackColor = True
        '
        'BtnBclMoins
        '
        Me.BtnBclMoins.Image = My.Resources.Resources.ARW02LT1
        Me.BtnBclMoins.Location = New System.Drawing.Point(237, 24)
        Me.BtnBclMoins.Name = "BtnBclMoins"
        Me.BtnBclMoins.Size = New System.Drawing.Size(36, 23)
        Me.BtnBclMoins.TabIndex = 234
        Me.BtnBclMoins.UseVisualStyleBackColor = True
        '
        'LblTronçonR
        '
        Me.LblTronçonR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTronçonR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTronçonR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTronçonR.Location = New System.Drawing.Point(180, 26)
        Me.LblTronçonR.Name = "LblTronçonR"
        Me.LblTronçonR.Size = New System.Drawing.Size(45, 20)
        Me.LblTronçonR.TabIndex = 233
        Me.LblTronçonR.Text = "1"
        Me.LblTronçonR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LblTronçonR, "n° du tronçon")
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(111, 29)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 13)
        Me.Label37.TabIndex = 232
        Me.Label37.Text = "Tronçon n°:"
        '
        'TbPdcCommun
        '
        Me.TbPdcCommun.Controls.Add(Me.Label13)
        Me.TbPdcCommun.Controls.Add(Me.BtnHlpHMVrd)
        Me.TbPdcCommun.Controls.Add(Me.BtnHlpHMVC)
        Me.TbPdcCommun.Controls.Add(Me.Label11)
        Me.TbPdcCommun.Controls.Add(Me.TxtHMVrd)
        Me.TbPdcCommun.Controls.Add(Me.Label12)
        Me.TbPdcCommun.Controls.Add(Me.Label9)
        Me.TbPdcCommun.Controls.Add(Me.TxtHMVC)
        Me.TbPdcCommun.Controls.Add(Me.Label10)
        Me.TbPdcCommun.Controls.Add(Me.BtnHlpTmECS)
        Me.TbPdcCommun.Controls.Add(Me.Label7)
        Me.TbPdcCommun.Controls.Add(Me.TxtDtECS)
        Me.TbPdcCommun.Controls.Add(Me.Label1)
        Me.TbPdcCommun.Controls.Add(Me.Label2)
        Me.TbPdcCommun.Controls.Add(Me.PictureBox1)
        Me.TbPdcCommun.Controls.Add(Me.RbtnOrgColonne)
        Me.TbPdcCommun.Controls.Add(Me.BtnHlpPositionOrgReglage)
        Me.TbPdcCommun.Controls.Add(Me.RbtnRecoCSTB)
        Me.TbPdcCommun.Controls.Add(Me.Label60)
        Me.TbPdcCommun.Controls.Add(Me.BtnHlpPdcBoucleECS)
        Me.TbPdcCommun.Controls.Add(Me.Label56)
        Me.TbPdcCommun.Controls.Add(Me.TxtClap)
        Me.TbPdcCommun.Controls.Add(Me.Label57)
        Me.TbPdcCommun.Controls.Add(Me.Label55)
        Me.TbPdcCommun.Controls.Add(Me.Label53)
        Me.TbPdcCommun.Controls.Add(Me.TxtPrepECS)
        Me.TbPdcCommun.Controls.Add(Me.TxtPdcVanne)
        Me.TbPdcCommun.Controls.Add(Me.Label54)
        Me.TbPdcCommun.Controls.Add(Me.Label58)
        Me.TbPdcCommun.Controls.Add(Me.Label59)
        Me.TbPdcCommun.Location = New System.Drawing.Point(4, 22)
        Me.TbPdcCommun.Name = "TbPdcCommun"
        Me.TbPdcCommun.Size = New System.Drawing.Size(872, 447)
        Me.TbPdcCommun.TabIndex = 3
        Me.TbPdcCommun.Text = "Données Communes"
        Me.TbPdcCommun.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 181)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(123, 13)
        Me.Label13.TabIndex = 320
        Me.Label13.Text = "Dispositions communes :"
        '
        'BtnHlpHMVrd
        '
        Me.BtnHlpHMVrd.AutoSize = True
        Me.BtnHlpHMVrd.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpHMVrd.FlatAppearance.BorderSize = 0
        Me.BtnHlpHMVrd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHMVrd.Image = CType(resources.GetObject("BtnHlpHMVrd.Image"), System.Drawing.Image)
        Me.BtnHlpHMVrd.Location = New System.Drawing.Point(372, 359)
        Me.BtnHlpHMVrd.Name = "BtnHlpHMVrd"
        Me.BtnHlpHMVrd.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpHMVrd.TabIndex = 319
        Me.BtnHlpHMVrd.UseVisualStyleBackColor = True
        '
        'BtnHlpHMVC
        '
        Me.BtnHlpHMVC.AutoSize = True
        Me.BtnHlpHMVC.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpHMVC.FlatAppearance.BorderSize = 0
        Me.BtnHlpHMVC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpHMVC.Image = CType(resources.GetObject("BtnHlpHMVC.Image"), System.Drawing.Image)
        Me.BtnHlpHMVC.Location = New System.Drawing.Point(372, 334)
        Me.BtnHlpHMVC.Name = "BtnHlpHMVC"
        Me.BtnHlpHMVC.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpHMVC.TabIndex = 318
        Me.BtnHlpHMVC.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(77, 364)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(183, 13)
        Me.Label11.TabIndex = 317
        Me.Label11.Text = "HM vanne réseau le plus défavorisé :"
        '
        'TxtHMVrd
        '
        Me.TxtHMVrd.Location = New System.Drawing.Point(266, 361)
        Me.TxtHMVrd.Name = "TxtHMVrd"
        Me.TxtHMVrd.Size = New System.Drawing.Size(50, 20)
        Me.TxtHMVrd.TabIndex = 316
        Me.ToolTip1.SetToolTip(Me.TxtHMVrd, "Prendre une valeur de base de 0,3 mCE avant calcul")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(322, 364)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 315
        Me.Label12.Text = "(mCE)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 339)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(228, 13)
        Me.Label9.TabIndex = 314
        Me.Label9.Text = "Hauteur manométrique vanne compensatrice  :"
        '
        'TxtHMVC
        '
        Me.TxtHMVC.Location = New System.Drawing.Point(266, 336)
        Me.TxtHMVC.Name = "TxtHMVC"
        Me.TxtHMVC.Size = New System.Drawing.Size(50, 20)
        Me.TxtHMVC.TabIndex = 313
        Me.ToolTip1.SetToolTip(Me.TxtHMVC, "Prendre une valeur de base de 0,3 mCE avant calcul")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(322, 339)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 312
        Me.Label10.Text = "(mCE)"
        '
        'BtnHlpTmECS
        '
        Me.BtnHlpTmECS.AutoSize = True
        Me.BtnHlpTmECS.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpTmECS.FlatAppearance.BorderSize = 0
        Me.BtnHlpTmECS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpTmECS.Image = CType(resources.GetObject("BtnHlpTmECS.Image"), System.Drawing.Image)
        Me.BtnHlpTmECS.Location = New System.Drawing.Point(372, 211)
        Me.BtnHlpTmECS.Name = "BtnHlpTmECS"
        Me.BtnHlpTmECS.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpTmECS.TabIndex = 311
        Me.BtnHlpTmECS.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(101, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 13)
        Me.Label7.TabIndex = 310
        Me.Label7.Text = "Température départ production -"
        '
        'TxtDtECS
        '
        Me.TxtDtECS.Location = New System.Drawing.Point(266, 214)
        Me.TxtDtECS.Name = "TxtDtECS"
        Me.TxtDtECS.Size = New System.Drawing.Size(50, 20)
        Me.TxtDtECS.TabIndex = 309
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(322, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "(°C)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 207)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 38)
        Me.Label2.TabIndex = 307
        Me.Label2.Text = "Température moyenne ECS ="
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(408, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(440, 388)
        Me.PictureBox1.TabIndex = 241
        Me.PictureBox1.TabStop = False
        '
        'RbtnOrgColonne
        '
        Me.RbtnOrgColonne.AutoSize = True
        Me.RbtnOrgColonne.Location = New System.Drawing.Point(13, 400)
        Me.RbtnOrgColonne.Name = "RbtnOrgColonne"
        Me.RbtnOrgColonne.Size = New System.Drawing.Size(196, 17)
        Me.RbtnOrgColonne.TabIndex = 240
        Me.RbtnOrgColonne.TabStop = True
        Me.RbtnOrgColonne.Text = "Uniquement sur colonnes favorisées"
        Me.RbtnOrgColonne.UseVisualStyleBackColor = True
        '
        'BtnHlpPositionOrgReglage
        '
        Me.BtnHlpPositionOrgReglage.AutoSize = True
        Me.BtnHlpPositionOrgReglage.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpPositionOrgReglage.FlatAppearance.BorderSize = 0
        Me.BtnHlpPositionOrgReglage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpPositionOrgReglage.Image = CType(resources.GetObject("BtnHlpPositionOrgReglage.Image"), System.Drawing.Image)
        Me.BtnHlpPositionOrgReglage.Location = New System.Drawing.Point(189, 261)
        Me.BtnHlpPositionOrgReglage.Name = "BtnHlpPositionOrgReglage"
        Me.BtnHlpPositionOrgReglage.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpPositionOrgReglage.TabIndex = 239
        Me.BtnHlpPositionOrgReglage.UseVisualStyleBackColor = True
        '
        'RbtnRecoCSTB
        '
        Me.RbtnRecoCSTB.Location = New System.Drawing.Point(13, 290)
        Me.RbtnRecoCSTB.Name = "RbtnRecoCSTB"
        Me.RbtnRecoCSTB.Size = New System.Drawing.Size(356, 36)
        Me.RbtnRecoCSTB.TabIndex = 237
        Me.RbtnRecoCSTB.TabStop = True
        Me.RbtnRecoCSTB.Text = "Suivant recommandations du guide CSTB 2012 - Maitrise légionelles"
        Me.RbtnRecoCSTB.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(10, 266)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(173, 13)
        Me.Label60.TabIndex = 236
        Me.Label60.Text = "Positionnement organes de réglage"
        '
        'BtnHlpPdcBoucleECS
        '
        Me.BtnHlpPdcBoucleECS.AutoSize = True
        Me.BtnHlpPdcBoucleECS.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpPdcBoucleECS.FlatAppearance.BorderSize = 0
        Me.BtnHlpPdcBoucleECS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpPdcBoucleECS.Image = CType(resources.GetObject("BtnHlpPdcBoucleECS.Image"), System.Drawing.Image)
        Me.BtnHlpPdcBoucleECS.Location = New System.Drawing.Point(251, 11)
        Me.BtnHlpPdcBoucleECS.Name = "BtnHlpPdcBoucleECS"
        Me.BtnHlpPdcBoucleECS.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpPdcBoucleECS.TabIndex = 235
        Me.BtnHlpPdcBoucleECS.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(263, 148)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(35, 13)
        Me.Label56.TabIndex = 234
        Me.Label56.Text = "(mCE)"
        '
        'TxtClap
        '
        Me.TxtClap.Location = New System.Drawing.Point(192, 145)
        Me.TxtClap.Name = "TxtClap"
        Me.TxtClap.Size = New System.Drawing.Size(61, 20)
        Me.TxtClap.TabIndex = 3
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(88, 148)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(98, 13)
        Me.Label57.TabIndex = 233
        Me.Label57.Text = "Clapets anti-retour :"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(263, 99)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(35, 13)
        Me.Label55.TabIndex = 231
        Me.Label55.Text = "(mCE)"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(259, 53)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(35, 13)
        Me.Label53.TabIndex = 230
        Me.Label53.Text = "(mCE)"
        '
        'TxtPrepECS
        '
        Me.TxtPrepECS.Location = New System.Drawing.Point(192, 96)
        Me.TxtPrepECS.Name = "TxtPrepECS"
        Me.TxtPrepECS.Size = New System.Drawing.Size(61, 20)
        Me.TxtPrepECS.TabIndex = 2
        '
        'TxtPdcVanne
        '
        Me.TxtPdcVanne.Location = New System.Drawing.Point(192, 50)
        Me.TxtPdcVanne.Name = "TxtPdcVanne"
        Me.TxtPdcVanne.Size = New System.Drawing.Size(61, 20)
        Me.TxtPdcVanne.TabIndex = 1
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(94, 99)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(92, 13)
        Me.Label54.TabIndex = 229
        Me.Label54.Text = "Préparateur ECS :"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(36, 53)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(150, 13)
        Me.Label58.TabIndex = 227
        Me.Label58.Text = "Robinets - vannes de barrage:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(10, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(235, 13)
        Me.Label59.TabIndex = 225
        Me.Label59.Text = "Pertes de charges communes à tous les réseaux"
        '
        'tbCritDim
        '
        Me.tbCritDim.Controls.Add(Me.GroupBox5)
        Me.tbCritDim.Controls.Add(Me.GroupBox4)
        Me.tbCritDim.Controls.Add(Me.GroupBox6)
        Me.tbCritDim.Controls.Add(Me.GroupBox7)
        Me.tbCritDim.Location = New System.Drawing.Point(4, 22)
        Me.tbCritDim.Name = "tbCritDim"
        Me.tbCritDim.Size = New System.Drawing.Size(872, 447)
        Me.tbCritDim.TabIndex = 4
        Me.tbCritDim.Text = "Critères de dimensionnement"
        Me.tbCritDim.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RbtnCar)
        Me.GroupBox5.Controls.Add(Me.RbtnCarNul)
        Me.GroupBox5.Location = New System.Drawing.Point(421, 199)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(314, 137)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Caractéristiques sur organes de réglage en peids de colonne :"
        '
        'RbtnCar
        '
        Me.RbtnCar.Location = New System.Drawing.Point(16, 68)
        Me.RbtnCar.Name = "RbtnCar"
        Me.RbtnCar.Size = New System.Drawing.Size(284, 46)
        Me.RbtnCar.TabIndex = 2
        Me.RbtnCar.Text = "Distance de passage de particule de 1 mm de diamètre dans organe de réglage"
        Me.RbtnCar.UseVisualStyleBackColor = True
        '
        'RbtnCarNul
        '
        Me.RbtnCarNul.AutoSize = True
        Me.RbtnCarNul.Location = New System.Drawing.Point(16, 30)
        Me.RbtnCarNul.Name = "RbtnCarNul"
        Me.RbtnCarNul.Size = New System.Drawing.Size(75, 17)
        Me.RbtnCarNul.TabIndex = 1
        Me.RbtnCarNul.Text = "Sans objet"
        Me.RbtnCarNul.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BtnHlpVminBoucle)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.TxtVmin)
        Me.GroupBox4.Controls.Add(Me.RbtnVminAutre)
        Me.GroupBox4.Controls.Add(Me.CbVitesse)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.RbtnVminReco)
        Me.GroupBox4.Controls.Add(Me.RbtnVminNul)
        Me.GroupBox4.Location = New System.Drawing.Point(421, 23)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(314, 170)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Vitesse minimale dans les boucles :"
        '
        'BtnHlpVminBoucle
        '
        Me.BtnHlpVminBoucle.AutoSize = True
        Me.BtnHlpVminBoucle.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpVminBoucle.FlatAppearance.BorderSize = 0
        Me.BtnHlpVminBoucle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpVminBoucle.Image = CType(resources.GetObject("BtnHlpVminBoucle.Image"), System.Drawing.Image)
        Me.BtnHlpVminBoucle.Location = New System.Drawing.Point(277, 10)
        Me.BtnHlpVminBoucle.Name = "BtnHlpVminBoucle"
        Me.BtnHlpVminBoucle.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpVminBoucle.TabIndex = 236
        Me.BtnHlpVminBoucle.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(210, 125)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(31, 13)
        Me.Label50.TabIndex = 235
        Me.Label50.Text = "(m/s)"
        '
        'TxtVmin
        '
        Me.TxtVmin.Location = New System.Drawing.Point(148, 122)
        Me.TxtVmin.Name = "TxtVmin"
        Me.TxtVmin.Size = New System.Drawing.Size(56, 20)
        Me.TxtVmin.TabIndex = 234
        '
        'RbtnVminAutre
        '
        Me.RbtnVminAutre.AutoSize = True
        Me.RbtnVminAutre.Location = New System.Drawing.Point(16, 123)
        Me.RbtnVminAutre.Name = "RbtnVminAutre"
        Me.RbtnVminAutre.Size = New System.Drawing.Size(126, 17)
        Me.RbtnVminAutre.TabIndex = 233
        Me.RbtnVminAutre.Text = "Suivant autre valeur :"
        Me.RbtnVminAutre.UseVisualStyleBackColor = True
        '
        'CbVitesse
        '
        Me.CbVitesse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbVitesse.FormattingEnabled = True
        Me.CbVitesse.Items.AddRange(New Object() {"0.20"})
        Me.CbVitesse.Location = New System.Drawing.Point(195, 73)
        Me.CbVitesse.Name = "CbVitesse"
        Me.CbVitesse.Size = New System.Drawing.Size(68, 21)
        Me.CbVitesse.TabIndex = 229
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(269, 76)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(31, 13)
        Me.Label46.TabIndex = 197
        Me.Label46.Text = "(m/s)"
        '
        'RbtnVminReco
        '
        Me.RbtnVminReco.AutoSize = True
        Me.RbtnVminReco.Location = New System.Drawing.Point(16, 74)
        Me.RbtnVminReco.Name = "RbtnVminReco"
        Me.RbtnVminReco.Size = New System.Drawing.Size(179, 17)
        Me.RbtnVminReco.TabIndex = 2
        Me.RbtnVminReco.Text = "Suivant valeurs recommandées :"
        Me.RbtnVminReco.UseVisualStyleBackColor = True
        '
        'RbtnVminNul
        '
        Me.RbtnVminNul.AutoSize = True
        Me.RbtnVminNul.Location = New System.Drawing.Point(16, 30)
        Me.RbtnVminNul.Name = "RbtnVminNul"
        Me.RbtnVminNul.Size = New System.Drawing.Size(75, 17)
        Me.RbtnVminNul.TabIndex = 1
        Me.RbtnVminNul.Text = "Sans objet"
        Me.RbtnVminNul.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.TxtDebMin)
        Me.GroupBox6.Controls.Add(Me.RbtnDebMinAutre)
        Me.GroupBox6.Controls.Add(Me.CbDebit)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.RbtnDebMinReco)
        Me.GroupBox6.Controls.Add(Me.RbtnDebMinNul)
        Me.GroupBox6.Location = New System.Drawing.Point(74, 199)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(306, 137)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Débits minimums dans les boucles :"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(210, 99)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(30, 13)
        Me.Label49.TabIndex = 232
        Me.Label49.Text = "(L/h)"
        '
        'TxtDebMin
        '
        Me.TxtDebMin.Location = New System.Drawing.Point(148, 96)
        Me.TxtDebMin.Name = "TxtDebMin"
        Me.TxtDebMin.Size = New System.Drawing.Size(56, 20)
        Me.TxtDebMin.TabIndex = 231
        '
        'RbtnDebMinAutre
        '
        Me.RbtnDebMinAutre.AutoSize = True
        Me.RbtnDebMinAutre.Location = New System.Drawing.Point(16, 97)
        Me.RbtnDebMinAutre.Name = "RbtnDebMinAutre"
        Me.RbtnDebMinAutre.Size = New System.Drawing.Size(126, 17)
        Me.RbtnDebMinAutre.TabIndex = 230
        Me.RbtnDebMinAutre.Text = "Suivant autre valeur :"
        Me.RbtnDebMinAutre.UseVisualStyleBackColor = True
        '
        'CbDebit
        '
        Me.CbDebit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDebit.FormattingEnabled = True
        Me.CbDebit.Items.AddRange(New Object() {"80", "120"})
        Me.CbDebit.Location = New System.Drawing.Point(195, 62)
        Me.CbDebit.Name = "CbDebit"
        Me.CbDebit.Size = New System.Drawing.Size(68, 21)
        Me.CbDebit.TabIndex = 229
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(269, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(30, 13)
        Me.Label41.TabIndex = 197
        Me.Label41.Text = "(L/h)"
        '
        'RbtnDebMinReco
        '
        Me.RbtnDebMinReco.AutoSize = True
        Me.RbtnDebMinReco.Location = New System.Drawing.Point(16, 63)
        Me.RbtnDebMinReco.Name = "RbtnDebMinReco"
        Me.RbtnDebMinReco.Size = New System.Drawing.Size(179, 17)
        Me.RbtnDebMinReco.TabIndex = 2
        Me.RbtnDebMinReco.Text = "Suivant valeurs recommandées :"
        Me.RbtnDebMinReco.UseVisualStyleBackColor = True
        '
        'RbtnDebMinNul
        '
        Me.RbtnDebMinNul.AutoSize = True
        Me.RbtnDebMinNul.Location = New System.Drawing.Point(16, 30)
        Me.RbtnDebMinNul.Name = "RbtnDebMinNul"
        Me.RbtnDebMinNul.Size = New System.Drawing.Size(75, 17)
        Me.RbtnDebMinNul.TabIndex = 1
        Me.RbtnDebMinNul.Text = "Sans objet"
        Me.RbtnDebMinNul.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.TxtTempProd)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.TxtdTboucle)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.RbtnProdRetour)
        Me.GroupBox7.Controls.Add(Me.RbtnProdExut)
        Me.GroupBox7.Location = New System.Drawing.Point(74, 23)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(306, 170)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Ecart de température :"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(250, 32)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 13)
        Me.Label51.TabIndex = 199
        Me.Label51.Text = "(°C)"
        '
        'TxtTempProd
        '
        Me.TxtTempProd.Location = New System.Drawing.Point(188, 29)
        Me.TxtTempProd.Name = "TxtTempProd"
        Me.TxtTempProd.Size = New System.Drawing.Size(56, 20)
        Me.TxtTempProd.TabIndex = 198
        Me.TxtTempProd.Text = "60"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(23, 32)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(159, 13)
        Me.Label52.TabIndex = 197
        Me.Label52.Text = "Température départ production :"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(250, 127)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(24, 13)
        Me.Label42.TabIndex = 196
        Me.Label42.Text = "(°C)"
        '
        'TxtdTboucle
        '
        Me.TxtdTboucle.Location = New System.Drawing.Point(188, 124)
        Me.TxtdTboucle.Name = "TxtdTboucle"
        Me.TxtdTboucle.Size = New System.Drawing.Size(56, 20)
        Me.TxtdTboucle.TabIndex = 195
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 127)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(172, 13)
        Me.Label43.TabIndex = 194
        Me.Label43.Text = "Ecart température maximal tolérée :"
        '
        'RbtnProdRetour
        '
        Me.RbtnProdRetour.AutoSize = True
        Me.RbtnProdRetour.Checked = True
        Me.RbtnProdRetour.Location = New System.Drawing.Point(13, 94)
        Me.RbtnProdRetour.Name = "RbtnProdRetour"
        Me.RbtnProdRetour.Size = New System.Drawing.Size(195, 17)
        Me.RbtnProdRetour.TabIndex = 1
        Me.RbtnProdRetour.TabStop = True
        Me.RbtnProdRetour.Text = "Entre production et retour de boucle"
        Me.RbtnProdRetour.UseVisualStyleBackColor = True
        '
        'RbtnProdExut
        '
        Me.RbtnProdExut.AutoSize = True
        Me.RbtnProdExut.Enabled = False
        Me.RbtnProdExut.Location = New System.Drawing.Point(13, 59)
        Me.RbtnProdExut.Name = "RbtnProdExut"
        Me.RbtnProdExut.Size = New System.Drawing.Size(226, 17)
        Me.RbtnProdExut.TabIndex = 0
        Me.RbtnProdExut.Text = "Entre production et extrémités de la boucle"
        Me.RbtnProdExut.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(683, 502)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(110, 25)
        Me.BtnEdit.TabIndex = 232
        Me.BtnEdit.Text = "Editer"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnZero
        '
        Me.BtnZero.Image = CType(resources.GetObject("BtnZero.Image"), System.Drawing.Image)
        Me.BtnZero.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnZero.Location = New System.Drawing.Point(16, 502)
        Me.BtnZero.Name = "BtnZero"
        Me.BtnZero.Size = New System.Drawing.Size(110, 25)
        Me.BtnZero.TabIndex = 231
        Me.BtnZero.Text = "Effacer"
        Me.BtnZero.UseVisualStyleBackColor = True
        '
        'BtnSauvegarde
        '
        Me.BtnSauvegarde.Image = CType(resources.GetObject("BtnSauvegarde.Image"), System.Drawing.Image)
        Me.BtnSauvegarde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSauvegarde.Location = New System.Drawing.Point(389, 502)
        Me.BtnSauvegarde.Name = "BtnSauvegarde"
        Me.BtnSauvegarde.Size = New System.Drawing.Size(110, 25)
        Me.BtnSauvegarde.TabIndex = 230
        Me.BtnSauvegarde.Text = "Sauvegarde"
        Me.BtnSauvegarde.UseVisualStyleBackColor = True
        '
        'BtnFichier
        '
        Me.BtnFichier.Image = CType(resources.GetObject("BtnFichier.Image"), System.Drawing.Image)
        Me.BtnFichier.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFichier.Location = New System.Drawing.Point(241, 502)
        Me.BtnFichier.Name = "BtnFichier"
        Me.BtnFichier.Size = New System.Drawing.Size(110, 25)
        Me.BtnFichier.TabIndex = 229
        Me.BtnFichier.Text = "Fichier"
        Me.BtnFichier.UseVisualStyleBackColor = True
        '
        'BtnCalcul
        '
        Me.BtnCalcul.Image = CType(resources.GetObject("BtnCalcul.Image"), System.Drawing.Image)
        Me.BtnCalcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCalcul.Location = New System.Drawing.Point(537, 502)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnCalcul.TabIndex = 228
        Me.BtnCalcul.Text = "Calcul"
        Me.BtnCalcul.UseVisualStyleBackColor = True
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'BtnSupprTrECS
        '
        Me.BtnSupprTrECS.Location = New System.Drawing.Point(553, 138)
        Me.BtnSupprTrECS.Name = "BtnSupprTrECS"
        Me.BtnSupprTrECS.Size = New System.Drawing.Size(143, 23)
        Me.BtnSupprTrECS.TabIndex = 253
        Me.BtnSupprTrECS.Text = "Supprimer ce tronçon"
        Me.BtnSupprTrECS.UseVisualStyleBackColor = True
        '
        'BtnSupprTrBECS
        '
        Me.BtnSupprTrBECS.Location = New System.Drawing.Point(619, 24)
        Me.BtnSupprTrBECS.Name = "BtnSupprTrBECS"
        Me.BtnSupprTrBECS.Size = New System.Drawing.Size(143, 23)
        Me.BtnSupprTrBECS.TabIndex = 254
        Me.BtnSupprTrBECS.Text = "Supprimer ce tronçon"
        Me.BtnSupprTrBECS.UseVisualStyleBackColor = True
        '
        'frmEcs_Boucle
        '
        Me.AcceptButton = Me.BtnCalcul
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(937, 539)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnZero)
        Me.Controls.Add(Me.BtnSauvegarde)
        Me.Controls.Add(Me.BtnFichier)
        Me.Controls.Add(Me.BtnCalcul)
        Me.Controls.Add(Me.Tc1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEcs_Boucle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmEcs_Boucle"
        Me.Tc1.ResumeLayout(False)
        Me.TbReseauAller.ResumeLayout(False)
        Me.TbReseauAller.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TbReseauRetour.ResumeLayout(False)
        Me.TbReseauRetour.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TbPdcCommun.ResumeLayout(False)
        Me.TbPdcCommun.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbCritDim.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
