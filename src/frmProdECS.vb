''' <summary>
''' Computes the power a plate heat exchanger needs from four entered values and shows it with the
''' flow. A click first reads and validates the fields through Lecture_données, which calls
''' gestionderreur on each text box and flags errors, and the calculation runs only if every field
''' passed.
''' </summary>
Public Class frmProdECS

    Private Sub BtnCalcul_Click(sender As System.Object, e As System.EventArgs) Handles BtnCalcul.Click
        Dim Tec As Double
        Dim Tprod As Double
        Dim Q As Double
        Dim Q_S As Double
        Dim Verif As Boolean = True
        Dim P As Double

        Lecture_données(Verif, Tec, Tprod, Q, Q_S)
        ' Verif starts True here and Lecture_données can only set it to False, so one rejected
        ' field is enough to skip the calculation.
        If Not Verif Then Exit Sub

        ' For example, Q_S 1.2, Q 1000, Tprod 60 and Tec 10 give 1.2 × 1.163 × 1000 × 50 / 1000 =
        ' 69.78, displayed as 69.8.
        P = Q_S * 1.163 * Q * (Tprod - Tec) / 1000
        LblResult.Text = "L'échangeur à plaque devra avoir une puissance de " & _
             P.ToString("#,##0.0") & " kW pour un débit de " & _
             Q.ToString("#,##0.0") & " L/h."

    End Sub

    Private Sub Lecture_données(ByRef Verif As Boolean, ByRef Tef As Double, ByRef Tprod As Double, _
                                ByRef Q As Double, ByRef Sup As Double)

        ' Every field is checked even after an earlier one fails, so all invalid boxes get their
        ' error marker in one click.
        If gestionderreur(TxtEF) Then Tef = TxtEF.Text Else Verif = False
        If gestionderreur(txtTprod) Then Tprod = txtTprod.Text Else Verif = False
        If gestionderreur(txtQ) Then Q = txtQ.Text Else Verif = False
        If gestionderreur(TxtSurprod) Then Sup = TxtSurprod.Text Else Verif = False

    End Sub

    Private Function gestionderreur(ByVal e As TextBox) As Boolean

        If e.Text = "" Then
            EP1.SetError(e, "le champ n'a pas été renseigné!!")
            gestionderreur = False
        Else
            If Not IsNumeric(e.Text) Then
                EP1.SetError(e, "le champ n'est pas une valeur numérique !!")
                gestionderreur = False
            Else
                If e.Text <= 0 Then
                    EP1.SetError(e, "la valeur ne peut pas nulle ou négative!")
                    gestionderreur = False
                Else
                    ' An empty message removes any marker left by an earlier failed click.
                    EP1.SetError(e, "")
                    gestionderreur = True
                End If
            End If
        End If

    End Function

    Private Sub frmProdECS_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        LblResult.Text = ""
        ' Focus starts on the production temperature box rather than the first field.
        Me.ActiveControl = txtTprod
    End Sub

End Class
