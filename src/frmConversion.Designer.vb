<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConversion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConversion))
        Me.lblmmCE = New System.Windows.Forms.Label()
        Me.TxtPression = New System.Windows.Forms.TextBox()
        Me.cbPr1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.lblmCE = New System.Windows.Forms.Label()
        Me.lblmBar = New System.Windows.Forms.Label()
        Me.lblBar = New System.Windows.Forms.Label()
        Me.lblPa = New System.Windows.Forms.Label()
        Me.lbldaPa = New System.Windows.Forms.Label()
        Me.lblKPa = New System.Windows.Forms.Label()
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblmmCE
        '
        Me.lblmmCE.BackColor = System.Drawing.Color.White
        Me.lblmmCE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblmmCE.Location = New System.Drawing.Point(201, 37)
        Me.lblmmCE.Name = "lblmmCE"
        Me.lblmmCE.Size = New System.Drawing.Size(74, 18)
        Me.lblmmCE.TabIndex = 1
        Me.lblmmCE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPression
        '
        Me.TxtPression.Location = New System.Drawing.Point(12, 109)
        Me.TxtPression.Name = "TxtPression"
        Me.TxtPression.Size = New System.Drawing.Size(71, 20)
        Me.TxtPression.TabIndex = 2
        '
        'cbPr1
        '
        Me.cbPr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPr1.FormattingEnabled = True
        Me.cbPr1.Items.AddRange(New Object() {"(daPa)", "(bar)", "(mCE)", "(mmCE)"})
        Me.cbPr1.Location = New System.Drawing.Point(89, 109)
        Me.cbPr1.Name = "cbPr1"
        Me.cbPr1.Size = New System.Drawing.Size(70, 21)
        Me.cbPr1.TabIndex = 160
        Me.cbPr1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(249, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 15)
        Me.Label2.TabIndex = 161
        Me.Label2.Text = "Conversion :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(281, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "(mmCE)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(281, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 165
        Me.Label4.Text = "(mCE)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(281, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 169
        Me.Label5.Text = "(Bar)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(281, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "(mBar)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(281, 222)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 175
        Me.Label7.Text = "(KPa)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(281, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 173
        Me.Label8.Text = "(daPa)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(281, 162)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 171
        Me.Label9.Text = "(Pa)"
        '
        'BtnCalcul
        '
        Me.BtnCalcul.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCalcul.Image = CType(resources.GetObject("BtnCalcul.Image"), System.Drawing.Image)
        Me.BtnCalcul.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCalcul.Location = New System.Drawing.Point(32, 185)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(127, 25)
        Me.BtnCalcul.TabIndex = 224
        Me.BtnCalcul.Text = "Calcul"
        Me.BtnCalcul.UseVisualStyleBackColor = True
        '
        'lblmCE
        '
        Me.lblmCE.BackColor = System.Drawing.Color.White
        Me.lblmCE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblmCE.Location = New System.Drawing.Point(201, 68)
        Me.lblmCE.Name = "lblmCE"
        Me.lblmCE.Size = New System.Drawing.Size(74, 18)
        Me.lblmCE.TabIndex = 225
        Me.lblmCE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblmBar
        '
        Me.lblmBar.BackColor = System.Drawing.Color.White
        Me.lblmBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblmBar.Location = New System.Drawing.Point(201, 97)
        Me.lblmBar.Name = "lblmBar"
        Me.lblmBar.Size = New System.Drawing.Size(74, 18)
        Me.lblmBar.TabIndex = 226
        Me.lblmBar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBar
        '
        Me.lblBar.BackColor = System.Drawing.Color.White
        Me.lblBar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBar.Location = New System.Drawing.Point(201, 128)
        Me.lblBar.Name = "lblBar"
        Me.lblBar.Size = New System.Drawing.Size(74, 18)
        Me.lblBar.TabIndex = 227
        Me.lblBar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPa
        '
        Me.lblPa.BackColor = System.Drawing.Color.White
        Me.lblPa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPa.Location = New System.Drawing.Point(201, 159)
        Me.lblPa.Name = "lblPa"
        Me.lblPa.Size = New System.Drawing.Size(74, 18)
        Me.lblPa.TabIndex = 228
        Me.lblPa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbldaPa
        '
        Me.lbldaPa.BackColor = System.Drawing.Color.White
        Me.lbldaPa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldaPa.Location = New System.Drawing.Point(201, 186)
        Me.lbldaPa.Name = "lbldaPa"
        Me.lbldaPa.Size = New System.Drawing.Size(74, 18)
        Me.lbldaPa.TabIndex = 229
        Me.lbldaPa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblKPa
        '
        Me.lblKPa.BackColor = System.Drawing.Color.White
        Me.lblKPa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKPa.Location = New System.Drawing.Point(201, 219)
        Me.lblKPa.Name = "lblKPa"
        Me.lblKPa.Size = New System.Drawing.Size(74, 18)
        Me.lblKPa.TabIndex = 230
        Me.lblKPa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'frmConversion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 262)
        Me.Controls.Add(Me.lblKPa)
        Me.Controls.Add(Me.lbldaPa)
        Me.Controls.Add(Me.lblPa)
        Me.Controls.Add(Me.lblBar)
        Me.Controls.Add(Me.lblmBar)
        Me.Controls.Add(Me.lblmCE)
        Me.Controls.Add(Me.BtnCalcul)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbPr1)
        Me.Controls.Add(Me.TxtPression)
        Me.Controls.Add(Me.lblmmCE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmConversion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conversion de valeurs de pression"
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblmmCE As System.Windows.Forms.Label
    Friend WithEvents TxtPression As System.Windows.Forms.TextBox
    Friend WithEvents cbPr1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnCalcul As System.Windows.Forms.Button
    Friend WithEvents lblmCE As System.Windows.Forms.Label
    Friend WithEvents lblmBar As System.Windows.Forms.Label
    Friend WithEvents lblBar As System.Windows.Forms.Label
    Friend WithEvents lblPa As System.Windows.Forms.Label
    Friend WithEvents lbldaPa As System.Windows.Forms.Label
    Friend WithEvents lblKPa As System.Windows.Forms.Label
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
End Class
