' Converts a pressure typed in one unit into several units shown in labels. The click handler
' validates and reads the text into the shared Pression field, gestionPression rescales it in
' place to metres of water column from the combo selection, and every label derives from that
' value.
Option Strict On
Public Class frmConversion
    ''' <summary>
    ''' Holds the raw input after Lecture, then the mCE value after gestionPression.
    ''' </summary>
    Dim Pression As Double

    Private Sub BtnCalcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalcul.Click
        Dim verif As Boolean = True
        Lecture(verif)
        If verif = True Then
            gestionPression(cbPr1, Pression)
            lblmmCE.Text = (Pression * 1000).ToString("#,##0")
            lblmCE.Text = (Pression * 1).ToString("#,##0.000")
            lblmBar.Text = (Pression * 100).ToString("#,##0.0")
            lblBar.Text = (Pression / 10).ToString("#,##0.000")
            ' Uses 1 mCE as 9810 Pa; e.g. 2 bar becomes 20 mCE and shows 196,200 Pa.
            lblPa.Text = (Pression * 1000 * 9.81).ToString("#,##0")
            lbldaPa.Text = (((Pression * 1000) * 9.81) / 10).ToString("#,##0")
            lblKPa.Text = (((Pression * 1000) * 9.81) / 1000).ToString("#,##0.00")
        End If

    End Sub
    Private Sub Lecture(ByRef Verif As Boolean)
        If gestionderreur(TxtPression) = True Then
            Pression = CDbl(TxtPression.Text)
        Else
            Verif = False
        End If
    End Sub
    Private Function gestionderreur(ByVal e As TextBox) As Boolean

        If e.Text = "" Then
            EP1.SetError(e, "le champ n'a pas été renseigné!!")
            Return False
        Else
            If Not IsNumeric(e.Text) Then
                EP1.SetError(e, "le champ n'est pas une valeur numérique !!")
                Return False
            Else
                EP1.SetError(e, "")
                Return True
            End If
        End If

    End Function

    Private Sub gestionPression(ByVal e As ComboBox, ByRef Var1 As Double)
        Select Case e.SelectedIndex
            ' No selection is treated as daPa; 981 daPa make one mCE.
            Case -1, 0  '(daPa)
                Var1 = Var1 / 981.0# '9.81 * 100 = 981
            Case 1 '(bar)
                Var1 = Var1 * 10
            ' Already in mCE, so the value passes unchanged.
            Case 2 '(mCE)
            Case 3 '(mmCE)
                Var1 = Var1 / 1000.0#
        End Select
    End Sub

End Class
