''' <summary>
''' Applies the mixing law to water streams in one of two modes, chosen by two radio buttons. In the
''' first mode, the hot and cold flows and temperatures give the mixed flow and temperature. In the
''' second, the mixed flow and temperature plus the cold and hot temperatures give the hot and cold
''' flows. The radio handler shows only the input boxes the current mode reads. The calculate button
''' checks each box it needs with one helper, which marks errors on an error provider, then parses
''' the values and writes the answer to a label.
''' </summary>
Public Class frmLoiMelange

    ' Chargement du formulaire
    Private Sub frmLoiMelange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If the button was not already checked, checking it raises the shared CheckedChanged
        ' handler, which sets the starting field layout.
        RbtnEMTemp.Checked = True
        lblResult.Visible = False


    End Sub

    ' Action si on coche un bouton radio dans le groupbox
    Private Sub RbtnEMTemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnEMTemp.CheckedChanged, _
                                                                                                           RbtnECdebit.CheckedChanged

        ' Both radio buttons share this handler, so one switch runs it twice (once for the
        ' unchecked button, once for the checked one), and both runs give the same layout. The hot
        ' and cold temperature boxes stay visible in both branches because both formulas read
        ' them.
        If RbtnEMTemp.Checked = True Then

            LblEM.Visible = False

            lblEMtemp.Visible = False
            txtEMtemp.Visible = False

            lblEMdebit.Visible = False
            txtEMdebit.Visible = False

            lblECdebit.Visible = True
            txtECdebit.Visible = True
            Me.ActiveControl = txtECdebit

            lblECtemp.Visible = True
            txtECtemp.Visible = True

            lblEFdebit.Visible = True
            txtEFdebit.Visible = True

            lblEFtemp.Visible = True
            txtEFtemp.Visible = True


        Else

            LblEM.Visible = True

            lblEMtemp.Visible = True
            txtEMtemp.Visible = True

            lblEMdebit.Visible = True
            txtEMdebit.Visible = True

            txtEMdebit.Focus()

            lblECdebit.Visible = False
            txtECdebit.Visible = False

            lblECtemp.Visible = True
            txtECtemp.Visible = True

            lblEFdebit.Visible = False
            txtEFdebit.Visible = False

            lblEFtemp.Visible = True
            txtEFtemp.Visible = True

        End If

    End Sub

    'Calcul selon la loi des mélanges
    Private Sub BtnTb4Calcul_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTb4Calcul.Click

        ' Hiding the label first means a failed check leaves no stale answer on screen.
        lblResult.Visible = False

        Dim eMtemp, eMdebit, eFtemp, eCtemp, eFdebit, EcDebit As Double

        If RbtnEMTemp.Checked = True Then

            ' Fields are checked in order and the first bad one exits, so the error marks on the
            ' boxes after it are not updated.
            If gestionderreur(txtECtemp) = True Then eCtemp = CDbl(txtECtemp.Text) Else Exit Sub
            If gestionderreur(txtECdebit) = True Then EcDebit = CDbl(txtECdebit.Text) Else Exit Sub
            If gestionderreur(txtEFtemp) = True Then eFtemp = CDbl(txtEFtemp.Text) Else Exit Sub
            If gestionderreur(txtEFdebit) = True Then eFdebit = CDbl(txtEFdebit.Text) Else Exit Sub


            eMdebit = eFdebit + EcDebit
            ' The mixed temperature is the flow-weighted average: 2 L/s at 60°C with 3 L/s at 10°C
            ' gives 5 L/s and (120 + 30) / 5 = 30°C.
            eMtemp = ((eCtemp * EcDebit) + (eFtemp * eFdebit)) / eMdebit

            lblResult.Visible = True
            lblResult.Text = "Le débit de l'Eau Mitigée sera de " & eMdebit.ToString("#0.00") & "L/s et la température sera de " _
                             & eMtemp.ToString("#0.00") & "°C."

        ElseIf RbtnECdebit.Checked = True Then

            If gestionderreur(txtEMtemp) = True Then eMtemp = CDbl(txtEMtemp.Text) Else Exit Sub
            If gestionderreur(txtEMdebit) = True Then eMdebit = CDbl(txtEMdebit.Text) Else Exit Sub
            If gestionderreur(txtEFtemp) = True Then eFtemp = CDbl(txtEFtemp.Text) Else Exit Sub
            If gestionderreur(txtECtemp) = True Then eCtemp = CDbl(txtECtemp.Text) Else Exit Sub

            ' Solves the heat balance for the hot flow, EC = EM × (TM − TF) / (TC − TF): 5 L/s at
            ' 30°C from 10°C cold and 60°C hot gives 5 × 20 / 50 = 2 L/s hot, leaving 3 L/s cold.
            EcDebit = (eMdebit * (eMtemp - eFtemp)) / (eCtemp - eFtemp)
            eFdebit = eMdebit - EcDebit
            lblResult.Visible = True
            lblResult.Text = "Le débit de l'Eau chaude sera de " & EcDebit.ToString("#0.00") & "L/s  et le débit de l'Eau froide sera de " _
                              & eFdebit.ToString("#0.00") & "L/s"
        End If

    End Sub


    ' Gestion d'erreur (champ numérique et non nul)
    Private Function gestionderreur(ByVal mondouble As TextBox) As Boolean

        ' Returns True only when the text is non-empty and IsNumeric accepts it. Callers convert
        ' the text with CDbl only after that. The empty case is tested first so it gets its own
        ' message.
        If mondouble.Text = "" Then

            EP1.SetError(mondouble, "le champ n'a pas été renseigné!!")
            Return False

        ElseIf IsNumeric(mondouble.Text) = False Then

            EP1.SetError(mondouble, "le champ n'est pas une valeur numérique !!")
            Return False

        End If

        ' An empty message removes any error mark left on this box by an earlier failed attempt.
        EP1.SetError(mondouble, "")
        Return True

    End Function

    ' TextBox
    Private Sub txtEMdebit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEMdebit.KeyPress
        ' All six boxes send their keystrokes to the same General filter with the same two flags.
        General.Gestion_Keypress(e, txtEMdebit, True, False)
    End Sub
    Private Sub txtEMtemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEMtemp.KeyPress
        General.Gestion_Keypress(e, txtEMtemp, True, False)
    End Sub
    Private Sub txtECdebit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtECdebit.KeyPress
        General.Gestion_Keypress(e, txtECdebit, True, False)
    End Sub
    Private Sub txtECtemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtECtemp.KeyPress
        General.Gestion_Keypress(e, txtECtemp, True, False)
    End Sub
    Private Sub txtEFdebit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEFdebit.KeyPress
        General.Gestion_Keypress(e, txtEFdebit, True, False)
    End Sub
    Private Sub txtEFtemp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEFtemp.KeyPress
        General.Gestion_Keypress(e, txtEFtemp, True, False)
    End Sub

End Class
