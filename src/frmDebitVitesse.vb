''' <summary>
''' Pipe sizing calculator form: the user chooses with two radio buttons whether to enter a flow
''' velocity or a flow rate, types that value, and the calculate button fills five two-column grids,
''' one per pipe material, with the other quantity for every listed size. Each grid row pairs a name
''' from a Nom_ array with a result computed from the Di_ array at the same index, through the
''' circular cross-section area π·Di²/4. gestionderreur checks the input, flags the text box through
''' EP1, and stops the calculation on empty or non-numeric text. The radio-button handlers enable
''' only the box that matches the chosen mode and clear the other one, so the click handler reads a
''' single value.
''' </summary>
Public Class frmDebitVitesse


#Region "Déclaration des variables"

#End Region

#Region "Contrôle sur champ non renseigné"
    '*************************************************************************************
    '* Fonction gestionderreur. Fonction appelée pour vérifier si les champs sont remplis *   
    '*************************************************************************************
    Private Function gestionderreur(ByVal obj As TextBox) As Boolean
        ' Returns True only when the text is non-empty and IsNumeric accepts it, so the caller's
        ' CDbl conversion can follow; each failure attaches its message to the box through EP1,
        ' and success removes any earlier message.
        If obj.Text = "" Then
            EP1.SetError(obj, "le champ n'a pas été renseigné!!")
            Return (False)
        ElseIf Not IsNumeric(obj.Text) Then
            EP1.SetError(obj, "le champ n'est pas une valeur numérique !!")
            Return (False)
        Else
            EP1.SetError(obj, "")
            Return (True)
        End If
    End Function
#End Region

#Region "Controle de saisie"
    Private Sub TxtVitesse_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVitesse.KeyPress
        ' Both input boxes hand every keystroke to the shared Gestion_Keypress helper with the
        ' same two flags, so they are handled alike.
        EF_ECS.General.Gestion_Keypress(e, TxtVitesse, True, False)
    End Sub
    Private Sub TxtDebit_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDebit.KeyPress
        EF_ECS.General.Gestion_Keypress(e, TxtDebit, True, False)
    End Sub
#End Region

#Region "Lancement du calcul"
    Private Sub BtnCalcul_Click(sender As System.Object, e As System.EventArgs) Handles BtnCalcul.Click
        ' i holds the entered velocity when RbtnDebit is checked and j the entered flow rate when
        ' RbtnVitesse is checked; the unused one stays 0.
        Dim i As Double
        Dim j As Double

        'Controle sur le premier champ à renseigner.
        'Vitesse
        If RbtnDebit.Checked = True Then
            ' If validation fails, the grids are left untouched and the error icon tells the
            ' user.
            If gestionderreur(TxtVitesse) = True Then i = CDbl(TxtVitesse.Text) Else Exit Sub
        End If

        'Debit
        If RbtnVitesse.Checked = True Then
            ' If neither radio button is checked, both reads are skipped, j stays 0 and the
            ' velocity branches below fill every grid with 0.00.
            If gestionderreur(TxtDebit) = True Then j = CDbl(TxtDebit.Text) Else Exit Sub
        End If

        'Tube cuivre
        Me.Dgv1.Rows.Clear()
        ' Only this first grid has its rows and columns cleared; the four grids below are reshaped
        ' in place by setting ColumnCount and RowCount.
        Me.Dgv1.Columns.Clear()
        With Me.Dgv1
            .RowHeadersVisible = False
            .ColumnCount = 2
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Name = "Dénomination"
            .Columns(0).Width = 100
            .Columns(1).Width = 100
            ' One row per copper size; the loop reads Di_Cu with the same index n, so Di_Cu must
            ' be at least as long as Nom_Cu.
            .RowCount = Nom_Cu.Length


            If RbtnDebit.Checked = True Then
                .Columns(1).Name = "Débit" & vbNewLine & "(L/s)"

                For n As Integer = 0 To Nom_Cu.Length - 1
                    Dim débit As Double
                    .Item(0, n).Value = Nom_Cu(n)
                    ' Flow is section area × velocity × 1000: a diameter of 0.02 and a velocity of
                    ' 1 give π×0.02²/4 ≈ 3.1416e-4, times 1000 = 0.314, shown as 0.31; the format
                    ' also groups thousands.
                    débit = Math.PI * Di_Cu(n) ^ 2 / 4 * i * 1000
                    .Item(1, n).Value = débit.ToString("#,##0.00")
                Next
            Else
                ' Chr(39) supplies the apostrophe of d'écoulement, and vbNewLine splits the header
                ' over two lines.
                .Columns(1).Name = "Vitesse d" & Chr(39) & "écoulement" & vbNewLine & "(m/s)"
                For n As Integer = 0 To Nom_Cu.Length - 1
                    Dim vitesse As Double
                    .Item(0, n).Value = Nom_Cu(n)
                    ' Velocity inverts the flow formula: 0.5 L/s through a diameter of 0.02 gives
                    ' 0.0005 / 3.1416e-4 ≈ 1.59. A zero diameter gives an infinite Double rather
                    ' than an exception.
                    vitesse = j / 1000 / (Math.PI * Di_Cu(n) ^ 2 / 4)
                    .Item(1, n).Value = vitesse.ToString("#0.00")
                Next
            End If
        End With

        'Tube acier galvanisé
        With Me.Dgv2
            ' Galvanised steel grid: same layout and formulas as the copper grid, driven by the
            ' Nom_Ag and Di_Ag pair, which must match in length the same way.
            .RowHeadersVisible = False
            .ColumnCount = 2
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Name = "Dénomination"
            .Columns(0).Width = 100
            .Columns(1).Width = 100
            .RowCount = Nom_Ag.Length
            If RbtnDebit.Checked = True Then
                .Columns(1).Name = "Débit" & vbNewLine & "(L/s)"
                For n As Integer = 0 To Nom_Ag.Length - 1
                    Dim débit As Double
                    .Item(0, n).Value = Nom_Ag(n)
                    débit = Math.PI * Di_Ag(n) ^ 2 / 4 * i * 1000
                    .Item(1, n).Value = débit.ToString("#,##0.00")
                Next
            Else
                .Columns(1).Name = "Vitesse d" & Chr(39) & "écoulement" & vbNewLine & "(m/s)"
                For n As Integer = 0 To Nom_Ag.Length - 1
                    Dim vitesse As Double
                    .Item(0, n).Value = Nom_Ag(n)
                    vitesse = j / 1000 / (Math.PI * Di_Ag(n) ^ 2 / 4)
                    .Item(1, n).Value = vitesse.ToString("#0.00")
                Next
            End If
        End With

        'Tube PER
        With Me.Dgv3
            ' PER grid: same layout and formulas, driven by Nom_PER and Di_PER.
            .RowHeadersVisible = False
            .ColumnCount = 2
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Name = "Dénomination"
            .Columns(0).Width = 100
            .Columns(1).Width = 100
            .RowCount = Nom_PER.Length
            If RbtnDebit.Checked = True Then
                .Columns(1).Name = "Débit" & vbNewLine & "(L/s)"
                For n As Integer = 0 To Nom_PER.Length - 1
                    Dim débit As Double
                    .Item(0, n).Value = Nom_PER(n)
                    débit = Math.PI * Di_PER(n) ^ 2 / 4 * i * 1000
                    .Item(1, n).Value = débit.ToString("#,##0.00")
                Next
            Else
                .Columns(1).Name = "Vitesse d" & Chr(39) & "écoulement" & vbNewLine & "(m/s)"
                For n As Integer = 0 To Nom_PER.Length - 1
                    Dim vitesse As Double
                    .Item(0, n).Value = Nom_PER(n)
                    vitesse = j / 1000 / (Math.PI * Di_PER(n) ^ 2 / 4)
                    .Item(1, n).Value = vitesse.ToString("#0.00")
                Next
            End If
        End With

        'Tube Multicouche
        With Me.Dgv4
            ' Multilayer grid: same layout and formulas, driven by Nom_MultiC and Di_MultiC.
            .RowHeadersVisible = False
            .ColumnCount = 2
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Name = "Dénomination"
            .Columns(0).Width = 100
            .Columns(1).Width = 100
            .RowCount = Nom_MultiC.Length
            If RbtnDebit.Checked = True Then
                .Columns(1).Name = "Débit" & vbNewLine & "(L/s)"
                For n As Integer = 0 To Nom_MultiC.Length - 1
                    Dim débit As Double
                    .Item(0, n).Value = Nom_MultiC(n)
                    débit = Math.PI * Di_MultiC(n) ^ 2 / 4 * i * 1000
                    .Item(1, n).Value = débit.ToString("#,##0.00")
                Next
            Else
                .Columns(1).Name = "Vitesse d" & Chr(39) & "écoulement" & vbNewLine & "(m/s)"
                For n As Integer = 0 To Nom_MultiC.Length - 1
                    Dim vitesse As Double
                    .Item(0, n).Value = Nom_MultiC(n)
                    vitesse = j / 1000 / (Math.PI * Di_MultiC(n) ^ 2 / 4)
                    .Item(1, n).Value = vitesse.ToString("#0.00")
                Next
            End If
        End With

        'Tube PVC-C
        With Me.Dgv5
            ' PVC-C grid: same layout and formulas, driven by Nom_PVC_C and Di_PVC_C.
            .RowHeadersVisible = False
            .ColumnCount = 2
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(0).Name = "Dénomination"
            .Columns(0).Width = 100
            .Columns(1).Width = 100
            .RowCount = Nom_PVC_C.Length
            If RbtnDebit.Checked = True Then
                .Columns(1).Name = "Débit" & vbNewLine & "(L/s)"
                For n As Integer = 0 To Nom_PVC_C.Length - 1
                    Dim débit As Double
                    .Item(0, n).Value = Nom_PVC_C(n)
                    débit = Math.PI * Di_PVC_C(n) ^ 2 / 4 * i * 1000
                    .Item(1, n).Value = débit.ToString("#,##0.00")
                Next
            Else
                .Columns(1).Name = "Vitesse d" & Chr(39) & "écoulement" & vbNewLine & "(m/s)"
                For n As Integer = 0 To Nom_PVC_C.Length - 1
                    Dim vitesse As Double
                    .Item(0, n).Value = Nom_PVC_C(n)
                    vitesse = j / 1000 / (Math.PI * Di_PVC_C(n) ^ 2 / 4)
                    .Item(1, n).Value = vitesse.ToString("#0.00")
                Next
            End If
        End With
    End Sub

    Private Sub RbtnDebit_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbtnDebit.CheckedChanged
        ' Checking this button selects velocity input and puts the cursor in its box; unchecking
        ' it empties and disables TxtVitesse, so a stale velocity is not kept once flow input is
        ' chosen.
        If RbtnDebit.Checked = True Then
            TxtVitesse.Enabled = True
            TxtVitesse.Focus()
        Else
            TxtVitesse.Text = ""
            TxtVitesse.Enabled = False
        End If
    End Sub

    Private Sub RbtnVitesse_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RbtnVitesse.CheckedChanged
        ' Mirror of the handler above for flow input: TxtDebit is enabled and focused only while
        ' RbtnVitesse is checked, and is emptied when it is unchecked.
        If RbtnVitesse.Checked = True Then
            TxtDebit.Enabled = True
            TxtDebit.Focus()
        Else
            TxtDebit.Text = ""
            TxtDebit.Enabled = False
        End If
    End Sub
#End Region

End Class
