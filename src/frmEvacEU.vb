''' <summary>
''' Dimensionnement du collecteur des évacuations des eaux usées et des eaux vannes (EU/EV),
''' en système séparatif ou unitaire (code_calcul.Calcul_Collecteur_EU)
''' </summary>
Public Class frmEvacEU

    ''' <summary>
    ''' Path of the calculation note. It is passed ByRef to code_calcul.Calcul_Collecteur_EU and is
    ''' read afterwards by BtnEdit_Click to open the note, so it only holds a usable path after a
    ''' successful call with Editeur set to True.
    ''' </summary>
    Private Fichier_NotedeCalcul As String

    ''' <summary>Nombre d'appareils, dans l'ordre des paramètres de Calcul_Collecteur_EU</summary>
    Private Function Appareils() As TextBox()
        ' The order matters because index k here becomes Nb(k), and Nb(0) to Nb(13) are passed by
        ' position. Reordering the boxes would silently swap appliance counts. A new array is
        ' built on each call.
        Return {TxtLavabo, TxtBaignoire, TxtDouche, TxtWCdirect, TxtWCsiphon, TxtBidet, TxtBonde, TxtBac,
                TxtUrinoir, TxtUrinoirSiphon, TxtLaveLinge, TxtLaveVaisselle, TxtEvier, TxtLavaboColl}
    End Function

    ''' <summary>
    ''' This aligns the enabled state of the flow and slope boxes with the radio buttons at startup.
    ''' The appliance boxes share one KeyPress handler, which is attached here instead of through
    ''' Handles.
    ''' </summary>
    Private Sub frmEvacEU_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TxtDebitEP.Enabled = RbtnUnitaire.Checked
        TxtPente.Enabled = RbtnPenteImpose.Checked
        For Each t As TextBox In Appareils()
            AddHandler t.KeyPress, AddressOf Appareil_KeyPress
        Next
    End Sub

    Private Sub BtnCalcul_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCalcul.Click
        ' Verif is passed as a literal, so the success flag is discarded here. Input errors still
        ' show through EP1 marks and the message box.
        Call Calcul_Collecteur(False, True)
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        ' Verif reste vrai seulement si la lecture et le calcul ont réussi: la note est alors ouverte
        Dim Verif As Boolean = True
        ' Editeur True asks the calculation to also write the note, whose path comes back in
        ' Fichier_NotedeCalcul.
        Call Calcul_Collecteur(True, Verif)
        If Verif Then
            Try
                ' Aff.Editeur picks the viewer: 1 opens the internal editor form, 2 opens WordPad
                ' with the path quoted so spaces survive, and 3 starts the path itself through the
                ' shell. Any other value opens nothing.
                Select Case Aff.Editeur
                    Case 1
                        Dim f2 As New Editeur.frmEdit
                        f2.Affichage_frmEdit(Fichier_NotedeCalcul)
                    Case 2
                        Dim wordpadProcessInfo = New ProcessStartInfo("wordpad.exe")
                        wordpadProcessInfo.WindowStyle = ProcessWindowStyle.Normal
                        wordpadProcessInfo.Arguments = """" & Fichier_NotedeCalcul & """"
                        System.Diagnostics.Process.Start(wordpadProcessInfo)
                    Case 3
                        'Word
                        Dim word As New ProcessStartInfo("word.exe")
                        word.WindowStyle = ProcessWindowStyle.Normal
                        word.Arguments = Fichier_NotedeCalcul
                        System.Diagnostics.Process.Start(word.Arguments)
                End Select
            Catch ex As Exception
                Dim message As String = "Impossible d'afficher la note de calcul" & Environment.NewLine _
                    & "Exception: " & ex.Message & ex.StackTrace
                MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' This reads and validates the inputs, runs the collector sizing and fills the grid. Verif is
    ''' ByRef and is only ever cleared, here or by the callee, so a caller must pass True to learn
    ''' whether everything succeeded.
    ''' </summary>
    Private Sub Calcul_Collecteur(ByVal Editeur As Boolean, ByRef Verif As Boolean)
        Dim Nb(13) As Integer
        Dim DebitEP As Double
        Dim Pente As Double
        Dim Debit As Double
        Dim Diam_col(5) As Double
        Dim V_col(5) As Double

        Try
            ' The previous result is cleared first, so a failed run leaves an empty grid rather
            ' than stale figures.
            Dgv1.Rows.Clear()
            Dgv1.Columns.Clear()

            'Lecture
            Dim k As Integer
            ' Every box is checked even after an earlier failure, so each invalid field gets its
            ' error mark in the same pass.
            For k = 0 To 13
                If gestionEntier(Appareils()(k)) Then
                    Nb(k) = CInt(Appareils()(k).Text)
                Else
                    Verif = False
                End If
            Next
            If RbtnUnitaire.Checked Then
                ' The entered flow is divided by 1000 before the call, so 2 becomes 0.002. In
                ' separate-system mode DebitEP stays 0.
                If gestionderreur(TxtDebitEP) Then DebitEP = CDbl(TxtDebitEP.Text) / 1000 Else Verif = False
            End If
            If RbtnPenteImpose.Checked Then
                ' Without an imposed slope, Pente stays 0 and the grid later shows five results
                ' instead of one.
                If gestionderreur(TxtPente) Then Pente = CDbl(TxtPente.Text) Else Verif = False
            End If
            If Verif = False Then Exit Sub

            'Calcul et édition
            Call code_calcul.Calcul_Collecteur_EU(Nb(0), Nb(1), Nb(2), Nb(3), Nb(4), Nb(5), Nb(6), Nb(7), Nb(8), Nb(9), Nb(10), Nb(11), Nb(12), Nb(13),
                                                  DebitEP, RbtnUnitaire.Checked, RbtnPenteImpose.Checked, Pente,
                                                  Diam_col, Debit, V_col, Editeur, Fichier_NotedeCalcul, Verif)
            ' The callee can also clear Verif. The grid then keeps no columns or rows.
            If Verif = False Then Exit Sub

            'Affichage des résultats
            With Dgv1
                .ColumnCount = 5
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(0).Name = "Pente" & vbCrLf & "(cm/m)" : .Columns(0).Width = 80
                .Columns(1).Name = "Débit" & vbCrLf & "(L/s)" : .Columns(1).Width = 80
                .Columns(2).Name = "Diamètre collecteur" & vbCrLf & "(mm)" : .Columns(2).Width = 150
                .Columns(3).Name = "Vitesse d'écoulement" & vbCrLf & "(m/s)" : .Columns(3).Width = 150
                .Columns(4).Name = "Tube PVC" & Environment.NewLine & "retenu" : .Columns(4).Width = 110
                .RowHeadersVisible = False
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' With an imposed slope, only element 0 of Diam_col and V_col is shown, next to
                ' the entered slope. Otherwise rows 0 to 4 show elements 1 to 5, and the slope
                ' column shows k itself. For example, row 2 reads slope 3 with Diam_col(3), and
                ' element 0 is not displayed.
                If RbtnPenteImpose.Checked Then
                    .RowCount = 1
                    Ligne_Resultat(0, 0, Pente, Debit, Diam_col, V_col)
                Else
                    .RowCount = 5
                    For k = 1 To 5
                        Ligne_Resultat(k - 1, k, k, Debit, Diam_col, V_col)
                    Next
                End If
            End With
            Beep()

        Catch ex As Exception
            ' Clearing Verif here stops BtnEdit_Click from opening a note after an exception.
            Verif = False
            Dim message As String = "Erreur " & Environment.NewLine _
                                    & "Exception: " & ex.Message & ex.StackTrace
            MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Ligne i du tableau: résultat k des tableaux de diamètres (m) et de vitesses</summary>
    Private Sub Ligne_Resultat(ByVal i As Integer, ByVal k As Integer, ByVal Pente As Double, ByVal Debit As Double, ByVal Diam_col() As Double, ByVal V_col() As Double)
        With Dgv1
            .Item(0, i).Value = Pente.ToString("#,##0.0")
            .Item(1, i).Value = Debit.ToString("#,##0.00")
            ' Diam_col holds metres and is shown in millimetres, so 0.1 becomes "100". The PVC
            ' label is derived from the same value in metres.
            .Item(2, i).Value = (Diam_col(k) * 1000).ToString("#,##0")
            .Item(3, i).Value = V_col(k).ToString("#,##0.00")
            .Item(4, i).Value = code_calcul.libel_diametre_PVC(Diam_col(k))
        End With
    End Sub

    Private Function gestionderreur(ByVal e As TextBox) As Boolean
        ' Empty and non-numeric text both fail. On success any earlier mark on the box is cleared,
        ' so a corrected field loses its error icon on the next run.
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

    ''' <summary>Nombre d'appareils: entier positif ou nul</summary>
    Private Function gestionEntier(ByVal e As TextBox) As Boolean
        If Not gestionderreur(e) Then Return False
        Dim n As Double = CDbl(e.Text)
        ' Negatives and fractions are rejected: "2.5" fails because Fix(2.5) is 2, while "3.0"
        ' passes and CInt later turns it into 3.
        If n < 0 OrElse n <> Fix(n) Then
            EP1.SetError(e, "le champ doit être un nombre entier positif ou nul !!")
            Return False
        End If
        Return True
    End Function

    Private Sub Appareil_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Gestion_Keypress(e, CType(sender, TextBox), True, True)
    End Sub

    Private Sub TxtDebitEP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDebitEP.KeyPress
        Gestion_Keypress(e, TxtDebitEP, True, False)
    End Sub

    Private Sub TxtPente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPente.KeyPress
        Gestion_Keypress(e, TxtPente, True, False)
    End Sub

    Private Sub RbtnUnitaire_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnUnitaire.CheckedChanged
        TxtDebitEP.Enabled = RbtnUnitaire.Checked
        ' Clearing the text when the mode is left means re-selecting it starts from an empty
        ' field. Calcul_Collecteur reads this box only while the radio button is checked.
        If Not RbtnUnitaire.Checked Then TxtDebitEP.Text = ""
    End Sub

    Private Sub RbtnPenteImpose_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbtnPenteImpose.CheckedChanged
        TxtPente.Enabled = RbtnPenteImpose.Checked
        If Not RbtnPenteImpose.Checked Then TxtPente.Text = ""
    End Sub

    Private Sub BtnHlpCollecteurEU_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHlpCollecteurEU.Click
        Dim frmAide1 As New frmAide
        ' FichierAide is set before Show and selects the help page by number. Each click creates a
        ' new help form.
        FichierAide = 21
        frmAide1.Show()
    End Sub

    Private Sub BtnHlpAideGenerale_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnHlpAideGenerale.Click
        Dim frmAide1 As New frmAide
        FichierAide = 22
        frmAide1.Show()
    End Sub

End Class
