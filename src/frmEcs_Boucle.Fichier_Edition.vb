' Saving reads the visible tabs back into the shared General.Reseau model and then serializes it.
' The four readers run in a fixed order, each taking Verif by reference, and the first one that
' returns False stops the save before Aff.FileName is changed or SerializeData runs. The two
' section readers merge the section on screen into _Tuyau or _TuyauR by its 1-based number: past
' the end it is appended, otherwise the existing item is overwritten. Reset builds a fresh
' Installation but carries over Modele_Calcul, then redraws the form through the Load handler.
Imports System.IO
Partial Public Class frmEcs_Boucle
    Inherits System.Windows.Forms.Form

    Private Sub BtnSauvegarde_Click(sender As Object, e As EventArgs) Handles BtnSauvegarde.Click

        ' Verif starts True and is shared by all four readers, so a reader that never assigns it
        ' passes on the value left by the previous one.
        Dim Verif As Boolean = True
        Try
            With SaveFileDialog1
                .Title = "Enregistrer le projet sous ..."
                .DefaultExt = "txt"
                .AddExtension = True
                .CheckPathExists = True
                .CreatePrompt = False
                .OverwritePrompt = True
                .ValidateNames = True
                .ShowHelp = True
                ' The start folder is "data" beside the parent of the working directory, e.g. a
                ' working directory of ...\App\bin gives ...\App\data.
                .InitialDirectory = Directory.GetParent(Directory.GetCurrentDirectory()).ToString() & "\data"
                .Filter = "Fichiers textes (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
                .FilterIndex = 1
                .RestoreDirectory = True
                Dim dr As DialogResult = .ShowDialog()
                ' Cancel skips reading and saving entirely but still reaches the Dispose below.
                If dr = System.Windows.Forms.DialogResult.OK Then

                    If .FileName <> "" Then
                        'Sauvegarde des données que si le nom du fichier est valide

                        'Lectures contenus onglets
                        Lecture_Onglet_Reseau_Distrib(Verif)
                        ' Order is distribution, loop, common pressure losses, then sizing
                        ' criteria; each check exits at once, so a later tab is never read after
                        ' an earlier one fails.
                        If Verif = False Then
                            MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Réseau de distribution", "Module BECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        Lecture_Onglet_Reseau_Boucle_ECS(Verif)
                        If Verif = False Then
                            MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Reseau boucle ECS", "Module BECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        Lecture_PdcCommun(Verif)
                        If Verif = False Then
                            MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Pertes de charges communes", "Module BECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        Lecture_Crit_Dim(Verif)
                        If Verif = False Then
                            MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Pertes de charges communes", "Module BECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If

                        ' The chosen path goes into Aff.FileName before SerializeData(2) is
                        ' called, since no file name is passed to it here.
                        Aff.FileName = .FileName
                        SerializeData(2)
                    End If

                End If
            End With
            SaveFileDialog1.Dispose()
        Catch ex As Exception
            ' Any exception from the dialog or from a reader, such as CInt on a non-numeric
            ' section label, ends up here with its stack trace.
            MessageBox.Show("Erreur lors de la sauvegarde: " & Environment.NewLine & ex.Message & ex.StackTrace, "Module BECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a new Tuyau from the distribution tab through Lecture_Reseau_Distrib and merges it
    ''' into General.Reseau._Tuyau at position LblTronçon - 1. If that reader sets Verif to False,
    ''' the list is left untouched.
    ''' </summary>
    Private Sub Lecture_Onglet_Reseau_Distrib(ByRef Verif As Boolean)
        Dim no_tronçon As Integer
        Dim Tr As New Tuyau

        ' The blank section shown after the last stored one is not a section.
        If CInt(LblTronçon.Text) > General.Reseau._Tuyau.Count And General.Reseau._Tuyau.Count > 0 And TxtL.Text = String.Empty Then Exit Sub

        ' With 3 stored sections, label 4 and an empty length, the check above returns with Verif
        ' unchanged, so the save goes on without adding a section.
        Lecture_Reseau_Distrib(Tr, Verif)
        If Verif = False Then
            Exit Sub
        End If

        no_tronçon = CType(LblTronçon.Text, Integer)
        With General.Reseau
            ' With Count = 3, label 4 appends a fourth item and label 2 overwrites index 1; any
            ' label above Count is appended at the end of the list.
            If ._Tuyau.Count < no_tronçon Then
                ._Tuyau.Add(Tr)
            Else
                ' Fields are copied onto the stored object instead of replacing it, so it keeps
                ' its identity and any fields not listed here keep their old values.
                ._Tuyau.Item(no_tronçon - 1).L = Tr.L
                ._Tuyau.Item(no_tronçon - 1).PdcLoc = Tr.PdcLoc
                ._Tuyau.Item(no_tronçon - 1).Mat = Tr.Mat
                ._Tuyau.Item(no_tronçon - 1).Øimp = Tr.Øimp
                ._Tuyau.Item(no_tronçon - 1).Øint = Tr.Øint
                ._Tuyau.Item(no_tronçon - 1).Nom = Tr.Nom
                ' Clear empties the old upstream list object before the reference is swapped for
                ' Tr's list, so anything still holding the old list sees it empty.
                ._Tuyau.Item(no_tronçon - 1).Tronçon_Amont.Clear()
                ._Tuyau.Item(no_tronçon - 1).Tronçon_Amont = Tr.Tronçon_Amont
                ._Tuyau.Item(no_tronçon - 1).Isol_ep = Tr.Isol_ep
                ._Tuyau.Item(no_tronçon - 1).Isol_λ = Tr.Isol_λ
                ._Tuyau.Item(no_tronçon - 1).Isol_T = Tr.Isol_T
                ._Tuyau.Item(no_tronçon - 1).Pth = Tr.Pth
                ._Tuyau.Item(no_tronçon - 1).Pth_Val_Directe = Tr.Pth_Val_Directe

            End If

        End With
    End Sub
    ''' <summary>
    ''' Mirrors the distribution reader for the loop tab: it uses LblTronçonR, TxtLR and
    ''' Lecture_Reseau_Collecteur_Boucle, and writes into _TuyauR. Instead of the upstream list, it
    ''' copies Tronçon_Aval and Tronçon_Distrib.
    ''' </summary>
    Private Sub Lecture_Onglet_Reseau_Boucle_ECS(ByRef Verif As Boolean)
        Dim no_tronçon As Integer
        Dim Tr As New Tuyau

        ' Same rule for the loop tab: a number past the stored sections with an empty length is
        ' the blank entry and is not saved.
        If CInt(LblTronçonR.Text) > General.Reseau._TuyauR.Count And General.Reseau._TuyauR.Count > 0 And TxtLR.Text = String.Empty Then Exit Sub

        Lecture_Reseau_Collecteur_Boucle(Tr, Verif)
        If Verif = False Then
            Exit Sub
        End If

        no_tronçon = CType(LblTronçonR.Text, Integer)
        With General.Reseau
            If ._TuyauR.Count < no_tronçon Then
                ._TuyauR.Add(Tr)
            Else
                ' Same merge rule as _Tuyau: an existing index is updated field by field, and a
                ' number past Count was appended above.
                ._TuyauR.Item(no_tronçon - 1).L = Tr.L
                ._TuyauR.Item(no_tronçon - 1).PdcLoc = Tr.PdcLoc
                ._TuyauR.Item(no_tronçon - 1).Mat = Tr.Mat
                ._TuyauR.Item(no_tronçon - 1).Øimp = Tr.Øimp
                ._TuyauR.Item(no_tronçon - 1).Øint = Tr.Øint
                ._TuyauR.Item(no_tronçon - 1).Nom = Tr.Nom
                ._TuyauR.Item(no_tronçon - 1).Tronçon_Aval.Clear()
                ._TuyauR.Item(no_tronçon - 1).Tronçon_Aval = Tr.Tronçon_Aval
                ._TuyauR.Item(no_tronçon - 1).Tronçon_Distrib = Tr.Tronçon_Distrib
                ._TuyauR.Item(no_tronçon - 1).Isol_ep = Tr.Isol_ep
                ._TuyauR.Item(no_tronçon - 1).Isol_λ = Tr.Isol_λ
                ._TuyauR.Item(no_tronçon - 1).Isol_T = Tr.Isol_T
                ._TuyauR.Item(no_tronçon - 1).Pth = Tr.Pth
                ._TuyauR.Item(no_tronçon - 1).Pth_Val_Directe = Tr.Pth_Val_Directe

            End If

        End With
    End Sub

    Private Sub frmEcs_Boucle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title states that no file is loaded. Section 1 of each network tab is then drawn
        ' blank, followed by the common losses and sizing criteria tabs.
        Text = "Dimensionnement boucle réseau eau chaude sanitaire : [aucun fichier chargé ]"
        Affichage_Tronçon_Vierge(1)
        Affichage_TronçonBcl_Vierge(1)
        Affichage_PdcCommun()
        Affichage_Crit_Dim()
    End Sub

    ''' <summary>
    ''' Empties the job, keeping the network type, and shows the blank form.
    ''' </summary>
    Private Sub BtnZero_Click(sender As Object, e As EventArgs) Handles BtnZero.Click
        ' The first tab is selected before the model is replaced, so the user lands on the
        ' distribution tab.
        Tc1.SelectTab(0)
        ' Modele_Calcul is read before the new Installation replaces the model, which is the only
        ' setting carried over.
        Dim Modele As Integer = Reseau.Modele_Calcul
        Reseau = New Installation
        Reseau.Modele_Calcul = Modele
        Fichier_NotedeCalcul = String.Empty
        ' Both section labels go back to 1, so the next save treats section 1 as the current one
        ' in each tab.
        LblTronçon.Text = "1"
        LblTronçonR.Text = "1"
        ' Reusing the Load handler redraws every tab from the empty model and resets the window
        ' title.
        frmEcs_Boucle_Load(sender, e)
    End Sub

    Private Sub frmEcs_Boucle_FormClosing(sender As Object, e As FormClosingEventArgs)
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Dim message As String
        Dim title As String
        Try
            'Note de calcul avec quel éditeur?
            Select Case Aff.Editeur
                Case 1
                    ' Case 1 hands the note path to the program's own editor form.
                    Dim ed As New Editeur.frmEdit
                    ed.Affichage_frmEdit(Fichier_NotedeCalcul)
                Case 2
                    Dim p As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo("wordpad.exe")
                    p.WindowStyle = ProcessWindowStyle.Normal
                    ' The path is wrapped in double quotes so that WordPad reads a path with
                    ' spaces as a single argument.
                    p.Arguments = """" & Fichier_NotedeCalcul & """"
                    Process.Start(p)
                Case 3
                    Dim p As System.Diagnostics.ProcessStartInfo = New System.Diagnostics.ProcessStartInfo("word.exe")
                    p.WindowStyle = ProcessWindowStyle.Normal
                    p.Arguments = Fichier_NotedeCalcul
                    Process.Start(p.Arguments)
            End Select

        Catch ex As Exception
            ' The error box uses the form's current caption as its title, and it reports any
            ' failure to start the editor.
            title = Text
            message = "Impossible d'afficher la note de calcul" & Environment.NewLine & "Exception: " & ex.Message & ex.StackTrace
            MessageBox.Show(message, title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    Private Sub BtnHlpRECStherm_Click(sender As Object, e As EventArgs) Handles BtnHlpRECStherm.Click
        Dim frmAide1 As New frmAide
        ' FichierAide is shared state and is set before Show so the new help window can pick it
        ' up; each click opens another window.
        FichierAide = 10
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpPdcBoucleECS_Click(sender As Object, e As EventArgs) Handles BtnHlpPdcBoucleECS.Click
        Dim frmAide1 As New frmAide
        FichierAide = 1
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpPositionOrgReglage_Click(sender As Object, e As EventArgs) Handles BtnHlpPositionOrgReglage.Click
        Dim frmAide1 As New frmAide
        FichierAide = 3
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpVminBoucle_Click(sender As Object, e As EventArgs) Handles BtnHlpVminBoucle.Click
        Dim frmAide1 As New frmAide
        FichierAide = 2
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpTmECS_Click(sender As Object, e As EventArgs) Handles BtnHlpTmECS.Click
        Dim frmAide1 As New frmAide
        FichierAide = 12
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpHMVC_Click(sender As Object, e As EventArgs) Handles BtnHlpHMVC.Click
        Dim frmAide1 As New frmAide
        ' The two help buttons next to TxtHMVC and TxtHMVrd both select topic 13.
        FichierAide = 13
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpHMVrd_Click(sender As Object, e As EventArgs) Handles BtnHlpHMVrd.Click
        Dim frmAide1 As New frmAide
        FichierAide = 13
        frmAide1.Show()
    End Sub

    Private Sub TxtPth_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPth.KeyPress
        ' Every text box routes its keystrokes to Gestion_Keypress with the flags True, False,
        ' except TxtNumAvalR, which passes True, True.
        Gestion_Keypress(e, TxtPth, True, False)
    End Sub

    Private Sub TxtepR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtepR.KeyPress
        Gestion_Keypress(e, TxtepR, True, False)
    End Sub

    Private Sub TxtClap_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtClap.KeyPress
        Gestion_Keypress(e, TxtClap, True, False)
    End Sub

    Private Sub TxtDebMin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDebMin.KeyPress
        Gestion_Keypress(e, TxtDebMin, True, False)
    End Sub

    Private Sub TxtDistrib_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDistrib.KeyPress
        Gestion_Keypress(e, TxtDistrib, True, False)
    End Sub

    Private Sub TxtdT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtdT.KeyPress
        Gestion_Keypress(e, TxtdT, True, False)
    End Sub

    Private Sub TxtdTboucle_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtdTboucle.KeyPress
        Gestion_Keypress(e, TxtdTboucle, True, False)
    End Sub

    Private Sub TxtDtECS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDtECS.KeyPress
        Gestion_Keypress(e, TxtDtECS, True, False)
    End Sub

    Private Sub TxtdTR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtdTR.KeyPress
        Gestion_Keypress(e, TxtdTR, True, False)
    End Sub

    Private Sub Txtep_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txtep.KeyPress
        Gestion_Keypress(e, Txtep, True, False)
    End Sub

    Private Sub TxtHMVC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtHMVC.KeyPress
        Gestion_Keypress(e, TxtHMVC, True, False)
    End Sub

    Private Sub TxtHMVrd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtHMVrd.KeyPress
        Gestion_Keypress(e, TxtHMVrd, True, False)
    End Sub

    Private Sub TxtL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtL.KeyPress
        Gestion_Keypress(e, TxtL, True, False)
    End Sub

    Private Sub TxtLambda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtLambda.KeyPress
        Gestion_Keypress(e, TxtLambda, True, False)
    End Sub

    Private Sub TxtLambdaR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtLambdaR.KeyPress
        Gestion_Keypress(e, TxtLambdaR, True, False)
    End Sub

    Private Sub TxtLR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtLR.KeyPress
        Gestion_Keypress(e, TxtLR, True, False)
    End Sub

    Private Sub TxtNumAvalR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNumAvalR.KeyPress
        ' This is the only handler that passes True as the last flag.
        Gestion_Keypress(e, TxtNumAvalR, True, True)
    End Sub

    Private Sub TxtPdcLocal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPdcLocal.KeyPress
        Gestion_Keypress(e, TxtPdcLocal, True, False)
    End Sub

    Private Sub TxtPdcR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPdcR.KeyPress
        Gestion_Keypress(e, TxtPdcR, True, False)
    End Sub

    Private Sub TxtPdcVanne_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPdcVanne.KeyPress
        Gestion_Keypress(e, TxtPdcVanne, True, False)
    End Sub

    Private Sub TxtPrepECS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPrepECS.KeyPress
        Gestion_Keypress(e, TxtPrepECS, True, False)
    End Sub

    Private Sub TxtPthR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPthR.KeyPress
        Gestion_Keypress(e, TxtPthR, True, False)
    End Sub

    Private Sub TxtTempProd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtTempProd.KeyPress
        Gestion_Keypress(e, TxtTempProd, True, False)
    End Sub

    Private Sub TxtTrAmont_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtTrAmont.KeyPress
        Gestion_Keypress(e, TxtTrAmont, True, False)
    End Sub

    Private Sub TxtVmin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtVmin.KeyPress
        Gestion_Keypress(e, TxtVmin, True, False)
    End Sub
End Class
