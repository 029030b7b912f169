''' <summary>
''' Formulaire "A propos": nom et version du logiciel
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LblVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub Fermeture(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click, Me.Click, LblTitre.Click, LblVersion.Click
        Me.Close()
    End Sub

End Class
