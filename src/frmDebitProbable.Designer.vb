<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebitProbable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebitProbable))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnEFEdit = New System.Windows.Forms.Button()
        Me.BtnEFdebit = New System.Windows.Forms.Button()
        Me.NudWCcollectif = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnHlpEFSDebProb = New System.Windows.Forms.Button()
        Me.ChkbDebProbEF = New System.Windows.Forms.CheckBox()
        Me.Lblmm = New System.Windows.Forms.Label()
        Me.LblDiamEF = New System.Windows.Forms.Label()
        Me.LblCalDiam = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.LblDebEFPond = New System.Windows.Forms.Label()
        Me.lblDebitEFSPond = New System.Windows.Forms.Label()
        Me.GbCoefSimultDTU = New System.Windows.Forms.GroupBox()
        Me.TxtCoefCorrectEcole = New System.Windows.Forms.TextBox()
        Me.RbtnCoefEcole = New System.Windows.Forms.RadioButton()
        Me.TxtCoefCorrectHotel = New System.Windows.Forms.TextBox()
        Me.RbtnCoefHotel = New System.Windows.Forms.RadioButton()
        Me.RbtnCoefHabitation = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.lblDebitEFS = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NudVaisselle = New System.Windows.Forms.NumericUpDown()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.NudLinge = New System.Windows.Forms.NumericUpDown()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.NudBac = New System.Windows.Forms.NumericUpDown()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.NudUrinoirRobinet = New System.Windows.Forms.NumericUpDown()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.NudUrinoirSiphon = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.NudRob3_4 = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.NudRob1_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.NudDivers1 = New System.Windows.Forms.NumericUpDown()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.NudBidet = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.NudLavaboColl = New System.Windows.Forms.NumericUpDown()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.NudDistrib = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.NudFontaine = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NudDialyse = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.NudVidoirMural = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.NudVidoirHop = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NudAuge = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.NudWCrobinet = New System.Windows.Forms.NumericUpDown()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.NudLavebassin = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.NudLavemain = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NudWC = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NudDouche = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NudBaignoire = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NudLavabo = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NudEvier = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnECSEdit = New System.Windows.Forms.Button()
        Me.BtnECDebit = New System.Windows.Forms.Button()
        Me.BtnHlpECSDebProb = New System.Windows.Forms.Button()
        Me.ChkbDebProbEC = New System.Windows.Forms.CheckBox()
        Me.LblmmEC = New System.Windows.Forms.Label()
        Me.LblDiamEC = New System.Windows.Forms.Label()
        Me.LblCalDiamEC = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblDebECPond = New System.Windows.Forms.Label()
        Me.LblECPond = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtCoefCorrectEcoleEC = New System.Windows.Forms.TextBox()
        Me.RbtnCoefEcoleEC = New System.Windows.Forms.RadioButton()
        Me.TxtCoefCorrectHotelEC = New System.Windows.Forms.TextBox()
        Me.RbtnCoefHotelEC = New System.Windows.Forms.RadioButton()
        Me.RbtnCoefHabitationEC = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnCalculEC = New System.Windows.Forms.Button()
        Me.LblEC = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NudVaisselleEC = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NudLingeEC = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NudBacEC = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NudPoste34EC = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NudPoste12EC = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.NudAutreEC = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.NudBidetEC = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.NudLavaboCollEC = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.NudBoissonEC = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.NudDialyseEC = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.NudAugeEC = New System.Windows.Forms.NumericUpDown()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.NudLavebassinEC = New System.Windows.Forms.NumericUpDown()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.NudLavemainEC = New System.Windows.Forms.NumericUpDown()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.NudDoucheEC = New System.Windows.Forms.NumericUpDown()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.NudBaignoireEC = New System.Windows.Forms.NumericUpDown()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.NudLavaboEC = New System.Windows.Forms.NumericUpDown()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.NudEvierEC = New System.Windows.Forms.NumericUpDown()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NudWCcollectif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbCoefSimultDTU.SuspendLayout()
        CType(Me.NudVaisselle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLinge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudBac, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudUrinoirRobinet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudUrinoirSiphon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudRob3_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudRob1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudDivers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudBidet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLavaboColl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudDistrib, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudFontaine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudDialyse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudVidoirMural, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudVidoirHop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudAuge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudWCrobinet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLavebassin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLavemain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudWC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudDouche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudBaignoire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLavabo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudEvier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NudVaisselleEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLingeEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudBacEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudPoste34EC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudPoste12EC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudAutreEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudBidetEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLavaboCollEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudBoissonEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudDialyseEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudAugeEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLavebassinEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLavemainEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudDoucheEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudBaignoireEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLavaboEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudEvierEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1052, 462)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.BtnEFEdit)
        Me.TabPage1.Controls.Add(Me.BtnEFdebit)
        Me.TabPage1.Controls.Add(Me.NudWCcollectif)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.BtnHlpEFSDebProb)
        Me.TabPage1.Controls.Add(Me.ChkbDebProbEF)
        Me.TabPage1.Controls.Add(Me.Lblmm)
        Me.TabPage1.Controls.Add(Me.LblDiamEF)
        Me.TabPage1.Controls.Add(Me.LblCalDiam)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.LblDebEFPond)
        Me.TabPage1.Controls.Add(Me.lblDebitEFSPond)
        Me.TabPage1.Controls.Add(Me.GbCoefSimultDTU)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.BtnCalcul)
        Me.TabPage1.Controls.Add(Me.lblDebitEFS)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.NudVaisselle)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.NudLinge)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.NudBac)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.NudUrinoirRobinet)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.NudUrinoirSiphon)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.NudRob3_4)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.NudRob1_2)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.NudDivers1)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.NudBidet)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.NudLavaboColl)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.NudDistrib)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.NudFontaine)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.NudDialyse)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.NudVidoirMural)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.NudVidoirHop)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.NudAuge)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.NudWCrobinet)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.NudLavebassin)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.NudLavemain)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.NudWC)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.NudDouche)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.NudBaignoire)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.NudLavabo)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.NudEvier)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1044, 436)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Eau froide sanitaire"
        '
        'BtnEFEdit
        '
        Me.BtnEFEdit.Image = CType(resources.GetObject("BtnEFEdit.Image"), System.Drawing.Image)
        Me.BtnEFEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEFEdit.Location = New System.Drawing.Point(910, 385)
        Me.BtnEFEdit.Name = "BtnEFEdit"
        Me.BtnEFEdit.Size = New System.Drawing.Size(128, 33)
        Me.BtnEFEdit.TabIndex = 307
        Me.BtnEFEdit.Text = "Editer"
        Me.BtnEFEdit.UseVisualStyleBackColor = True
        '
        'BtnEFdebit
        '
        Me.BtnEFdebit.Location = New System.Drawing.Point(910, 310)
        Me.BtnEFdebit.Name = "BtnEFdebit"
        Me.BtnEFdebit.Size = New System.Drawing.Size(128, 40)
        Me.BtnEFdebit.TabIndex = 306
        Me.BtnEFdebit.Text = "Calculette débit vitesse"
        Me.BtnEFdebit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnEFdebit.UseVisualStyleBackColor = True
        '
        'NudWCcollectif
        '
        Me.NudWCcollectif.Location = New System.Drawing.Point(264, 254)
        Me.NudWCcollectif.Name = "NudWCcollectif"
        Me.NudWCcollectif.Size = New System.Drawing.Size(37, 20)
        Me.NudWCcollectif.TabIndex = 305
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(21, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(237, 13)
        Me.Label10.TabIndex = 304
        Me.Label10.Text = "WC avec réservoir de chasse Collectif - nombre :"
        '
        'BtnHlpEFSDebProb
        '
        Me.BtnHlpEFSDebProb.AutoSize = True
        Me.BtnHlpEFSDebProb.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpEFSDebProb.FlatAppearance.BorderSize = 0
        Me.BtnHlpEFSDebProb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpEFSDebProb.Image = CType(resources.GetObject("BtnHlpEFSDebProb.Image"), System.Drawing.Image)
        Me.BtnHlpEFSDebProb.Location = New System.Drawing.Point(879, 131)
        Me.BtnHlpEFSDebProb.Name = "BtnHlpEFSDebProb"
        Me.BtnHlpEFSDebProb.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpEFSDebProb.TabIndex = 303
        Me.BtnHlpEFSDebProb.UseVisualStyleBackColor = True
        '
        'ChkbDebProbEF
        '
        Me.ChkbDebProbEF.AutoSize = True
        Me.ChkbDebProbEF.Location = New System.Drawing.Point(732, 136)
        Me.ChkbDebProbEF.Name = "ChkbDebProbEF"
        Me.ChkbDebProbEF.Size = New System.Drawing.Size(126, 17)
        Me.ChkbDebProbEF.TabIndex = 302
        Me.ChkbDebProbEF.Text = "Forcer débit probable"
        Me.ChkbDebProbEF.UseVisualStyleBackColor = True
        '
        'Lblmm
        '
        Me.Lblmm.AutoSize = True
        Me.Lblmm.Location = New System.Drawing.Point(864, 324)
        Me.Lblmm.Name = "Lblmm"
        Me.Lblmm.Size = New System.Drawing.Size(29, 13)
        Me.Lblmm.TabIndex = 298
        Me.Lblmm.Text = "(mm)"
        '
        'LblDiamEF
        '
        Me.LblDiamEF.BackColor = System.Drawing.Color.LightGray
        Me.LblDiamEF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDiamEF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiamEF.Location = New System.Drawing.Point(795, 316)
        Me.LblDiamEF.Name = "LblDiamEF"
        Me.LblDiamEF.Size = New System.Drawing.Size(63, 30)
        Me.LblDiamEF.TabIndex = 297
        Me.LblDiamEF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCalDiam
        '
        Me.LblCalDiam.AutoSize = True
        Me.LblCalDiam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCalDiam.Location = New System.Drawing.Point(593, 324)
        Me.LblCalDiam.Name = "LblCalDiam"
        Me.LblCalDiam.Size = New System.Drawing.Size(196, 16)
        Me.LblCalDiam.TabIndex = 296
        Me.LblCalDiam.Text = "Diamètre minimal intérieur :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(593, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(83, 16)
        Me.Label37.TabIndex = 295
        Me.Label37.Text = "Débit brut :"
        '
        'LblDebEFPond
        '
        Me.LblDebEFPond.AutoSize = True
        Me.LblDebEFPond.Location = New System.Drawing.Point(664, 282)
        Me.LblDebEFPond.Name = "LblDebEFPond"
        Me.LblDebEFPond.Size = New System.Drawing.Size(29, 13)
        Me.LblDebEFPond.TabIndex = 235
        Me.LblDebEFPond.Text = "(L/s)"
        '
        'lblDebitEFSPond
        '
        Me.lblDebitEFSPond.BackColor = System.Drawing.Color.LightGray
        Me.lblDebitEFSPond.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDebitEFSPond.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitEFSPond.Location = New System.Drawing.Point(595, 274)
        Me.lblDebitEFSPond.Name = "lblDebitEFSPond"
        Me.lblDebitEFSPond.Size = New System.Drawing.Size(63, 30)
        Me.lblDebitEFSPond.TabIndex = 234
        Me.lblDebitEFSPond.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GbCoefSimultDTU
        '
        Me.GbCoefSimultDTU.Controls.Add(Me.TxtCoefCorrectEcole)
        Me.GbCoefSimultDTU.Controls.Add(Me.RbtnCoefEcole)
        Me.GbCoefSimultDTU.Controls.Add(Me.TxtCoefCorrectHotel)
        Me.GbCoefSimultDTU.Controls.Add(Me.RbtnCoefHotel)
        Me.GbCoefSimultDTU.Controls.Add(Me.RbtnCoefHabitation)
        Me.GbCoefSimultDTU.Location = New System.Drawing.Point(595, 165)
        Me.GbCoefSimultDTU.Name = "GbCoefSimultDTU"
        Me.GbCoefSimultDTU.Size = New System.Drawing.Size(428, 97)
        Me.GbCoefSimultDTU.TabIndex = 232
        Me.GbCoefSimultDTU.TabStop = False
        Me.GbCoefSimultDTU.Text = "Suivant DTU 60.11:"
        '
        'TxtCoefCorrectEcole
        '
        Me.TxtCoefCorrectEcole.Enabled = False
        Me.TxtCoefCorrectEcole.Location = New System.Drawing.Point(353, 64)
        Me.TxtCoefCorrectEcole.Name = "TxtCoefCorrectEcole"
        Me.TxtCoefCorrectEcole.Size = New System.Drawing.Size(56, 20)
        Me.TxtCoefCorrectEcole.TabIndex = 14
        '
        'RbtnCoefEcole
        '
        Me.RbtnCoefEcole.AutoSize = True
        Me.RbtnCoefEcole.Location = New System.Drawing.Point(6, 65)
        Me.RbtnCoefEcole.Name = "RbtnCoefEcole"
        Me.RbtnCoefEcole.Size = New System.Drawing.Size(341, 17)
        Me.RbtnCoefEcole.TabIndex = 13
        Me.RbtnCoefEcole.TabStop = True
        Me.RbtnCoefEcole.Text = "Ecole internats stades gymnases casernes - Coefficient correcteur :"
        Me.RbtnCoefEcole.UseVisualStyleBackColor = True
        '
        'TxtCoefCorrectHotel
        '
        Me.TxtCoefCorrectHotel.Enabled = False
        Me.TxtCoefCorrectHotel.Location = New System.Drawing.Point(183, 41)
        Me.TxtCoefCorrectHotel.Name = "TxtCoefCorrectHotel"
        Me.TxtCoefCorrectHotel.Size = New System.Drawing.Size(56, 20)
        Me.TxtCoefCorrectHotel.TabIndex = 12
        '
        'RbtnCoefHotel
        '
        Me.RbtnCoefHotel.AutoSize = True
        Me.RbtnCoefHotel.Location = New System.Drawing.Point(6, 42)
        Me.RbtnCoefHotel.Name = "RbtnCoefHotel"
        Me.RbtnCoefHotel.Size = New System.Drawing.Size(171, 17)
        Me.RbtnCoefHotel.TabIndex = 2
        Me.RbtnCoefHotel.TabStop = True
        Me.RbtnCoefHotel.Text = "Hôtels - Coefficient correcteur :"
        Me.RbtnCoefHotel.UseVisualStyleBackColor = True
        '
        'RbtnCoefHabitation
        '
        Me.RbtnCoefHabitation.AutoSize = True
        Me.RbtnCoefHabitation.Checked = True
        Me.RbtnCoefHabitation.Location = New System.Drawing.Point(6, 19)
        Me.RbtnCoefHabitation.Name = "RbtnCoefHabitation"
        Me.RbtnCoefHabitation.Size = New System.Drawing.Size(336, 17)
        Me.RbtnCoefHabitation.TabIndex = 1
        Me.RbtnCoefHabitation.TabStop = True
        Me.RbtnCoefHabitation.Text = "Habitation, hôpitaux, maison de retraite, foyer de personnes agées"
        Me.RbtnCoefHabitation.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(665, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 231
        Me.Label7.Text = "(L/s)"
        '
        'BtnCalcul
        '
        Me.BtnCalcul.Image = CType(resources.GetObject("BtnCalcul.Image"), System.Drawing.Image)
        Me.BtnCalcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCalcul.Location = New System.Drawing.Point(596, 14)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnCalcul.TabIndex = 230
        Me.BtnCalcul.Text = "Calcul"
        Me.BtnCalcul.UseVisualStyleBackColor = True
        '
        'lblDebitEFS
        '
        Me.lblDebitEFS.BackColor = System.Drawing.Color.LightGray
        Me.lblDebitEFS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDebitEFS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDebitEFS.Location = New System.Drawing.Point(596, 82)
        Me.lblDebitEFS.Name = "lblDebitEFS"
        Me.lblDebitEFS.Size = New System.Drawing.Size(63, 30)
        Me.lblDebitEFS.TabIndex = 229
        Me.lblDebitEFS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(593, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 228
        Me.Label1.Text = "Débit probable :"
        '
        'NudVaisselle
        '
        Me.NudVaisselle.Location = New System.Drawing.Point(511, 348)
        Me.NudVaisselle.Name = "NudVaisselle"
        Me.NudVaisselle.Size = New System.Drawing.Size(37, 20)
        Me.NudVaisselle.TabIndex = 227
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(316, 350)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(187, 13)
        Me.Label48.TabIndex = 226
        Me.Label48.Text = "Machine à laver la vaisselle - nombre :"
        '
        'NudLinge
        '
        Me.NudLinge.Location = New System.Drawing.Point(511, 317)
        Me.NudLinge.Name = "NudLinge"
        Me.NudLinge.Size = New System.Drawing.Size(37, 20)
        Me.NudLinge.TabIndex = 225
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(336, 319)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(169, 13)
        Me.Label47.TabIndex = 224
        Me.Label47.Text = "Machine à laver le linge - nombre :"
        '
        'NudBac
        '
        Me.NudBac.Location = New System.Drawing.Point(511, 287)
        Me.NudBac.Name = "NudBac"
        Me.NudBac.Size = New System.Drawing.Size(37, 20)
        Me.NudBac.TabIndex = 223
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(389, 289)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(111, 13)
        Me.Label46.TabIndex = 222
        Me.Label46.Text = "Bac à laver - nombre :"
        '
        'NudUrinoirRobinet
        '
        Me.NudUrinoirRobinet.Location = New System.Drawing.Point(264, 348)
        Me.NudUrinoirRobinet.Name = "NudUrinoirRobinet"
        Me.NudUrinoirRobinet.Size = New System.Drawing.Size(37, 20)
        Me.NudUrinoirRobinet.TabIndex = 221
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(56, 350)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(196, 13)
        Me.Label44.TabIndex = 220
        Me.Label44.Text = "Urinoir avec robinet individuel - nombre :"
        '
        'NudUrinoirSiphon
        '
        Me.NudUrinoirSiphon.Location = New System.Drawing.Point(264, 317)
        Me.NudUrinoirSiphon.Name = "NudUrinoirSiphon"
        Me.NudUrinoirSiphon.Size = New System.Drawing.Size(37, 20)
        Me.NudUrinoirSiphon.TabIndex = 219
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(71, 319)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(182, 13)
        Me.Label45.TabIndex = 218
        Me.Label45.Text = "Urinoir à action siphonique - nombre :"
        '
        'NudRob3_4
        '
        Me.NudRob3_4.Location = New System.Drawing.Point(511, 258)
        Me.NudRob3_4.Name = "NudRob3_4"
        Me.NudRob3_4.Size = New System.Drawing.Size(37, 20)
        Me.NudRob3_4.TabIndex = 217
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(332, 260)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(168, 13)
        Me.Label43.TabIndex = 216
        Me.Label43.Text = "Poste d'eau robinet 3/4 - nombre :"
        '
        'NudRob1_2
        '
        Me.NudRob1_2.Location = New System.Drawing.Point(511, 227)
        Me.NudRob1_2.Name = "NudRob1_2"
        Me.NudRob1_2.Size = New System.Drawing.Size(37, 20)
        Me.NudRob1_2.TabIndex = 215
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(332, 229)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(168, 13)
        Me.Label42.TabIndex = 214
        Me.Label42.Text = "Poste d'eau robinet 1/2 - nombre :"
        '
        'NudDivers1
        '
        Me.NudDivers1.Location = New System.Drawing.Point(511, 385)
        Me.NudDivers1.Name = "NudDivers1"
        Me.NudDivers1.Size = New System.Drawing.Size(37, 20)
        Me.NudDivers1.TabIndex = 213
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(379, 387)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(121, 13)
        Me.Label41.TabIndex = 212
        Me.Label41.Text = "Autre - Divers - nombre :"
        '
        'NudBidet
        '
        Me.NudBidet.Location = New System.Drawing.Point(264, 196)
        Me.NudBidet.Name = "NudBidet"
        Me.NudBidet.Size = New System.Drawing.Size(37, 20)
        Me.NudBidet.TabIndex = 211
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(172, 198)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(81, 13)
        Me.Label39.TabIndex = 210
        Me.Label39.Text = "Bidet - nombre :"
        '
        'NudLavaboColl
        '
        Me.NudLavaboColl.Location = New System.Drawing.Point(264, 72)
        Me.NudLavaboColl.Name = "NudLavaboColl"
        Me.NudLavaboColl.Size = New System.Drawing.Size(37, 20)
        Me.NudLavaboColl.TabIndex = 209
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(121, 74)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(132, 13)
        Me.Label40.TabIndex = 208
        Me.Label40.Text = "Lavabo collectif - nombre :"
        '
        'NudDistrib
        '
        Me.NudDistrib.Location = New System.Drawing.Point(511, 192)
        Me.NudDistrib.Name = "NudDistrib"
        Me.NudDistrib.Size = New System.Drawing.Size(37, 20)
        Me.NudDistrib.TabIndex = 207
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(336, 194)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(164, 13)
        Me.Label29.TabIndex = 206
        Me.Label29.Text = "Distributeur de boisson - nombre :"
        '
        'NudFontaine
        '
        Me.NudFontaine.Location = New System.Drawing.Point(511, 161)
        Me.NudFontaine.Name = "NudFontaine"
        Me.NudFontaine.Size = New System.Drawing.Size(37, 20)
        Me.NudFontaine.TabIndex = 205
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(355, 163)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(145, 13)
        Me.Label28.TabIndex = 204
        Me.Label28.Text = "Fontaine réfrigérée - nombre :"
        '
        'NudDialyse
        '
        Me.NudDialyse.Location = New System.Drawing.Point(511, 134)
        Me.NudDialyse.Name = "NudDialyse"
        Me.NudDialyse.Size = New System.Drawing.Size(37, 20)
        Me.NudDialyse.TabIndex = 203
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(383, 136)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(122, 13)
        Me.Label27.TabIndex = 202
        Me.Label27.Text = "Poste dialyse  - nombre :"
        '
        'NudVidoirMural
        '
        Me.NudVidoirMural.Location = New System.Drawing.Point(511, 14)
        Me.NudVidoirMural.Name = "NudVidoirMural"
        Me.NudVidoirMural.Size = New System.Drawing.Size(37, 20)
        Me.NudVidoirMural.TabIndex = 201
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(391, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(114, 13)
        Me.Label26.TabIndex = 200
        Me.Label26.Text = "Vidoir mural  - nombre :"
        '
        'NudVidoirHop
        '
        Me.NudVidoirHop.Location = New System.Drawing.Point(511, 45)
        Me.NudVidoirHop.Name = "NudVidoirHop"
        Me.NudVidoirHop.Size = New System.Drawing.Size(37, 20)
        Me.NudVidoirHop.TabIndex = 199
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(385, 47)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 13)
        Me.Label25.TabIndex = 198
        Me.Label25.Text = "Vidoir hôpital  - nombre :"
        '
        'NudAuge
        '
        Me.NudAuge.Location = New System.Drawing.Point(511, 103)
        Me.NudAuge.Name = "NudAuge"
        Me.NudAuge.Size = New System.Drawing.Size(37, 20)
        Me.NudAuge.TabIndex = 197
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(328, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(177, 13)
        Me.Label24.TabIndex = 196
        Me.Label24.Text = "Lavabo de soins ou auge - nombre :"
        '
        'NudWCrobinet
        '
        Me.NudWCrobinet.Location = New System.Drawing.Point(264, 285)
        Me.NudWCrobinet.Name = "NudWCrobinet"
        Me.NudWCrobinet.Size = New System.Drawing.Size(37, 20)
        Me.NudWCrobinet.TabIndex = 195
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(69, 287)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(189, 13)
        Me.Label38.TabIndex = 194
        Me.Label38.Text = "WC avec robinet de chasse - nombre :"
        '
        'NudLavebassin
        '
        Me.NudLavebassin.Location = New System.Drawing.Point(511, 72)
        Me.NudLavebassin.Name = "NudLavebassin"
        Me.NudLavebassin.Size = New System.Drawing.Size(37, 20)
        Me.NudLavebassin.TabIndex = 193
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(388, 74)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(117, 13)
        Me.Label23.TabIndex = 192
        Me.Label23.Text = "Lave-bassin  - nombre :"
        '
        'NudLavemain
        '
        Me.NudLavemain.Location = New System.Drawing.Point(264, 103)
        Me.NudLavemain.Name = "NudLavemain"
        Me.NudLavemain.Size = New System.Drawing.Size(37, 20)
        Me.NudLavemain.TabIndex = 191
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(152, 105)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 13)
        Me.Label20.TabIndex = 190
        Me.Label20.Text = "Lave-main - nombre :"
        '
        'NudWC
        '
        Me.NudWC.Location = New System.Drawing.Point(264, 227)
        Me.NudWC.Name = "NudWC"
        Me.NudWC.Size = New System.Drawing.Size(37, 20)
        Me.NudWC.TabIndex = 189
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 229)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(245, 13)
        Me.Label19.TabIndex = 188
        Me.Label19.Text = "WC avec réservoir de chasse Individuel - nombre :"
        '
        'NudDouche
        '
        Me.NudDouche.Location = New System.Drawing.Point(264, 165)
        Me.NudDouche.Name = "NudDouche"
        Me.NudDouche.Size = New System.Drawing.Size(37, 20)
        Me.NudDouche.TabIndex = 187
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(163, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 186
        Me.Label6.Text = "Douche - nombre :"
        '
        'NudBaignoire
        '
        Me.NudBaignoire.Location = New System.Drawing.Point(264, 134)
        Me.NudBaignoire.Name = "NudBaignoire"
        Me.NudBaignoire.Size = New System.Drawing.Size(37, 20)
        Me.NudBaignoire.TabIndex = 185
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(157, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 13)
        Me.Label5.TabIndex = 184
        Me.Label5.Text = "Baignoire - nombre :"
        '
        'NudLavabo
        '
        Me.NudLavabo.Location = New System.Drawing.Point(264, 45)
        Me.NudLavabo.Name = "NudLavabo"
        Me.NudLavabo.Size = New System.Drawing.Size(37, 20)
        Me.NudLavabo.TabIndex = 183
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(112, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 13)
        Me.Label4.TabIndex = 182
        Me.Label4.Text = "Lavabo ou vasque - nombre :"
        '
        'NudEvier
        '
        Me.NudEvier.Location = New System.Drawing.Point(264, 14)
        Me.NudEvier.Name = "NudEvier"
        Me.NudEvier.Size = New System.Drawing.Size(37, 20)
        Me.NudEvier.TabIndex = 181
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(225, 13)
        Me.Label3.TabIndex = 180
        Me.Label3.Text = "Evier  - Timbre d'office - Kitchenette - nombre :"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.BtnECSEdit)
        Me.TabPage2.Controls.Add(Me.BtnECDebit)
        Me.TabPage2.Controls.Add(Me.BtnHlpECSDebProb)
        Me.TabPage2.Controls.Add(Me.ChkbDebProbEC)
        Me.TabPage2.Controls.Add(Me.LblmmEC)
        Me.TabPage2.Controls.Add(Me.LblDiamEC)
        Me.TabPage2.Controls.Add(Me.LblCalDiamEC)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.LblDebECPond)
        Me.TabPage2.Controls.Add(Me.LblECPond)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.BtnCalculEC)
        Me.TabPage2.Controls.Add(Me.LblEC)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.NudVaisselleEC)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.NudLingeEC)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.NudBacEC)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.NudPoste34EC)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.NudPoste12EC)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.NudAutreEC)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.NudBidetEC)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.NudLavaboCollEC)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.NudBoissonEC)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.NudDialyseEC)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.NudAugeEC)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.NudLavebassinEC)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.NudLavemainEC)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.NudDoucheEC)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.NudBaignoireEC)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.NudLavaboEC)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.NudEvierEC)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1044, 436)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Eau chaude sanitaire"
        '
        'BtnECSEdit
        '
        Me.BtnECSEdit.Image = CType(resources.GetObject("BtnECSEdit.Image"), System.Drawing.Image)
        Me.BtnECSEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnECSEdit.Location = New System.Drawing.Point(910, 383)
        Me.BtnECSEdit.Name = "BtnECSEdit"
        Me.BtnECSEdit.Size = New System.Drawing.Size(128, 33)
        Me.BtnECSEdit.TabIndex = 308
        Me.BtnECSEdit.Text = "Editer"
        Me.BtnECSEdit.UseVisualStyleBackColor = True
        '
        'BtnECDebit
        '
        Me.BtnECDebit.Location = New System.Drawing.Point(910, 305)
        Me.BtnECDebit.Name = "BtnECDebit"
        Me.BtnECDebit.Size = New System.Drawing.Size(128, 40)
        Me.BtnECDebit.TabIndex = 303
        Me.BtnECDebit.Text = "Calculette débit vitesse"
        Me.BtnECDebit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnECDebit.UseVisualStyleBackColor = True
        '
        'BtnHlpECSDebProb
        '
        Me.BtnHlpECSDebProb.AutoSize = True
        Me.BtnHlpECSDebProb.Cursor = System.Windows.Forms.Cursors.Help
        Me.BtnHlpECSDebProb.FlatAppearance.BorderSize = 0
        Me.BtnHlpECSDebProb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHlpECSDebProb.Image = CType(resources.GetObject("BtnHlpECSDebProb.Image"), System.Drawing.Image)
        Me.BtnHlpECSDebProb.Location = New System.Drawing.Point(848, 134)
        Me.BtnHlpECSDebProb.Name = "BtnHlpECSDebProb"
        Me.BtnHlpECSDebProb.Size = New System.Drawing.Size(23, 23)
        Me.BtnHlpECSDebProb.TabIndex = 302
        Me.BtnHlpECSDebProb.UseVisualStyleBackColor = True
        '
        'ChkbDebProbEC
        '
        Me.ChkbDebProbEC.AutoSize = True
        Me.ChkbDebProbEC.Location = New System.Drawing.Point(698, 140)
        Me.ChkbDebProbEC.Name = "ChkbDebProbEC"
        Me.ChkbDebProbEC.Size = New System.Drawing.Size(126, 17)
        Me.ChkbDebProbEC.TabIndex = 301
        Me.ChkbDebProbEC.Text = "Forcer débit probable"
        Me.ChkbDebProbEC.UseVisualStyleBackColor = True
        '
        'LblmmEC
        '
        Me.LblmmEC.AutoSize = True
        Me.LblmmEC.Location = New System.Drawing.Point(833, 317)
        Me.LblmmEC.Name = "LblmmEC"
        Me.LblmmEC.Size = New System.Drawing.Size(29, 13)
        Me.LblmmEC.TabIndex = 295
        Me.LblmmEC.Text = "(mm)"
        '
        'LblDiamEC
        '
        Me.LblDiamEC.BackColor = System.Drawing.Color.LightGray
        Me.LblDiamEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDiamEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDiamEC.Location = New System.Drawing.Point(764, 309)
        Me.LblDiamEC.Name = "LblDiamEC"
        Me.LblDiamEC.Size = New System.Drawing.Size(63, 30)
        Me.LblDiamEC.TabIndex = 294
        Me.LblDiamEC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCalDiamEC
        '
        Me.LblCalDiamEC.AutoSize = True
        Me.LblCalDiamEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCalDiamEC.Location = New System.Drawing.Point(562, 317)
        Me.LblCalDiamEC.Name = "LblCalDiamEC"
        Me.LblCalDiamEC.Size = New System.Drawing.Size(196, 16)
        Me.LblCalDiamEC.TabIndex = 293
        Me.LblCalDiamEC.Text = "Diamètre minimal intérieur :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(562, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 16)
        Me.Label18.TabIndex = 292
        Me.Label18.Text = "Débit brut :"
        '
        'LblDebECPond
        '
        Me.LblDebECPond.AutoSize = True
        Me.LblDebECPond.Location = New System.Drawing.Point(634, 280)
        Me.LblDebECPond.Name = "LblDebECPond"
        Me.LblDebECPond.Size = New System.Drawing.Size(29, 13)
        Me.LblDebECPond.TabIndex = 291
        Me.LblDebECPond.Text = "(L/s)"
        '
        'LblECPond
        '
        Me.LblECPond.BackColor = System.Drawing.Color.LightGray
        Me.LblECPond.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblECPond.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblECPond.Location = New System.Drawing.Point(565, 272)
        Me.LblECPond.Name = "LblECPond"
        Me.LblECPond.Size = New System.Drawing.Size(63, 30)
        Me.LblECPond.TabIndex = 290
        Me.LblECPond.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtCoefCorrectEcoleEC)
        Me.GroupBox1.Controls.Add(Me.RbtnCoefEcoleEC)
        Me.GroupBox1.Controls.Add(Me.TxtCoefCorrectHotelEC)
        Me.GroupBox1.Controls.Add(Me.RbtnCoefHotelEC)
        Me.GroupBox1.Controls.Add(Me.RbtnCoefHabitationEC)
        Me.GroupBox1.Location = New System.Drawing.Point(565, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(428, 97)
        Me.GroupBox1.TabIndex = 288
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Suivant DTU 60.11:"
        '
        'TxtCoefCorrectEcoleEC
        '
        Me.TxtCoefCorrectEcoleEC.Enabled = False
        Me.TxtCoefCorrectEcoleEC.Location = New System.Drawing.Point(353, 64)
        Me.TxtCoefCorrectEcoleEC.Name = "TxtCoefCorrectEcoleEC"
        Me.TxtCoefCorrectEcoleEC.Size = New System.Drawing.Size(56, 20)
        Me.TxtCoefCorrectEcoleEC.TabIndex = 14
        '
        'RbtnCoefEcoleEC
        '
        Me.RbtnCoefEcoleEC.AutoSize = True
        Me.RbtnCoefEcoleEC.Location = New System.Drawing.Point(6, 65)
        Me.RbtnCoefEcoleEC.Name = "RbtnCoefEcoleEC"
        Me.RbtnCoefEcoleEC.Size = New System.Drawing.Size(341, 17)
        Me.RbtnCoefEcoleEC.TabIndex = 13
        Me.RbtnCoefEcoleEC.TabStop = True
        Me.RbtnCoefEcoleEC.Text = "Ecole internats stades gymnases casernes - Coefficient correcteur :"
        Me.RbtnCoefEcoleEC.UseVisualStyleBackColor = True
        '
        'TxtCoefCorrectHotelEC
        '
        Me.TxtCoefCorrectHotelEC.Enabled = False
        Me.TxtCoefCorrectHotelEC.Location = New System.Drawing.Point(183, 41)
        Me.TxtCoefCorrectHotelEC.Name = "TxtCoefCorrectHotelEC"
        Me.TxtCoefCorrectHotelEC.Size = New System.Drawing.Size(56, 20)
        Me.TxtCoefCorrectHotelEC.TabIndex = 12
        '
        'RbtnCoefHotelEC
        '
        Me.RbtnCoefHotelEC.AutoSize = True
        Me.RbtnCoefHotelEC.Location = New System.Drawing.Point(6, 42)
        Me.RbtnCoefHotelEC.Name = "RbtnCoefHotelEC"
        Me.RbtnCoefHotelEC.Size = New System.Drawing.Size(171, 17)
        Me.RbtnCoefHotelEC.TabIndex = 2
        Me.RbtnCoefHotelEC.TabStop = True
        Me.RbtnCoefHotelEC.Text = "Hôtels - Coefficient correcteur :"
        Me.RbtnCoefHotelEC.UseVisualStyleBackColor = True
        '
        'RbtnCoefHabitationEC
        '
        Me.RbtnCoefHabitationEC.AutoSize = True
        Me.RbtnCoefHabitationEC.Checked = True
        Me.RbtnCoefHabitationEC.Location = New System.Drawing.Point(6, 19)
        Me.RbtnCoefHabitationEC.Name = "RbtnCoefHabitationEC"
        Me.RbtnCoefHabitationEC.Size = New System.Drawing.Size(336, 17)
        Me.RbtnCoefHabitationEC.TabIndex = 1
        Me.RbtnCoefHabitationEC.TabStop = True
        Me.RbtnCoefHabitationEC.Text = "Habitation, hôpitaux, maison de retraite, foyer de personnes agées"
        Me.RbtnCoefHabitationEC.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(634, 97)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 287
        Me.Label12.Text = "(L/s)"
        '
        'BtnCalculEC
        '
        Me.BtnCalculEC.Image = CType(resources.GetObject("BtnCalculEC.Image"), System.Drawing.Image)
        Me.BtnCalculEC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCalculEC.Location = New System.Drawing.Point(565, 17)
        Me.BtnCalculEC.Name = "BtnCalculEC"
        Me.BtnCalculEC.Size = New System.Drawing.Size(110, 25)
        Me.BtnCalculEC.TabIndex = 286
        Me.BtnCalculEC.Text = "Calcul"
        Me.BtnCalculEC.UseVisualStyleBackColor = True
        '
        'LblEC
        '
        Me.LblEC.BackColor = System.Drawing.Color.LightGray
        Me.LblEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEC.Location = New System.Drawing.Point(565, 89)
        Me.LblEC.Name = "LblEC"
        Me.LblEC.Size = New System.Drawing.Size(63, 30)
        Me.LblEC.TabIndex = 285
        Me.LblEC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(562, 138)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 16)
        Me.Label14.TabIndex = 284
        Me.Label14.Text = "Débit probable :"
        '
        'NudVaisselleEC
        '
        Me.NudVaisselleEC.Location = New System.Drawing.Point(240, 270)
        Me.NudVaisselleEC.Name = "NudVaisselleEC"
        Me.NudVaisselleEC.Size = New System.Drawing.Size(37, 20)
        Me.NudVaisselleEC.TabIndex = 283
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(45, 272)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(187, 13)
        Me.Label15.TabIndex = 282
        Me.Label15.Text = "Machine à laver la vaisselle - nombre :"
        '
        'NudLingeEC
        '
        Me.NudLingeEC.Location = New System.Drawing.Point(240, 239)
        Me.NudLingeEC.Name = "NudLingeEC"
        Me.NudLingeEC.Size = New System.Drawing.Size(37, 20)
        Me.NudLingeEC.TabIndex = 281
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(65, 241)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(169, 13)
        Me.Label16.TabIndex = 280
        Me.Label16.Text = "Machine à laver le linge - nombre :"
        '
        'NudBacEC
        '
        Me.NudBacEC.Location = New System.Drawing.Point(240, 367)
        Me.NudBacEC.Name = "NudBacEC"
        Me.NudBacEC.Size = New System.Drawing.Size(37, 20)
        Me.NudBacEC.TabIndex = 279
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(123, 369)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 13)
        Me.Label17.TabIndex = 278
        Me.Label17.Text = "Bac à laver - nombre :"
        '
        'NudPoste34EC
        '
        Me.NudPoste34EC.Location = New System.Drawing.Point(240, 336)
        Me.NudPoste34EC.Name = "NudPoste34EC"
        Me.NudPoste34EC.Size = New System.Drawing.Size(37, 20)
        Me.NudPoste34EC.TabIndex = 273
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(66, 338)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(168, 13)
        Me.Label22.TabIndex = 272
        Me.Label22.Text = "Poste d'eau robinet 3/4 - nombre :"
        '
        'NudPoste12EC
        '
        Me.NudPoste12EC.Location = New System.Drawing.Point(240, 305)
        Me.NudPoste12EC.Name = "NudPoste12EC"
        Me.NudPoste12EC.Size = New System.Drawing.Size(37, 20)
        Me.NudPoste12EC.TabIndex = 271
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(66, 307)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(168, 13)
        Me.Label30.TabIndex = 270
        Me.Label30.Text = "Poste d'eau robinet 1/2 - nombre :"
        '
        'NudAutreEC
        '
        Me.NudAutreEC.Location = New System.Drawing.Point(489, 139)
        Me.NudAutreEC.Name = "NudAutreEC"
        Me.NudAutreEC.Size = New System.Drawing.Size(37, 20)
        Me.NudAutreEC.TabIndex = 269
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(362, 141)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(121, 13)
        Me.Label31.TabIndex = 268
        Me.Label31.Text = "Autre - Divers - nombre :"
        '
        'NudBidetEC
        '
        Me.NudBidetEC.Location = New System.Drawing.Point(240, 204)
        Me.NudBidetEC.Name = "NudBidetEC"
        Me.NudBidetEC.Size = New System.Drawing.Size(37, 20)
        Me.NudBidetEC.TabIndex = 267
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(153, 206)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(81, 13)
        Me.Label32.TabIndex = 266
        Me.Label32.Text = "Bidet - nombre :"
        '
        'NudLavaboCollEC
        '
        Me.NudLavaboCollEC.Location = New System.Drawing.Point(240, 77)
        Me.NudLavaboCollEC.Name = "NudLavaboCollEC"
        Me.NudLavaboCollEC.Size = New System.Drawing.Size(37, 20)
        Me.NudLavaboCollEC.TabIndex = 265
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(97, 79)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(132, 13)
        Me.Label33.TabIndex = 264
        Me.Label33.Text = "Lavabo collectif - nombre :"
        '
        'NudBoissonEC
        '
        Me.NudBoissonEC.Location = New System.Drawing.Point(489, 108)
        Me.NudBoissonEC.Name = "NudBoissonEC"
        Me.NudBoissonEC.Size = New System.Drawing.Size(37, 20)
        Me.NudBoissonEC.TabIndex = 263
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(314, 110)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(164, 13)
        Me.Label34.TabIndex = 262
        Me.Label34.Text = "Distributeur de boisson - nombre :"
        '
        'NudDialyseEC
        '
        Me.NudDialyseEC.Location = New System.Drawing.Point(489, 15)
        Me.NudDialyseEC.Name = "NudDialyseEC"
        Me.NudDialyseEC.Size = New System.Drawing.Size(37, 20)
        Me.NudDialyseEC.TabIndex = 259
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(361, 17)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(122, 13)
        Me.Label36.TabIndex = 258
        Me.Label36.Text = "Poste dialyse  - nombre :"
        '
        'NudAugeEC
        '
        Me.NudAugeEC.Location = New System.Drawing.Point(489, 77)
        Me.NudAugeEC.Name = "NudAugeEC"
        Me.NudAugeEC.Size = New System.Drawing.Size(37, 20)
        Me.NudAugeEC.TabIndex = 253
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(306, 79)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(177, 13)
        Me.Label50.TabIndex = 252
        Me.Label50.Text = "Lavabo de soins ou auge - nombre :"
        '
        'NudLavebassinEC
        '
        Me.NudLavebassinEC.Location = New System.Drawing.Point(489, 46)
        Me.NudLavebassinEC.Name = "NudLavebassinEC"
        Me.NudLavebassinEC.Size = New System.Drawing.Size(37, 20)
        Me.NudLavebassinEC.TabIndex = 249
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(366, 48)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(117, 13)
        Me.Label52.TabIndex = 248
        Me.Label52.Text = "Lave-bassin  - nombre :"
        '
        'NudLavemainEC
        '
        Me.NudLavemainEC.Location = New System.Drawing.Point(240, 108)
        Me.NudLavemainEC.Name = "NudLavemainEC"
        Me.NudLavemainEC.Size = New System.Drawing.Size(37, 20)
        Me.NudLavemainEC.TabIndex = 247
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(128, 110)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(106, 13)
        Me.Label53.TabIndex = 246
        Me.Label53.Text = "Lave-main - nombre :"
        '
        'NudDoucheEC
        '
        Me.NudDoucheEC.Location = New System.Drawing.Point(240, 170)
        Me.NudDoucheEC.Name = "NudDoucheEC"
        Me.NudDoucheEC.Size = New System.Drawing.Size(37, 20)
        Me.NudDoucheEC.TabIndex = 243
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(139, 172)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(95, 13)
        Me.Label55.TabIndex = 242
        Me.Label55.Text = "Douche - nombre :"
        '
        'NudBaignoireEC
        '
        Me.NudBaignoireEC.Location = New System.Drawing.Point(240, 139)
        Me.NudBaignoireEC.Name = "NudBaignoireEC"
        Me.NudBaignoireEC.Size = New System.Drawing.Size(37, 20)
        Me.NudBaignoireEC.TabIndex = 241
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(133, 141)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(101, 13)
        Me.Label56.TabIndex = 240
        Me.Label56.Text = "Baignoire - nombre :"
        '
        'NudLavaboEC
        '
        Me.NudLavaboEC.Location = New System.Drawing.Point(240, 46)
        Me.NudLavaboEC.Name = "NudLavaboEC"
        Me.NudLavaboEC.Size = New System.Drawing.Size(37, 20)
        Me.NudLavaboEC.TabIndex = 239
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(88, 48)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(146, 13)
        Me.Label57.TabIndex = 238
        Me.Label57.Text = "Lavabo ou vasque - nombre :"
        '
        'NudEvierEC
        '
        Me.NudEvierEC.Location = New System.Drawing.Point(240, 15)
        Me.NudEvierEC.Name = "NudEvierEC"
        Me.NudEvierEC.Size = New System.Drawing.Size(37, 20)
        Me.NudEvierEC.TabIndex = 237
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(9, 17)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(225, 13)
        Me.Label58.TabIndex = 236
        Me.Label58.Text = "Evier  - Timbre d'office - Kitchenette - nombre :"
        '
        'frmDebitProbable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1076, 486)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDebitProbable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Débit probable pour les distributions d'eau froide sanitaire et d'eau chaude " & _
    "sanitaire"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NudWCcollectif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbCoefSimultDTU.ResumeLayout(False)
        Me.GbCoefSimultDTU.PerformLayout()
        CType(Me.NudVaisselle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLinge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudBac, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudUrinoirRobinet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudUrinoirSiphon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudRob3_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudRob1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudDivers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudBidet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLavaboColl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudDistrib, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudFontaine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudDialyse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudVidoirMural, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudVidoirHop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudAuge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudWCrobinet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLavebassin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLavemain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudWC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudDouche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudBaignoire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLavabo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudEvier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NudVaisselleEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLingeEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudBacEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudPoste34EC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudPoste12EC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudAutreEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudBidetEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLavaboCollEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudBoissonEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudDialyseEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudAugeEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLavebassinEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLavemainEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudDoucheEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudBaignoireEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLavaboEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudEvierEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents NudWCrobinet As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents NudLavebassin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents NudLavemain As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents NudWC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NudDouche As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NudBaignoire As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NudLavabo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NudEvier As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NudVidoirHop As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents NudAuge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents NudDialyse As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents NudVidoirMural As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents NudBac As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents NudUrinoirRobinet As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents NudUrinoirSiphon As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents NudRob3_4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents NudRob1_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents NudDivers1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents NudBidet As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents NudLavaboColl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents NudDistrib As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents NudFontaine As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblDebitEFS As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NudVaisselle As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents NudLinge As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnCalcul As System.Windows.Forms.Button
    Friend WithEvents LblDebEFPond As System.Windows.Forms.Label
    Friend WithEvents lblDebitEFSPond As System.Windows.Forms.Label
    Friend WithEvents GbCoefSimultDTU As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCoefCorrectEcole As System.Windows.Forms.TextBox
    Friend WithEvents RbtnCoefEcole As System.Windows.Forms.RadioButton
    Friend WithEvents TxtCoefCorrectHotel As System.Windows.Forms.TextBox
    Friend WithEvents RbtnCoefHotel As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnCoefHabitation As System.Windows.Forms.RadioButton
    Friend WithEvents LblDebECPond As System.Windows.Forms.Label
    Friend WithEvents LblECPond As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCoefCorrectEcoleEC As System.Windows.Forms.TextBox
    Friend WithEvents RbtnCoefEcoleEC As System.Windows.Forms.RadioButton
    Friend WithEvents TxtCoefCorrectHotelEC As System.Windows.Forms.TextBox
    Friend WithEvents RbtnCoefHotelEC As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnCoefHabitationEC As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnCalculEC As System.Windows.Forms.Button
    Friend WithEvents LblEC As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NudVaisselleEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NudLingeEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents NudBacEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents NudPoste34EC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents NudPoste12EC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents NudAutreEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents NudBidetEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents NudLavaboCollEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents NudBoissonEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents NudDialyseEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents NudAugeEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents NudLavebassinEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents NudLavemainEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents NudDoucheEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents NudBaignoireEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents NudLavaboEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents NudEvierEC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Lblmm As System.Windows.Forms.Label
    Friend WithEvents LblDiamEF As System.Windows.Forms.Label
    Friend WithEvents LblCalDiam As System.Windows.Forms.Label
    Friend WithEvents LblmmEC As System.Windows.Forms.Label
    Friend WithEvents LblDiamEC As System.Windows.Forms.Label
    Friend WithEvents LblCalDiamEC As System.Windows.Forms.Label
    Friend WithEvents ChkbDebProbEF As System.Windows.Forms.CheckBox
    Friend WithEvents ChkbDebProbEC As System.Windows.Forms.CheckBox
    Friend WithEvents BtnHlpEFSDebProb As System.Windows.Forms.Button
    Friend WithEvents BtnHlpECSDebProb As System.Windows.Forms.Button
    Friend WithEvents NudWCcollectif As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnEFdebit As System.Windows.Forms.Button
    Friend WithEvents BtnECDebit As System.Windows.Forms.Button
    Friend WithEvents BtnEFEdit As System.Windows.Forms.Button
    Friend WithEvents BtnECSEdit As System.Windows.Forms.Button
End Class
