<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode de suppression avec Dispose() pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnDimEC = New System.Windows.Forms.Button()
        Me.BtnVanneRegulation = New System.Windows.Forms.Button()
        Me.BtnConversion = New System.Windows.Forms.Button()
        Me.BtnEvacEU_EV = New System.Windows.Forms.Button()
        Me.BtnDimEF = New System.Windows.Forms.Button()
        Me.BtnEvacEP = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnProdECS = New System.Windows.Forms.Button()
        Me.BtnDebitVitesse = New System.Windows.Forms.Button()
        Me.BtnDebProba = New System.Windows.Forms.Button()
        Me.BtnLoiMelange = New System.Windows.Forms.Button()
        Me.BtnBclEC = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnApropos = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnConfig = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(452, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Lancez le calcul de votre choix en cliquant sur l'un des boutons ci-dessous :"
        '
        'BtnDimEC
        '
        Me.BtnDimEC.Location = New System.Drawing.Point(12, 218)
        Me.BtnDimEC.Name = "BtnDimEC"
        Me.BtnDimEC.Size = New System.Drawing.Size(190, 50)
        Me.BtnDimEC.TabIndex = 2
        Me.BtnDimEC.Text = "Dimensionnement réseau eau chaude sanitaire"
        Me.BtnDimEC.UseVisualStyleBackColor = True
        '
        'BtnVanneRegulation
        '
        Me.BtnVanneRegulation.Location = New System.Drawing.Point(222, 218)
        Me.BtnVanneRegulation.Name = "BtnVanneRegulation"
        Me.BtnVanneRegulation.Size = New System.Drawing.Size(190, 50)
        Me.BtnVanneRegulation.TabIndex = 6
        Me.BtnVanneRegulation.Text = "Kv vanne de régulation"
        Me.ToolTip1.SetToolTip(Me.BtnVanneRegulation, "S'applique aux vannes 2 voies, 3 voies et 4 voies")
        Me.BtnVanneRegulation.UseVisualStyleBackColor = True
        '
        'BtnConversion
        '
        Me.BtnConversion.Location = New System.Drawing.Point(222, 157)
        Me.BtnConversion.Name = "BtnConversion"
        Me.BtnConversion.Size = New System.Drawing.Size(190, 50)
        Me.BtnConversion.TabIndex = 5
        Me.BtnConversion.Text = "Conversion unités de pression"
        Me.ToolTip1.SetToolTip(Me.BtnConversion, "Calcul pour la conversion des unités de pression")
        Me.BtnConversion.UseVisualStyleBackColor = True
        '
        'BtnEvacEU_EV
        '
        Me.BtnEvacEU_EV.Location = New System.Drawing.Point(439, 157)
        Me.BtnEvacEU_EV.Name = "BtnEvacEU_EV"
        Me.BtnEvacEU_EV.Size = New System.Drawing.Size(190, 50)
        Me.BtnEvacEU_EV.TabIndex = 9
        Me.BtnEvacEU_EV.Text = "Dimensionnement évacuation EU et EV"
        Me.ToolTip1.SetToolTip(Me.BtnEvacEU_EV, "Déterminations des caractéristiques des évacuations appareils individuels et grou" &
        "pés, chutes et collecteurs")
        Me.BtnEvacEU_EV.UseVisualStyleBackColor = True
        '
        'BtnDimEF
        '
        Me.BtnDimEF.Location = New System.Drawing.Point(12, 157)
        Me.BtnDimEF.Name = "BtnDimEF"
        Me.BtnDimEF.Size = New System.Drawing.Size(190, 50)
        Me.BtnDimEF.TabIndex = 1
        Me.BtnDimEF.Text = "Dimensionnement réseau eau froide sanitaire"
        Me.BtnDimEF.UseVisualStyleBackColor = True
        '
        'BtnEvacEP
        '
        Me.BtnEvacEP.Location = New System.Drawing.Point(439, 218)
        Me.BtnEvacEP.Name = "BtnEvacEP"
        Me.BtnEvacEP.Size = New System.Drawing.Size(190, 50)
        Me.BtnEvacEP.TabIndex = 11
        Me.BtnEvacEP.Text = "Dimensionnement évacuation EP"
        Me.ToolTip1.SetToolTip(Me.BtnEvacEP, "Déterminations des caractéristiques des gouttières, cheneaux, descentes et colle" &
        "cteurs")
        Me.BtnEvacEP.UseVisualStyleBackColor = True
        '
        'BtnProdECS
        '
        Me.BtnProdECS.Location = New System.Drawing.Point(650, 157)
        Me.BtnProdECS.Name = "BtnProdECS"
        Me.BtnProdECS.Size = New System.Drawing.Size(190, 50)
        Me.BtnProdECS.TabIndex = 15
        Me.BtnProdECS.Text = "Production ECS"
        Me.ToolTip1.SetToolTip(Me.BtnProdECS, "Dimensionnement de la production d'eau chaude sanitaire")
        Me.BtnProdECS.UseVisualStyleBackColor = True
        '
        'BtnDebitVitesse
        '
        Me.BtnDebitVitesse.Location = New System.Drawing.Point(439, 279)
        Me.BtnDebitVitesse.Name = "BtnDebitVitesse"
        Me.BtnDebitVitesse.Size = New System.Drawing.Size(190, 50)
        Me.BtnDebitVitesse.TabIndex = 13
        Me.BtnDebitVitesse.Text = "Calculette débit vitesse"
        Me.BtnDebitVitesse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnDebitVitesse, "Calcul du débit ou de la vitesse d'un fluide circulant dans une tuyauterie")
        Me.BtnDebitVitesse.UseVisualStyleBackColor = True
        '
        'BtnDebProba
        '
        Me.BtnDebProba.Location = New System.Drawing.Point(222, 279)
        Me.BtnDebProba.Name = "BtnDebProba"
        Me.BtnDebProba.Size = New System.Drawing.Size(190, 50)
        Me.BtnDebProba.TabIndex = 12
        Me.BtnDebProba.Text = "Débits probables EF et ECS"
        Me.BtnDebProba.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnDebProba, "Dimensionnement du débit probable pour l'eau froide sanitaire et l'eau chaude sa" &
        "nitaire suivant le DTU 60.1")
        Me.BtnDebProba.UseVisualStyleBackColor = True
        '
        'BtnLoiMelange
        '
        Me.BtnLoiMelange.Location = New System.Drawing.Point(650, 218)
        Me.BtnLoiMelange.Name = "BtnLoiMelange"
        Me.BtnLoiMelange.Size = New System.Drawing.Size(190, 50)
        Me.BtnLoiMelange.TabIndex = 16
        Me.BtnLoiMelange.Text = "Loi des mélanges"
        Me.BtnLoiMelange.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.BtnLoiMelange, "Accès au formulaire pour le calcul de la loi des mélanges")
        Me.BtnLoiMelange.UseVisualStyleBackColor = True
        '
        'BtnBclEC
        '
        Me.BtnBclEC.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBclEC.Location = New System.Drawing.Point(12, 279)
        Me.BtnBclEC.Name = "BtnBclEC"
        Me.BtnBclEC.Size = New System.Drawing.Size(190, 50)
        Me.BtnBclEC.TabIndex = 3
        Me.BtnBclEC.Text = "Dimensionnement boucle eau chaude sanitaire"
        Me.BtnBclEC.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(650, 279)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(190, 50)
        Me.Button1.TabIndex = 17
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnApropos
        '
        Me.BtnApropos.Image = CType(resources.GetObject("BtnApropos.Image"), System.Drawing.Image)
        Me.BtnApropos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnApropos.Location = New System.Drawing.Point(699, 9)
        Me.BtnApropos.Name = "BtnApropos"
        Me.BtnApropos.Size = New System.Drawing.Size(121, 31)
        Me.BtnApropos.TabIndex = 18
        Me.BtnApropos.Text = "A propos ..."
        Me.BtnApropos.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Monotype Corsiva", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.Location = New System.Drawing.Point(32, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(597, 80)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Calculette de plomberie"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnConfig
        '
        Me.BtnConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnConfig.Location = New System.Drawing.Point(700, 58)
        Me.BtnConfig.Name = "BtnConfig"
        Me.BtnConfig.Size = New System.Drawing.Size(120, 31)
        Me.BtnConfig.TabIndex = 19
        Me.BtnConfig.Text = "Configuration"
        Me.BtnConfig.UseVisualStyleBackColor = True
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(853, 342)
        Me.Controls.Add(Me.BtnConfig)
        Me.Controls.Add(Me.BtnApropos)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnLoiMelange)
        Me.Controls.Add(Me.BtnProdECS)
        Me.Controls.Add(Me.BtnDebitVitesse)
        Me.Controls.Add(Me.BtnDebProba)
        Me.Controls.Add(Me.BtnEvacEP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnEvacEU_EV)
        Me.Controls.Add(Me.BtnDimEF)
        Me.Controls.Add(Me.BtnBclEC)
        Me.Controls.Add(Me.BtnVanneRegulation)
        Me.Controls.Add(Me.BtnConversion)
        Me.Controls.Add(Me.BtnDimEC)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculette Plomberie"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnDimEC As System.Windows.Forms.Button
    Friend WithEvents BtnVanneRegulation As System.Windows.Forms.Button
    Friend WithEvents BtnConversion As System.Windows.Forms.Button
    Friend WithEvents BtnEvacEU_EV As System.Windows.Forms.Button
    Friend WithEvents BtnDimEF As System.Windows.Forms.Button
    Friend WithEvents BtnBclEC As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnDebProba As System.Windows.Forms.Button
    Friend WithEvents BtnEvacEP As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnDebitVitesse As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BtnLoiMelange As System.Windows.Forms.Button
    Friend WithEvents BtnProdECS As System.Windows.Forms.Button
    Friend WithEvents BtnApropos As System.Windows.Forms.Button
    Friend WithEvents BtnConfig As System.Windows.Forms.Button
End Class
