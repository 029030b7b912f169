<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoiMelange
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoiMelange))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RbtnECdebit = New System.Windows.Forms.RadioButton()
        Me.RbtnEMTemp = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnTb4Calcul = New System.Windows.Forms.Button()
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LblEM = New System.Windows.Forms.Label()
        Me.lblEMdebit = New System.Windows.Forms.Label()
        Me.lblEMtemp = New System.Windows.Forms.Label()
        Me.txtEMdebit = New System.Windows.Forms.TextBox()
        Me.txtEMtemp = New System.Windows.Forms.TextBox()
        Me.txtECtemp = New System.Windows.Forms.TextBox()
        Me.txtECdebit = New System.Windows.Forms.TextBox()
        Me.lblECtemp = New System.Windows.Forms.Label()
        Me.lblECdebit = New System.Windows.Forms.Label()
        Me.lblEC = New System.Windows.Forms.Label()
        Me.txtEFdebit = New System.Windows.Forms.TextBox()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.lblEFdebit = New System.Windows.Forms.Label()
        Me.lblEF = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEFtemp = New System.Windows.Forms.TextBox()
        Me.lblEFtemp = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RbtnECdebit)
        Me.GroupBox1.Controls.Add(Me.RbtnEMTemp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(260, 145)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Que désirez-vous calculer ?"
        '
        'RbtnECdebit
        '
        Me.RbtnECdebit.AutoSize = True
        Me.RbtnECdebit.Location = New System.Drawing.Point(9, 114)
        Me.RbtnECdebit.Name = "RbtnECdebit"
        Me.RbtnECdebit.Size = New System.Drawing.Size(50, 17)
        Me.RbtnECdebit.TabIndex = 6
        Me.RbtnECdebit.TabStop = True
        Me.RbtnECdebit.Text = "Débit"
        Me.RbtnECdebit.UseVisualStyleBackColor = True
        '
        'RbtnEMTemp
        '
        Me.RbtnEMTemp.AutoSize = True
        Me.RbtnEMTemp.Location = New System.Drawing.Point(9, 57)
        Me.RbtnEMTemp.Name = "RbtnEMTemp"
        Me.RbtnEMTemp.Size = New System.Drawing.Size(85, 17)
        Me.RbtnEMTemp.TabIndex = 5
        Me.RbtnEMTemp.TabStop = True
        Me.RbtnEMTemp.Text = "Température"
        Me.RbtnEMTemp.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Eau chaude / eau froide : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Eau mitigée : "
        '
        'BtnTb4Calcul
        '
        Me.BtnTb4Calcul.Image = CType(resources.GetObject("BtnTb4Calcul.Image"), System.Drawing.Image)
        Me.BtnTb4Calcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnTb4Calcul.Location = New System.Drawing.Point(113, 429)
        Me.BtnTb4Calcul.Name = "BtnTb4Calcul"
        Me.BtnTb4Calcul.Size = New System.Drawing.Size(110, 25)
        Me.BtnTb4Calcul.TabIndex = 3
        Me.BtnTb4Calcul.Text = "Calcul"
        Me.ToolTip1.SetToolTip(Me.BtnTb4Calcul, "Cliquez pour lancer le calcul")
        Me.BtnTb4Calcul.UseVisualStyleBackColor = True
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'LblEM
        '
        Me.LblEM.AutoSize = True
        Me.LblEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEM.Location = New System.Drawing.Point(12, 199)
        Me.LblEM.Name = "LblEM"
        Me.LblEM.Size = New System.Drawing.Size(71, 13)
        Me.LblEM.TabIndex = 2
        Me.LblEM.Text = "Eau mitigée : "
        '
        'lblEMdebit
        '
        Me.lblEMdebit.AutoSize = True
        Me.lblEMdebit.Location = New System.Drawing.Point(12, 238)
        Me.lblEMdebit.Name = "lblEMdebit"
        Me.lblEMdebit.Size = New System.Drawing.Size(63, 13)
        Me.lblEMdebit.TabIndex = 4
        Me.lblEMdebit.Text = "Débit (L/s) :"
        '
        'lblEMtemp
        '
        Me.lblEMtemp.AutoSize = True
        Me.lblEMtemp.Location = New System.Drawing.Point(149, 238)
        Me.lblEMtemp.Name = "lblEMtemp"
        Me.lblEMtemp.Size = New System.Drawing.Size(93, 13)
        Me.lblEMtemp.TabIndex = 5
        Me.lblEMtemp.Text = "Température (°C) :"
        '
        'txtEMdebit
        '
        Me.txtEMdebit.Location = New System.Drawing.Point(81, 235)
        Me.txtEMdebit.Name = "txtEMdebit"
        Me.txtEMdebit.Size = New System.Drawing.Size(50, 20)
        Me.txtEMdebit.TabIndex = 6
        '
        'txtEMtemp
        '
        Me.txtEMtemp.Location = New System.Drawing.Point(248, 235)
        Me.txtEMtemp.Name = "txtEMtemp"
        Me.txtEMtemp.Size = New System.Drawing.Size(50, 20)
        Me.txtEMtemp.TabIndex = 7
        '
        'txtECtemp
        '
        Me.txtECtemp.Location = New System.Drawing.Point(248, 309)
        Me.txtECtemp.Name = "txtECtemp"
        Me.txtECtemp.Size = New System.Drawing.Size(50, 20)
        Me.txtECtemp.TabIndex = 12
        '
        'txtECdebit
        '
        Me.txtECdebit.Location = New System.Drawing.Point(81, 309)
        Me.txtECdebit.Name = "txtECdebit"
        Me.txtECdebit.Size = New System.Drawing.Size(50, 20)
        Me.txtECdebit.TabIndex = 11
        '
        'lblECtemp
        '
        Me.lblECtemp.AutoSize = True
        Me.lblECtemp.Location = New System.Drawing.Point(149, 312)
        Me.lblECtemp.Name = "lblECtemp"
        Me.lblECtemp.Size = New System.Drawing.Size(93, 13)
        Me.lblECtemp.TabIndex = 10
        Me.lblECtemp.Text = "Température (°C) :"
        '
        'lblECdebit
        '
        Me.lblECdebit.AutoSize = True
        Me.lblECdebit.Location = New System.Drawing.Point(12, 312)
        Me.lblECdebit.Name = "lblECdebit"
        Me.lblECdebit.Size = New System.Drawing.Size(63, 13)
        Me.lblECdebit.TabIndex = 9
        Me.lblECdebit.Text = "Débit (L/s) :"
        '
        'lblEC
        '
        Me.lblEC.AutoSize = True
        Me.lblEC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEC.Location = New System.Drawing.Point(12, 273)
        Me.lblEC.Name = "lblEC"
        Me.lblEC.Size = New System.Drawing.Size(74, 13)
        Me.lblEC.TabIndex = 8
        Me.lblEC.Text = "Eau chaude : "
        '
        'txtEFdebit
        '
        Me.txtEFdebit.Location = New System.Drawing.Point(84, 389)
        Me.txtEFdebit.Name = "txtEFdebit"
        Me.txtEFdebit.Size = New System.Drawing.Size(50, 20)
        Me.txtEFdebit.TabIndex = 16
        '
        'lblResult
        '
        Me.lblResult.AutoEllipsis = True
        Me.lblResult.Location = New System.Drawing.Point(53, 518)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(251, 37)
        Me.lblResult.TabIndex = 15
        Me.lblResult.Text = "Température (°C) :"
        '
        'lblEFdebit
        '
        Me.lblEFdebit.AutoSize = True
        Me.lblEFdebit.Location = New System.Drawing.Point(15, 392)
        Me.lblEFdebit.Name = "lblEFdebit"
        Me.lblEFdebit.Size = New System.Drawing.Size(63, 13)
        Me.lblEFdebit.TabIndex = 14
        Me.lblEFdebit.Text = "Débit (L/s) :"
        '
        'lblEF
        '
        Me.lblEF.AutoSize = True
        Me.lblEF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEF.Location = New System.Drawing.Point(15, 353)
        Me.lblEF.Name = "lblEF"
        Me.lblEF.Size = New System.Drawing.Size(64, 13)
        Me.lblEF.TabIndex = 13
        Me.lblEF.Text = "Eau froide : "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 491)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 16)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Résultat : "
        '
        'txtEFtemp
        '
        Me.txtEFtemp.Location = New System.Drawing.Point(248, 389)
        Me.txtEFtemp.Name = "txtEFtemp"
        Me.txtEFtemp.Size = New System.Drawing.Size(50, 20)
        Me.txtEFtemp.TabIndex = 20
        '
        'lblEFtemp
        '
        Me.lblEFtemp.AutoSize = True
        Me.lblEFtemp.Location = New System.Drawing.Point(149, 392)
        Me.lblEFtemp.Name = "lblEFtemp"
        Me.lblEFtemp.Size = New System.Drawing.Size(93, 13)
        Me.lblEFtemp.TabIndex = 19
        Me.lblEFtemp.Text = "Température (°C) :"
        '
        'frmLoiMelange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 573)
        Me.Controls.Add(Me.txtEFtemp)
        Me.Controls.Add(Me.lblEFtemp)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtEFdebit)
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.lblEFdebit)
        Me.Controls.Add(Me.lblEF)
        Me.Controls.Add(Me.txtECtemp)
        Me.Controls.Add(Me.txtECdebit)
        Me.Controls.Add(Me.lblECtemp)
        Me.Controls.Add(Me.lblECdebit)
        Me.Controls.Add(Me.lblEC)
        Me.Controls.Add(Me.txtEMtemp)
        Me.Controls.Add(Me.txtEMdebit)
        Me.Controls.Add(Me.lblEMtemp)
        Me.Controls.Add(Me.lblEMdebit)
        Me.Controls.Add(Me.BtnTb4Calcul)
        Me.Controls.Add(Me.LblEM)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLoiMelange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loi des Mélanges"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RbtnECdebit As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnEMTemp As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblEM As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtEFdebit As System.Windows.Forms.TextBox
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents lblEFdebit As System.Windows.Forms.Label
    Friend WithEvents lblEF As System.Windows.Forms.Label
    Friend WithEvents txtECtemp As System.Windows.Forms.TextBox
    Friend WithEvents txtECdebit As System.Windows.Forms.TextBox
    Friend WithEvents lblECtemp As System.Windows.Forms.Label
    Friend WithEvents lblECdebit As System.Windows.Forms.Label
    Friend WithEvents lblEC As System.Windows.Forms.Label
    Friend WithEvents txtEMtemp As System.Windows.Forms.TextBox
    Friend WithEvents txtEMdebit As System.Windows.Forms.TextBox
    Friend WithEvents lblEMtemp As System.Windows.Forms.Label
    Friend WithEvents lblEMdebit As System.Windows.Forms.Label
    Friend WithEvents BtnTb4Calcul As System.Windows.Forms.Button
    Friend WithEvents txtEFtemp As System.Windows.Forms.TextBox
    Friend WithEvents lblEFtemp As System.Windows.Forms.Label
End Class
