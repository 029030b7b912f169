<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVanneRegulation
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDebit = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtPdc = New System.Windows.Forms.TextBox()
        Me.BtnCalcul = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblKv = New System.Windows.Forms.Label()
        Me.EP1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.Label1.Text = "Débit traversant la vanne (l/s)"
        '
        'TxtDebit
        '
        Me.TxtDebit.Location = New System.Drawing.Point(220, 12)
        Me.TxtDebit.Name = "TxtDebit"
        Me.TxtDebit.Size = New System.Drawing.Size(80, 20)
        Me.TxtDebit.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Text = "Perte de charge de la vanne (mCE)"
        '
        'TxtPdc
        '
        Me.TxtPdc.Location = New System.Drawing.Point(220, 42)
        Me.TxtPdc.Name = "TxtPdc"
        Me.TxtPdc.Size = New System.Drawing.Size(80, 20)
        Me.TxtPdc.TabIndex = 1
        '
        'BtnCalcul
        '
        Me.BtnCalcul.Location = New System.Drawing.Point(220, 75)
        Me.BtnCalcul.Name = "BtnCalcul"
        Me.BtnCalcul.Size = New System.Drawing.Size(80, 25)
        Me.BtnCalcul.TabIndex = 2
        Me.BtnCalcul.Text = "Calcul"
        Me.BtnCalcul.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.Label3.Text = "Coefficient Kv (m³/h)"
        '
        'LblKv
        '
        Me.LblKv.BackColor = System.Drawing.Color.White
        Me.LblKv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblKv.Location = New System.Drawing.Point(220, 112)
        Me.LblKv.Name = "LblKv"
        Me.LblKv.Size = New System.Drawing.Size(80, 20)
        Me.LblKv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EP1
        '
        Me.EP1.ContainerControl = Me
        '
        'frmVanneRegulation
        '
        Me.AcceptButton = Me.BtnCalcul
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 150)
        Me.Controls.Add(Me.LblKv)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnCalcul)
        Me.Controls.Add(Me.TxtPdc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtDebit)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmVanneRegulation"
        Me.Text = "Coefficient Kv des vannes de régulation"
        CType(Me.EP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDebit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPdc As System.Windows.Forms.TextBox
    Friend WithEvents BtnCalcul As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblKv As System.Windows.Forms.Label
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
End Class
