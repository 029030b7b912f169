Imports System.IO

Namespace Editeur

    ''' <summary>
    ''' Visualisation d'une note de calcul au format RTF
    ''' </summary>
    Public Class frmEdit

        ''' <summary>
        ''' Charge la note de calcul du fichier Chemin et affiche le formulaire
        ''' </summary>
        Public Sub Affichage_frmEdit(ByVal Chemin As String)
            If String.IsNullOrEmpty(Chemin) OrElse Not File.Exists(Chemin) Then
                MessageBox.Show("Aucune note de calcul à afficher." & Environment.NewLine &
                                "Lancez d'abord le calcul.", "Note de calcul", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Dispose()
                Exit Sub
            End If
            Try
                RtbNote.LoadFile(Chemin, RichTextBoxStreamType.RichText)
                Me.Text = "Note de calcul - " & Path.GetFileName(Chemin)
                Me.Show()
            Catch ex As Exception
                MessageBox.Show("Impossible d'afficher la note de calcul" & Environment.NewLine &
                                "Exception: " & ex.Message, "Note de calcul", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Dispose()
            End Try
        End Sub

    End Class

End Namespace
