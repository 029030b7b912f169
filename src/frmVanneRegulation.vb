''' <summary>
''' Calcul du coefficient Kv des vannes de régulation: Kv = 36·Q / √(10·Δp), Q en l/s et Δp en mCE
''' (soit Q en m³/h divisé par √Δp en bar).
''' </summary>
Public Class frmVanneRegulation

    Private Sub BtnCalcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalcul.Click
        Try
            LblKv.Text = ""
            ' Les deux champs sont contrôlés pour signaler toutes les erreurs
            Dim Verif As Boolean = gestionderreur(TxtDebit)
            Verif = gestionderreur(TxtPdc) And Verif
            If Not Verif Then Exit Sub
            Dim Debit As Double = CDbl(TxtDebit.Text)
            Dim Pdc As Double = CDbl(TxtPdc.Text)
            LblKv.Text = (36 * Debit / Math.Sqrt(10 * Pdc)).ToString("#,##0.00")
        Catch ex As Exception
            MessageBox.Show("Erreur " & Environment.NewLine & "Exception: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Function gestionderreur(ByVal e As TextBox) As Boolean
        If e.Text = "" Then
            EP1.SetError(e, "le champ n'a pas été renseigné!!")
            Return False
        ElseIf Not IsNumeric(e.Text) Then
            EP1.SetError(e, "le champ n'est pas une valeur numérique !!")
            Return False
        Else
            EP1.SetError(e, "")
            Return True
        End If
    End Function

    Private Sub TxtDebit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDebit.KeyPress
        Gestion_Keypress(e, TxtDebit, True, False)
    End Sub

    Private Sub TxtPdc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPdc.KeyPress
        Gestion_Keypress(e, TxtPdc, True, False)
    End Sub

End Class
