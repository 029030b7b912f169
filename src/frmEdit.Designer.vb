Namespace Editeur

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmEdit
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
            Me.RtbNote = New System.Windows.Forms.RichTextBox()
            Me.SuspendLayout()
            '
            'RtbNote
            '
            Me.RtbNote.Dock = System.Windows.Forms.DockStyle.Fill
            Me.RtbNote.Name = "RtbNote"
            Me.RtbNote.ReadOnly = True
            Me.RtbNote.BackColor = System.Drawing.Color.White
            Me.RtbNote.TabIndex = 0
            '
            'frmEdit
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(800, 600)
            Me.Controls.Add(Me.RtbNote)
            Me.Name = "frmEdit"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Note de calcul"
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents RtbNote As System.Windows.Forms.RichTextBox
    End Class

End Namespace
