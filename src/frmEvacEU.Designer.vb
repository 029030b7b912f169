<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEvacEU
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LblAppareils = New System.Windows.Forms.Label()
        Me.LblLavabo = New System.Windows.Forms.Label()
        Me.TxtLavabo = New System.Windows.Forms.TextBox()
        Me.LblBaignoire = New System.Windows.Forms.Label()
        Me.TxtBaignoire = New System.Windows.Forms.TextBox()
        Me.LblDouche = New System.Windows.Forms.Label()
        Me.TxtDouche = New System.Windows.Forms.TextBox()
        Me.LblWCdirect = New System.Windows.Forms.Label()
        Me.TxtWCdirect = New System.Windows.Forms.TextBox()
        Me.LblWCsiphon = New System.Windows.Forms.Label()
        Me.TxtWCsiphon = New System.Windows.Forms.TextBox()
        Me.LblBidet = New System.Windows.Forms.Label()
        Me.TxtBidet = New System.Windows.Forms.TextBox()
        Me.LblBonde = New System.Windows.Forms.Label()
        Me.TxtBonde = New System.Windows.Forms.TextBox()
        Me.LblBac = New System.Windows.Forms.Label()
        Me.TxtBac = New System.Windows.Forms.TextBox()
        Me.LblUrinoir = New System.Windows.Forms.Label()
        Me.TxtUrinoir = New System.Windows.Forms.TextBox()
        Me.LblUrinoirSiphon = New System.Windows.Forms.Label()
        Me.TxtUrinoirSiphon = New System.Windows.Forms.TextBox()
        Me.LblLaveLinge = New System.Windows.Forms.Label()
        Me.TxtLaveLinge = New System.Windows.Forms.TextBox()
        Me.LblLaveVaisselle = New System.Windows.Forms.Label()
        Me.TxtLaveVaisselle = New System.Windows.Forms.TextBox()
        Me.LblEvier = New System.Windows.Forms.Label()
        Me.TxtEvier = New System.Windows.Forms.TextBox()
        Me.LblLavaboColl = New System.Windows.Forms.Label()
        Me.TxtLavaboColl = New System.Windows.Forms.TextBox()
        Me.RbtnSeparatif = New System.Windows.Forms.RadioButton()
        Me.RbtnUnitaire = New System.Windows.Forms.RadioButton()
        Me.LblDebitEP = New System.Windows.Forms.Label()
        Me.TxtDebitEP = New System.Windows.Forms.TextBox()
        Me.RbtnPenteLibre = New System.Windows.Forms.RadioButton()
        Me.RbtnPenteImpose = New System.Windows.Forms.RadioButton()
        Me.TxtPente = New System.Windows.Forms.TextBox()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnHlpCollecteurEU = New System.Windows.Forms.Button()
        Me.BtnHlpAideGenerale = New System.Windows.Forms.Button()
        Me.Dgv1 = New System.Windows.Forms.DataGridView()
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblAppareils
        '
        Me.LblAppareils.Location = New System.Drawing.Point(12, 10)
        Me.LblAppareils.Name = "LblAppareils"
        Me.LblAppareils.Size = New System.Drawing.Size(250, 20)
        Me.LblAppareils.Text = "Nombre d'appareils raccordés"
        '
        'LblLavabo
        '
        Me.LblLavabo.Location = New System.Drawing.Point(12, 35)
        Me.LblLavabo.Name = "LblLavabo"
        Me.LblLavabo.Size = New System.Drawing.Size(170, 20)
        Me.LblLavabo.Text = "Lavabo"
        '
        'TxtLavabo
        '
        Me.TxtLavabo.Location = New System.Drawing.Point(190, 32)
        Me.TxtLavabo.Name = "TxtLavabo"
        Me.TxtLavabo.Size = New System.Drawing.Size(60, 20)
        Me.TxtLavabo.TabIndex = 0
        Me.TxtLavabo.Text = "0"
        '
        'LblBaignoire
        '
        Me.LblBaignoire.Location = New System.Drawing.Point(12, 60)
        Me.LblBaignoire.Name = "LblBaignoire"
        Me.LblBaignoire.Size = New System.Drawing.Size(170, 20)
        Me.LblBaignoire.Text = "Baignoire"
        '
        'TxtBaignoire
        '
        Me.TxtBaignoire.Location = New System.Drawing.Point(190, 57)
        Me.TxtBaignoire.Name = "TxtBaignoire"
        Me.TxtBaignoire.Size = New System.Drawing.Size(60, 20)
        Me.TxtBaignoire.TabIndex = 1
        Me.TxtBaignoire.Text = "0"
        '
        'LblDouche
        '
        Me.LblDouche.Location = New System.Drawing.Point(12, 85)
        Me.LblDouche.Name = "LblDouche"
        Me.LblDouche.Size = New System.Drawing.Size(170, 20)
        Me.LblDouche.Text = "Douche"
        '
        'TxtDouche
        '
        Me.TxtDouche.Location = New System.Drawing.Point(190, 82)
        Me.TxtDouche.Name = "TxtDouche"
        Me.TxtDouche.Size = New System.Drawing.Size(60, 20)
        Me.TxtDouche.TabIndex = 2
        Me.TxtDouche.Text = "0"
        '
        'LblWCdirect
        '
        Me.LblWCdirect.Location = New System.Drawing.Point(12, 110)
        Me.LblWCdirect.Name = "LblWCdirect"
        Me.LblWCdirect.Size = New System.Drawing.Size(170, 20)
        Me.LblWCdirect.Text = "WC à chasse directe"
        '
        'TxtWCdirect
        '
        Me.TxtWCdirect.Location = New System.Drawing.Point(190, 107)
        Me.TxtWCdirect.Name = "TxtWCdirect"
        Me.TxtWCdirect.Size = New System.Drawing.Size(60, 20)
        Me.TxtWCdirect.TabIndex = 3
        Me.TxtWCdirect.Text = "0"
        '
        'LblWCsiphon
        '
        Me.LblWCsiphon.Location = New System.Drawing.Point(12, 135)
        Me.LblWCsiphon.Name = "LblWCsiphon"
        Me.LblWCsiphon.Size = New System.Drawing.Size(170, 20)
        Me.LblWCsiphon.Text = "WC à action siphonique"
        '
        'TxtWCsiphon
        '
        Me.TxtWCsiphon.Location = New System.Drawing.Point(190, 132)
        Me.TxtWCsiphon.Name = "TxtWCsiphon"
        Me.TxtWCsiphon.Size = New System.Drawing.Size(60, 20)
        Me.TxtWCsiphon.TabIndex = 4
        Me.TxtWCsiphon.Text = "0"
        '
        'LblBidet
        '
        Me.LblBidet.Location = New System.Drawing.Point(12, 160)
        Me.LblBidet.Name = "LblBidet"
        Me.LblBidet.Size = New System.Drawing.Size(170, 20)
        Me.LblBidet.Text = "Bidet"
        '
        'TxtBidet
        '
        Me.TxtBidet.Location = New System.Drawing.Point(190, 157)
        Me.TxtBidet.Name = "TxtBidet"
        Me.TxtBidet.Size = New System.Drawing.Size(60, 20)
        Me.TxtBidet.TabIndex = 5
        Me.TxtBidet.Text = "0"
        '
        'LblBonde
        '
        Me.LblBonde.Location = New System.Drawing.Point(12, 185)
        Me.LblBonde.Name = "LblBonde"
        Me.LblBonde.Size = New System.Drawing.Size(170, 20)
        Me.LblBonde.Text = "Appareil à bonde à grille"
        '
        'TxtBonde
        '
        Me.TxtBonde.Location = New System.Drawing.Point(190, 182)
        Me.TxtBonde.Name = "TxtBonde"
        Me.TxtBonde.Size = New System.Drawing.Size(60, 20)
        Me.TxtBonde.TabIndex = 6
        Me.TxtBonde.Text = "0"
        '
        'LblBac
        '
        Me.LblBac.Location = New System.Drawing.Point(12, 210)
        Me.LblBac.Name = "LblBac"
        Me.LblBac.Size = New System.Drawing.Size(170, 20)
        Me.LblBac.Text = "Bac à laver"
        '
        'TxtBac
        '
        Me.TxtBac.Location = New System.Drawing.Point(190, 207)
        Me.TxtBac.Name = "TxtBac"
        Me.TxtBac.Size = New System.Drawing.Size(60, 20)
        Me.TxtBac.TabIndex = 7
        Me.TxtBac.Text = "0"
        '
        'LblUrinoir
        '
        Me.LblUrinoir.Location = New System.Drawing.Point(12, 235)
        Me.LblUrinoir.Name = "LblUrinoir"
        Me.LblUrinoir.Size = New System.Drawing.Size(170, 20)
        Me.LblUrinoir.Text = "Urinoir / timbre d'office"
        '
        'TxtUrinoir
        '
        Me.TxtUrinoir.Location = New System.Drawing.Point(190, 232)
        Me.TxtUrinoir.Name = "TxtUrinoir"
        Me.TxtUrinoir.Size = New System.Drawing.Size(60, 20)
        Me.TxtUrinoir.TabIndex = 8
        Me.TxtUrinoir.Text = "0"
        '
        'LblUrinoirSiphon
        '
        Me.LblUrinoirSiphon.Location = New System.Drawing.Point(12, 260)
        Me.LblUrinoirSiphon.Name = "LblUrinoirSiphon"
        Me.LblUrinoirSiphon.Size = New System.Drawing.Size(170, 20)
        Me.LblUrinoirSiphon.Text = "Urinoir siphonique"
        '
        'TxtUrinoirSiphon
        '
        Me.TxtUrinoirSiphon.Location = New System.Drawing.Point(190, 257)
        Me.TxtUrinoirSiphon.Name = "TxtUrinoirSiphon"
        Me.TxtUrinoirSiphon.Size = New System.Drawing.Size(60, 20)
        Me.TxtUrinoirSiphon.TabIndex = 9
        Me.TxtUrinoirSiphon.Text = "0"
        '
        'LblLaveLinge
        '
        Me.LblLaveLinge.Location = New System.Drawing.Point(12, 285)
        Me.LblLaveLinge.Name = "LblLaveLinge"
        Me.LblLaveLinge.Size = New System.Drawing.Size(170, 20)
        Me.LblLaveLinge.Text = "Lave-linge"
        '
        'TxtLaveLinge
        '
        Me.TxtLaveLinge.Location = New System.Drawing.Point(190, 282)
        Me.TxtLaveLinge.Name = "TxtLaveLinge"
        Me.TxtLaveLinge.Size = New System.Drawing.Size(60, 20)
        Me.TxtLaveLinge.TabIndex = 10
        Me.TxtLaveLinge.Text = "0"
        '
        'LblLaveVaisselle
        '
        Me.LblLaveVaisselle.Location = New System.Drawing.Point(12, 310)
        Me.LblLaveVaisselle.Name = "LblLaveVaisselle"
        Me.LblLaveVaisselle.Size = New System.Drawing.Size(170, 20)
        Me.LblLaveVaisselle.Text = "Lave-vaisselle"
        '
        'TxtLaveVaisselle
        '
        Me.TxtLaveVaisselle.Location = New System.Drawing.Point(190, 307)
        Me.TxtLaveVaisselle.Name = "TxtLaveVaisselle"
        Me.TxtLaveVaisselle.Size = New System.Drawing.Size(60, 20)
        Me.TxtLaveVaisselle.TabIndex = 11
        Me.TxtLaveVaisselle.Text = "0"
        '
        'LblEvier
        '
        Me.LblEvier.Location = New System.Drawing.Point(12, 335)
        Me.LblEvier.Name = "LblEvier"
        Me.LblEvier.Size = New System.Drawing.Size(170, 20)
        Me.LblEvier.Text = "Evier"
        '
        'TxtEvier
        '
        Me.TxtEvier.Location = New System.Drawing.Point(190, 332)
        Me.TxtEvier.Name = "TxtEvier"
        Me.TxtEvier.Size = New System.Drawing.Size(60, 20)
        Me.TxtEvier.TabIndex = 12
        Me.TxtEvier.Text = "0"
        '
        'LblLavaboColl
        '
        Me.LblLavaboColl.Location = New System.Drawing.Point(12, 360)
        Me.LblLavaboColl.Name = "LblLavaboColl"
        Me.LblLavaboColl.Size = New System.Drawing.Size(170, 20)
        Me.LblLavaboColl.Text = "Lavabo collectif (par jet)"
        '
        'TxtLavaboColl
        '
        Me.TxtLavaboColl.Location = New System.Drawing.Point(190, 357)
        Me.TxtLavaboColl.Name = "TxtLavaboColl"
        Me.TxtLavaboColl.Size = New System.Drawing.Size(60, 20)
        Me.TxtLavaboColl.TabIndex = 13
        Me.TxtLavaboColl.Text = "0"
        '
        'RbtnSeparatif
        '
        Me.RbtnSeparatif.Location = New System.Drawing.Point(280, 35)
        Me.RbtnSeparatif.Name = "RbtnSeparatif"
        Me.RbtnSeparatif.Size = New System.Drawing.Size(150, 20)
        Me.RbtnSeparatif.TabIndex = 20
        Me.RbtnSeparatif.Text = "Système séparatif"
        Me.RbtnSeparatif.Checked = True
        '
        'RbtnUnitaire
        '
        Me.RbtnUnitaire.Location = New System.Drawing.Point(280, 60)
        Me.RbtnUnitaire.Name = "RbtnUnitaire"
        Me.RbtnUnitaire.Size = New System.Drawing.Size(150, 20)
        Me.RbtnUnitaire.TabIndex = 21
        Me.RbtnUnitaire.Text = "Système unitaire"
        '
        'LblDebitEP
        '
        Me.LblDebitEP.Location = New System.Drawing.Point(300, 85)
        Me.LblDebitEP.Name = "LblDebitEP"
        Me.LblDebitEP.Size = New System.Drawing.Size(170, 20)
        Me.LblDebitEP.Text = "Débit eaux pluviales (l/s)"
        '
        'TxtDebitEP
        '
        Me.TxtDebitEP.Location = New System.Drawing.Point(480, 82)
        Me.TxtDebitEP.Name = "TxtDebitEP"
        Me.TxtDebitEP.Size = New System.Drawing.Size(60, 20)
        Me.TxtDebitEP.TabIndex = 22
        Me.TxtDebitEP.Text = ""
        '
        'RbtnPenteLibre
        '
        Me.RbtnPenteLibre.Location = New System.Drawing.Point(280, 120)
        Me.RbtnPenteLibre.Name = "RbtnPenteLibre"
        Me.RbtnPenteLibre.Size = New System.Drawing.Size(200, 20)
        Me.RbtnPenteLibre.TabIndex = 23
        Me.RbtnPenteLibre.Text = "Pente libre (1 à 5 cm/m)"
        Me.RbtnPenteLibre.Checked = True
        '
        'RbtnPenteImpose
        '
        Me.RbtnPenteImpose.Location = New System.Drawing.Point(280, 145)
        Me.RbtnPenteImpose.Name = "RbtnPenteImpose"
        Me.RbtnPenteImpose.Size = New System.Drawing.Size(170, 20)
        Me.RbtnPenteImpose.TabIndex = 24
        Me.RbtnPenteImpose.Text = "Pente imposée (cm/m)"
        '
        'TxtPente
        '
        Me.TxtPente.Location = New System.Drawing.Point(480, 142)
        Me.TxtPente.Name = "TxtPente"
        Me.TxtPente.Size = New System.Drawing.Size(60, 20)
        Me.TxtPente.TabIndex = 25
        Me.TxtPente.Text = ""
        '
        'BtnCalcul
        '
        Me.BtnCalcul.Location = New System.Drawing.Point(280, 180)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(80, 25)
        Me.BtnCalcul.TabIndex = 26
        Me.BtnCalcul.Text = "Calcul"
        Me.BtnCalcul.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(370, 180)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(80, 25)
        Me.BtnEdit.TabIndex = 27
        Me.BtnEdit.Text = "Editer"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnHlpCollecteurEU
        '
        Me.BtnHlpCollecteurEU.Location = New System.Drawing.Point(460, 180)
        Me.BtnHlpCollecteurEU.Name = "BtnHlpCollecteurEU"
        Me.BtnHlpCollecteurEU.Size = New System.Drawing.Size(30, 25)
        Me.BtnHlpCollecteurEU.TabIndex = 28
        Me.BtnHlpCollecteurEU.Text = "?"
        Me.BtnHlpCollecteurEU.UseVisualStyleBackColor = True
        '
        'BtnHlpAideGenerale
        '
        Me.BtnHlpAideGenerale.Location = New System.Drawing.Point(500, 180)
        Me.BtnHlpAideGenerale.Name = "BtnHlpAideGenerale"
        Me.BtnHlpAideGenerale.Size = New System.Drawing.Size(50, 25)
        Me.BtnHlpAideGenerale.TabIndex = 29
        Me.BtnHlpAideGenerale.Text = "Aide"
        Me.BtnHlpAideGenerale.UseVisualStyleBackColor = True
        '
        'Dgv1
        '
        Me.Dgv1.AllowUserToAddRows = False
        Me.Dgv1.AllowUserToDeleteRows = False
        Me.Dgv1.ReadOnly = True
        Me.Dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgv1.Location = New System.Drawing.Point(12, 390)
        Me.Dgv1.Name = "Dgv1"
        Me.Dgv1.Size = New System.Drawing.Size(580, 170)
        Me.Dgv1.TabIndex = 30
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'frmEvacEU
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 572)
        Me.Controls.Add(Me.Dgv1)
        Me.Controls.Add(Me.BtnHlpAideGenerale)
        Me.Controls.Add(Me.BtnHlpCollecteurEU)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnCalcul)
        Me.Controls.Add(Me.TxtPente)
        Me.Controls.Add(Me.RbtnPenteImpose)
        Me.Controls.Add(Me.RbtnPenteLibre)
        Me.Controls.Add(Me.TxtDebitEP)
        Me.Controls.Add(Me.LblDebitEP)
        Me.Controls.Add(Me.RbtnUnitaire)
        Me.Controls.Add(Me.RbtnSeparatif)
        Me.Controls.Add(Me.TxtLavaboColl)
        Me.Controls.Add(Me.LblLavaboColl)
        Me.Controls.Add(Me.TxtEvier)
        Me.Controls.Add(Me.LblEvier)
        Me.Controls.Add(Me.TxtLaveVaisselle)
        Me.Controls.Add(Me.LblLaveVaisselle)
        Me.Controls.Add(Me.TxtLaveLinge)
        Me.Controls.Add(Me.LblLaveLinge)
        Me.Controls.Add(Me.TxtUrinoirSiphon)
        Me.Controls.Add(Me.LblUrinoirSiphon)
        Me.Controls.Add(Me.TxtUrinoir)
        Me.Controls.Add(Me.LblUrinoir)
        Me.Controls.Add(Me.TxtBac)
        Me.Controls.Add(Me.LblBac)
        Me.Controls.Add(Me.TxtBonde)
        Me.Controls.Add(Me.LblBonde)
        Me.Controls.Add(Me.TxtBidet)
        Me.Controls.Add(Me.LblBidet)
        Me.Controls.Add(Me.TxtWCsiphon)
        Me.Controls.Add(Me.LblWCsiphon)
        Me.Controls.Add(Me.TxtWCdirect)
        Me.Controls.Add(Me.LblWCdirect)
        Me.Controls.Add(Me.TxtDouche)
        Me.Controls.Add(Me.LblDouche)
        Me.Controls.Add(Me.TxtBaignoire)
        Me.Controls.Add(Me.LblBaignoire)
        Me.Controls.Add(Me.TxtLavabo)
        Me.Controls.Add(Me.LblLavabo)
        Me.Controls.Add(Me.LblAppareils)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEvacEU"
        Me.Text = "Dimensionnement du collecteur des évacuations EU/EV"
        CType(Me.Dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAppareils As System.Windows.Forms.Label
    Friend WithEvents LblLavabo As System.Windows.Forms.Label
    Friend WithEvents TxtLavabo As System.Windows.Forms.TextBox
    Friend WithEvents LblBaignoire As System.Windows.Forms.Label
    Friend WithEvents TxtBaignoire As System.Windows.Forms.TextBox
    Friend WithEvents LblDouche As System.Windows.Forms.Label
    Friend WithEvents TxtDouche As System.Windows.Forms.TextBox
    Friend WithEvents LblWCdirect As System.Windows.Forms.Label
    Friend WithEvents TxtWCdirect As System.Windows.Forms.TextBox
    Friend WithEvents LblWCsiphon As System.Windows.Forms.Label
    Friend WithEvents TxtWCsiphon As System.Windows.Forms.TextBox
    Friend WithEvents LblBidet As System.Windows.Forms.Label
    Friend WithEvents TxtBidet As System.Windows.Forms.TextBox
    Friend WithEvents LblBonde As System.Windows.Forms.Label
    Friend WithEvents TxtBonde As System.Windows.Forms.TextBox
    Friend WithEvents LblBac As System.Windows.Forms.Label
    Friend WithEvents TxtBac As System.Windows.Forms.TextBox
    Friend WithEvents LblUrinoir As System.Windows.Forms.Label
    Friend WithEvents TxtUrinoir As System.Windows.Forms.TextBox
    Friend WithEvents LblUrinoirSiphon As System.Windows.Forms.Label
    Friend WithEvents TxtUrinoirSiphon As System.Windows.Forms.TextBox
    Friend WithEvents LblLaveLinge As System.Windows.Forms.Label
    Friend WithEvents TxtLaveLinge As System.Windows.Forms.TextBox
    Friend WithEvents LblLaveVaisselle As System.Windows.Forms.Label
    Friend WithEvents TxtLaveVaisselle As System.Windows.Forms.TextBox
    Friend WithEvents LblEvier As System.Windows.Forms.Label
    Friend WithEvents TxtEvier As System.Windows.Forms.TextBox
    Friend WithEvents LblLavaboColl As System.Windows.Forms.Label
    Friend WithEvents TxtLavaboColl As System.Windows.Forms.TextBox
    Friend WithEvents RbtnSeparatif As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnUnitaire As System.Windows.Forms.RadioButton
    Friend WithEvents LblDebitEP As System.Windows.Forms.Label
    Friend WithEvents TxtDebitEP As System.Windows.Forms.TextBox
    Friend WithEvents RbtnPenteLibre As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPenteImpose As System.Windows.Forms.RadioButton
    Friend WithEvents TxtPente As System.Windows.Forms.TextBox
    Friend WithEvents BtnCalcul As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnHlpCollecteurEU As System.Windows.Forms.Button
    Friend WithEvents BtnHlpAideGenerale As System.Windows.Forms.Button
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
End Class
