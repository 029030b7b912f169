' Sizes rainwater downpipes and collectors from roof surface, roof slope and fitting choices
' entered on the form, and can open the resulting calculation note in a text editor. Each Calcul
' or Edit button follows one chain: a Calcul_* method runs a Lecture_* reader, then a
' Verification_* check, then a code_calcul routine, and finally writes the results back into
' labels or a grid. A ByRef Boolean Verif is threaded through every stage, is set to False by any
' failing read or check, and stops the chain at the next test. The CheckedChanged handlers clear
' and disable the text boxes of the mode not chosen, so the readers only meet values for the
' selected input mode.
Imports EF_ECS.General

Partial Public Class frmEvacEP
    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Path of the last calculation note, filled ByRef by the code_calcul routines when Editeur is
    ''' True and read back by the three Edit handlers. It is shared by every tab, so it always holds
    ''' the note of the most recent calculation.
    ''' </summary>
    Private Fichier_NotedeCalcul As String

#End Region

#Region "Controles"

#End Region

#Region "Toiture"

#Region "Lecture_Toiture"

    ''' <summary>
    ''' Fills its ByRef outputs from the tab 2 controls. A value is only converted from text when
    ''' gestionderreur accepts its text box; otherwise Verif is cleared and the output keeps the
    ''' caller's value.
    ''' </summary>
    Private Sub Lecture_Descente_Tuile(ByRef SurfPlan As Double, ByRef SurfBrute As Double, ByRef PenteCouv As Double, ByRef Racc_Cylindre As Boolean, ByRef Racc_Cuvette As Boolean, ByRef Verif As Boolean)

        'Surface de la toiture et pente de l'ouvrage
        If RbtnTb2SurfPlan.Checked = True Then
            'Surface de la toiture en plan
            If gestionderreur(TxtTb2SurfPlan) = True Then
                ' The String to Double conversion uses the current culture, so the decimal
                ' separator must match the system settings.
                SurfPlan = TxtTb2SurfPlan.Text
            Else
                Verif = False
            End If
        End If
        ' In developed-surface mode both the surface and the slope are required, and either
        ' failure clears Verif. gestionPente then receives the slope together with the unit combo
        ' box.
        If RbtnTb2SurfBrute.Checked = True Then
            'Surface de la toiture développée
            If gestionderreur(TxtTb2SurfBrute) = True Then
                SurfBrute = TxtTb2SurfBrute.Text
            Else
                Verif = False
            End If
            'Pente de la toiture
            If gestionderreur(TxtTb2PenteToiture) = True Then
                PenteCouv = TxtTb2PenteToiture.Text
                gestionPente(CbTb2Pente, PenteCouv)
            Else
                Verif = False
            End If
        End If

        'Type de raccord avec la cuvette
        If RbtnTb21Cuvette.Checked = True Then
            ' Each connection flag is set from its own radio button, so both flags are False when
            ' neither button is checked.
            Racc_Cuvette = True
        Else
            Racc_Cuvette = False
        End If
        If RbtnTb21Moignon.Checked = True Then
            Racc_Cylindre = True
        Else
            Racc_Cylindre = False
        End If

    End Sub
#End Region
#Region "Verification_Toiture"

    ''' <summary>
    ''' Checks the surfaces already read, accepting the case where exactly one of them is between 1
    ''' and 1000 m². Verif is only ever cleared here, never set back to True.
    ''' </summary>
    Private Sub Verification_Descente_Tuile(ByVal SurfPlan As Double, ByVal SurfBrute As Double, ByRef Verif As Boolean)
        'Verification de la surface de la toiture
        If SurfPlan < 1 And SurfBrute < 1 Then
            ' Only the unused surface field stays at 0, so this fires when the active one is also
            ' below 1. For example, plan mode with a plan surface of 0.5 gives 0.5 < 1 and 0 < 1,
            ' and the message is shown.
            MsgBox("Erreur: " & vbCrLf _
                   & "La surface de la toiture n'a pas été renseignée.", MsgBoxStyle.Exclamation, Me.Text)
            Verif = False
        End If

        'Vérification des valeurs limites pour les entrées
        If SurfBrute > 1000 Or SurfPlan > 1000 Then
            ' Example: a developed surface of 1200 m² fails here even when its plan projection
            ' would be smaller. The two messages cannot both appear, since this one needs a value
            ' above 1000 and the previous one needs both values below 1.
            MsgBox("Erreur: " & vbCrLf _
                   & "La surface de la toiture est supérieure à 1000 m².", MsgBoxStyle.Exclamation, Me.Text)
            Verif = False
        End If

    End Sub

#End Region
#End Region

#Region "Etancheite"

#Region "Calcul_Etancheite"

    ''' <summary>
    ''' The literal True is passed to a ByRef parameter, so VB hands over a temporary copy and the
    ''' outcome is discarded. Failures show up only through the message boxes of the chain.
    ''' </summary>
    Private Sub BtnTb22Calcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTb22Calcul.Click
        Call Calcul_Descente_EP_Avec_Etancheite(False, True)
    End Sub

#End Region
#Region "Editer_Etancheite"

    ''' <summary>
    ''' Runs the sealed-roof calculation with Editeur = True so that a note file is produced, and
    ''' opens it only if the whole chain left Verif True.
    ''' </summary>
    Private Sub BtnTb22Editer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTb22Editer.Click
        Dim Verif = True
        Call Calcul_Descente_EP_Avec_Etancheite(True, Verif)
        If Verif Then
            Try
                ' Editor choice: 1 opens the program's own viewer form, 2 opens WordPad, and 3
                ' starts a process from the note path. Any other value opens nothing.
                Select Case Aff.Editeur
                    Case 1
                        Dim f2 As New Editeur.frmEdit
                        f2.Affichage_frmEdit(Fichier_NotedeCalcul)

                    Case 2
                        Dim wordpadProcessInfo = New ProcessStartInfo("wordpad.exe")
                        wordpadProcessInfo.WindowStyle = ProcessWindowStyle.Normal
                        ' The path is wrapped in double quotes so that a path containing spaces
                        ' reaches WordPad as a single argument.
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
                ' A launch failure, such as a missing executable, is caught and reported with its
                ' message and stack trace instead of escaping the click handler.
                Dim message As String = "Impossible d'afficher la note de calcul" & _
                                        Environment.NewLine & _
                                        "Exception: " & ex.Message & ex.StackTrace
                MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Sealed-roof downpipe sizing. It reads with Lecture_Descente_Etancheite, validates the
    ''' surfaces with the same limits as the tile case, calls
    ''' code_calcul.Calcul_Descente_Etancheite, and then shows either the computed diameter or the
    ''' fitting dimensions according to the connection shape.
    ''' </summary>
    Private Sub Calcul_Descente_EP_Avec_Etancheite(ByVal Editeur As Boolean, ByRef Verif As Boolean)
        Dim EP As Integer
        Dim EP_calcul As Integer
        Dim SurfPlan As Double
        Dim SurfBrute As Double
        Dim Pente_couv As Double
        'Raccord cuvette
        Dim Racc_Cylindre As Boolean = False
        'Raccord conique/cylindre
        Dim Maçonnerie As Boolean = False
        Dim Acier As Boolean = False
        Dim Bois As Boolean = False
        Dim Autre As Boolean = False
        Dim Racc_Conique As Boolean = False

        'Variables d'entree
        SurfBrute = 0
        SurfPlan = 0
        Pente_couv = 0
        ' Any exception from the text conversions or from the calculation ends up in the message
        ' box at the bottom, and the result labels then keep their previous values.
        Try
            'Lecture
            Call Lecture_Descente_Etancheite(SurfPlan, SurfBrute, Pente_couv, Maçonnerie, Acier, Bois, Autre, Racc_Cylindre, Racc_Conique, Verif)
            ' The check comes before verification, so an invalid field does not trigger a second
            ' "surface not entered" message.
            If Not Verif Then Exit Sub

            'Verification
            Call Verification_Descente_Tuile(SurfPlan, SurfBrute, Verif)
            If Not Verif Then Exit Sub

            ' The four material flags are passed but Racc_Cylindre is not; the connection shape
            ' only affects what is displayed afterwards.
            Call code_calcul.Calcul_Descente_Etancheite(SurfPlan, SurfBrute, Pente_couv, Maçonnerie, Acier, Bois, Autre, EP, EP_calcul, Fichier_NotedeCalcul, Verif, Editeur)

            'Affichages
            If Verif = True Then
                LblTb22DiamEP.BackColor = Color.White
                ' For any non-cylindrical case, including when neither shape is checked, the
                ' fitting panel is shown with dimensions derived from EP_calcul.
                If Racc_Cylindre = False Then
                    LblTb22DiamEP.Text = EP_calcul.ToString
                    PanelTb22.Visible = True
                    ' Dimensions scale from EP_calcul. For example, EP_calcul = 100 gives D = 200,
                    ' a diameter of 100 and h = Fix(150.0) = 150.
                    LblTb22D.Text = (2 * EP_calcul).ToString
                    LblTb22diam.Text = EP_calcul.ToString
                    ' Fix truncates toward zero, so EP_calcul = 75 gives 1.5 × 75 = 112.5, which
                    ' is shown as 112.
                    LblTb22h.Text = Fix(1.5 * EP_calcul).ToString
                ElseIf Racc_Cylindre = True Then
                    ' A cylindrical connection shows EP rather than EP_calcul and leaves PanelTb22
                    ' as it was. RbtnTb22Cylind_CheckedChanged is what hides the panel.
                    LblTb22DiamEP.Text = EP.ToString
                End If
                Beep()
            End If
        Catch ex As Exception
            Dim message As String = "Erreur " & Environment.NewLine &
                                    "Exception: " & ex.Message & ex.StackTrace
            MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#Region "Lecture_Etancheité"

    ''' <summary>
    ''' Same surface and slope reading as Lecture_Descente_Tuile, using the shared tab 2 text boxes,
    ''' plus the support material and connection shape of the sealed-roof section.
    ''' </summary>
    Private Sub Lecture_Descente_Etancheite(ByRef SurfPlan As Double, ByRef SurfBrute As Double, ByRef PenteCouv As Double, ByRef Maçonnerie As Boolean, ByRef Acier As Boolean, ByRef Bois As Boolean, ByRef Autre As Boolean, ByRef Racc_Cylindre As Boolean, ByRef Racc_Conique As Boolean, ByRef Verif As Boolean)


        'Surface de la toiture et pente de l'ouvrage
        If RbtnTb2SurfPlan.Checked = True Then
            'Surface de la toiture en plan
            If gestionderreur(TxtTb2SurfPlan) = True Then
                SurfPlan = TxtTb2SurfPlan.Text
            Else
                Verif = False
            End If
        End If
        If RbtnTb2SurfBrute.Checked = True Then
            'Surface de la toiture développée
            If gestionderreur(TxtTb2SurfBrute) = True Then
                SurfBrute = TxtTb2SurfBrute.Text
            Else
                Verif = False
            End If
            'Pente de la toiture
            If gestionderreur(TxtTb2PenteToiture) = True Then
                PenteCouv = TxtTb2PenteToiture.Text
                gestionPente(CbTb2Pente, PenteCouv)
            Else
                Verif = False
            End If
        End If

        'Type de raccord avec la cuvette
        If RbtnTb22Maçonnerie.Checked = True Then
            ' Each material flag is read independently, so the outputs reflect whatever radio
            ' buttons are checked, including none.
            Maçonnerie = True
        Else
            Maçonnerie = False
        End If
        If RbtnTb22Acier.Checked = True Then
            Acier = True
        Else
            Acier = False
        End If
        If RbtnTb22Bois.Checked = True Then
            Bois = True
        Else
            Bois = False
        End If
        If RbtnTb22Autre.Checked = True Then
            Autre = True
        Else
            Autre = False
        End If


        'Forme du raccord
        If RbtnTb22Conique.Checked = True Then
            ' Both shape flags are False when neither button is checked, and the caller then
            ' treats the case as non-cylindrical.
            Racc_Conique = True
        Else
            Racc_Conique = False
        End If
        If RbtnTb22Cylind.Checked = True Then
            Racc_Cylindre = True
        Else
            Racc_Cylindre = False
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Hides the fitting dimensions as soon as the cylindrical shape is chosen, so values from an
    ''' earlier conical result are not left on screen.
    ''' </summary>
    Private Sub RbtnTb22Cylind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb22Cylind.CheckedChanged
        If RbtnTb22Cylind.Checked = True Then
            PanelTb22.Visible = False
        End If
    End Sub

#End Region

#Region "Regroupement"

#Region "Calcul_Regroupement"

    ''' <summary>
    ''' The literal True again goes to a ByRef parameter through a temporary, so this click only
    ''' shows results or messages.
    ''' </summary>
    Private Sub BtnTb3Calcul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTb3Calcul.Click
        'Calcul
        Call Calcul_Regroup_Descente_EP(False, True)
    End Sub
#End Region
#Region "Edition_Regroupement"

    ''' <summary>
    ''' Runs the grouped-downpipe calculation in note-producing mode, then opens
    ''' Fichier_NotedeCalcul with the editor chosen in Aff.Editeur.
    ''' </summary>
    Private Sub BtnTb3Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTb3Edit.Click
        Dim Verif = True

        'Calcul
        Call Calcul_Regroup_Descente_EP(True, Verif)
        If Verif Then
            Try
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
                Dim message As String = "Impossible d'afficher la note de calcul" & _
                                        Environment.NewLine & _
                                        "Exception: " & ex.Message & ex.StackTrace
                MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If

    End Sub

#End Region
    ''' <summary>
    ''' Sizing for grouped downpipes. It reads tab 3, checks the surfaces and the sealed or unsealed
    ''' choice, then calls code_calcul.Calcul_Regroup_Descente for the pipe size and the combined
    ''' flow.
    ''' </summary>
    Private Sub Calcul_Regroup_Descente_EP(ByVal Editeur As Boolean, ByRef Verif As Boolean)

        'Variable de sortie
        Dim EP_calcul As Integer
        Dim Debit_Regroup As Double

        'Variables d'entree
        Dim SurfPlan As Double
        Dim SurfBrute As Double
        Dim Pente_couv As Double
        Dim Etancheite As Boolean = False

        ' Verification_Descente_Tuile is reused on the tab 3 values, so the 1 to 1000 m² limits
        ' match the single-downpipe case.
        Try

            'Lecture
            Call Lecture_Regroup_Descente(SurfPlan, SurfBrute, Pente_couv, Etancheite, Verif)
            ' The reading failure is tested before verification so that a bad field does not also
            ' produce a surface message.
            If Verif = False Then Exit Sub

            'Verification
            Call Verification_Descente_Tuile(SurfPlan, SurfBrute, Verif)

            'pour savoir si l'on veut avec ou sans étanchéité au dessus du raccord en cuvette
            If RbtnTb3RvtAvecEtanch.Checked = False And RbtnTb3RvtSansEtanch.Checked = False Then
                MsgBox("Erreur: " & vbCrLf _
                       & "Le type de toiture (avec ou sans étanchéité) n'a pas été renseigné.", MsgBoxStyle.Exclamation, Me.Text)
                Verif = False
            End If
            ' Verif is tested only after both the surface check and the sealed or unsealed check,
            ' so both error messages can appear for the same click.
            If Verif = False Then Exit Sub

            ' The Etancheite flag stays False when neither option is checked, but that case has
            ' already been rejected just above.
            Call code_calcul.Calcul_Regroup_Descente(SurfPlan, SurfBrute, Pente_couv, Etancheite, EP_calcul, Debit_Regroup, Editeur, Fichier_NotedeCalcul, Verif)

            'Affichages
            If Verif = True Then
                LblTb3EP.BackColor = Color.White
                LblTb3Debit.BackColor = Color.White
                LblTb3EP.Text = EP_calcul.ToString
                ' The flow is shown with one decimal and group separators. For example, 1234.56 is
                ' shown as 1,234.6 under a culture that uses commas for thousands.
                LblTb3Debit.Text = Debit_Regroup.ToString("#,##0.0")
                Beep()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Dim message As String = "Erreur " & Environment.NewLine _
                                    & "Exception: " & ex.Message & ex.StackTrace
            MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

#Region "Lecture_Regroupement"

    ''' <summary>
    ''' Tab 3 reader with the same rules as the tab 2 readers. Outputs are written only when the
    ''' matching text box passes gestionderreur.
    ''' </summary>
    Private Sub Lecture_Regroup_Descente(ByRef SurfPlan As Double, ByRef SurfBrute As Double, ByRef PenteCouv As Double, ByRef Etancheite As Boolean, ByRef Verif As Boolean)

        'Lecture Surface et pente
        If RbtnTb3SurfPlan.Checked = True Then
            'Surface de la toiture en plan
            If gestionderreur(TxtTb3SurfPlan) = True Then
                SurfPlan = TxtTb3SurfPlan.Text
            Else
                Verif = False
            End If
        End If
        If RbtnTb3SurfBrute.Checked = True Then
            'Surface de la toiture développée
            If gestionderreur(TxtTb3SurfBrute) = True Then
                SurfBrute = TxtTb3SurfBrute.Text
            Else
                Verif = False
            End If
            'Pente de la toiture
            If gestionderreur(TxtTb3PenteToiture) = True Then
                PenteCouv = TxtTb3PenteToiture.Text
                gestionPente(CbTb3Pente, PenteCouv)
            Else
                Verif = False
            End If
        End If

        'Etancheite au dessus du raccord
        If RbtnTb3RvtAvecEtanch.Checked = True Then
            ' Etancheite is only assigned when one of the options is checked. Otherwise it keeps
            ' the caller's initial False.
            Etancheite = True
        End If
        If RbtnTb3RvtSansEtanch.Checked = True Then
            Etancheite = False
        End If

    End Sub

#Region "Disabled"

    ''' <summary>
    ''' Plan mode empties and locks both the developed-surface box and the slope box, so those stay
    ''' at their default values when the calculation runs.
    ''' </summary>
    Private Sub RbtnTb3SurfPlan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb3SurfPlan.CheckedChanged
        If RbtnTb3SurfPlan.Checked = True Then
            TxtTb3SurfBrute.Text = ""
            TxtTb3SurfBrute.Enabled = False
            TxtTb3PenteToiture.Text = ""
            TxtTb3PenteToiture.Enabled = False
            TxtTb3SurfPlan.Enabled = True
            TxtTb3SurfPlan.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The plan box is emptied while the slope box is unlocked but not emptied, so a slope typed
    ''' earlier is kept.
    ''' </summary>
    Private Sub RbtnTb3SurfBrute_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb3SurfBrute.CheckedChanged
        If RbtnTb3SurfBrute.Checked = True Then
            TxtTb3SurfPlan.Text = ""
            TxtTb3SurfPlan.Enabled = False
            TxtTb3SurfBrute.Enabled = True
            TxtTb3PenteToiture.Enabled = True
            TxtTb3SurfBrute.Focus()
        End If

    End Sub

#End Region

#End Region

#End Region

#Region "Collecteur"

#Region "Editer_Collecteur"
    ''' <summary>
    ''' The literal True is passed through a temporary, so this handler does not see whether the
    ''' collector calculation succeeded.
    ''' </summary>
    Private Sub BtnTb4Calcul_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTb4Calcul.Click
        'Calcul
        Call Calcul_Collecteur(False, True)
    End Sub

#End Region

    ''' <summary>
    ''' Runs Calcul_Collecteur with Editeur = True and opens the note only when Verif survives the
    ''' whole chain.
    ''' </summary>
    Private Sub BtnTb4Edit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTb4Edit.Click
        Dim Editeur As Boolean = True
        Dim Verif As Boolean = True

        'Calcul
        Call Calcul_Collecteur(Editeur, Verif)

        If Verif Then
            Try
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
    ''' Collector sizing. The flow is either read directly or derived from a surface.
    ''' code_calcul.Calcul_Collecteur_EP fills Diam_col and V_col, and
    ''' Affichage_Resultats_Collecteur displays them.
    ''' </summary>
    Private Sub Calcul_Collecteur(ByVal Editeur As Boolean, ByRef Verif As Boolean)

        'Variables d'entrée
        Dim Debit_col As Double
        ' Declared with upper bound 5, so there are six slots. Slot 0 is used for an imposed slope
        ' and slots 1 to 5 for slopes of 1 to 5 cm/m, as the display reads them.
        Dim Diam_col(5) As Double
        Dim SurfPlan_col As Double
        Dim SurfBrute_col As Double
        Dim PenteCouv_col As Double
        Dim PenteConduit_col As Double
        ' Flow velocities, indexed the same way as Diam_col.
        Dim V_col(5) As Double
        Dim Pente_Impose As Boolean = False
        Dim Separatif = True

        Try
            'Lecture
            Lecture_Collecteur(Debit_col, SurfPlan_col, SurfBrute_col, PenteCouv_col, Pente_Impose, PenteConduit_col, Separatif, Verif)
            If Verif = False Then Exit Sub

            'Verification
            Verification_Collecteur(SurfPlan_col, SurfBrute_col, PenteCouv_col, PenteConduit_col, Verif)
            If Verif = False Then Exit Sub

            'Calcul et édition
            Call code_calcul.Calcul_Collecteur_EP(SurfPlan_col, SurfBrute_col, PenteCouv_col, Separatif, Pente_Impose, PenteConduit_col, Diam_col, Debit_col, V_col, Editeur, Fichier_NotedeCalcul, Verif)

            'Affichage des résultats
            If Verif = True Then
                ' Called only on success, so the grid and panel keep their earlier content after a
                ' failure.
                Affichage_Resultats_Collecteur(Pente_Impose, PenteConduit_col, Debit_col, Diam_col, V_col)
                Beep()
            Else
                Exit Sub
            End If

        Catch ex As Exception
            Dim message As String = "Erreur " & Environment.NewLine _
                                    & "Exception: " & ex.Message & ex.StackTrace
            MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the collector inputs. A known flow skips every surface field, a calculated flow reads
    ''' plan or developed surface as on the other tabs, and when no flow mode is chosen a message is
    ''' shown and Verif is cleared.
    ''' </summary>
    Private Sub Lecture_Collecteur(ByRef Debit As Double, ByRef SurfPlan As Double, ByRef SurfBrute As Double, ByRef PenteCouv As Double, ByRef Pente_Impose As Boolean, ByRef PenteConduit As Double, ByRef Separatif As Boolean, ByRef Verif As Boolean)

        'Debit des descentes des eaux pluviales
        If RbtnTb4DebitConnu.Checked = True Then
            'Débit d'eau pluviale connu (renseigné par l'utilisateur)
            If gestionderreur(TxtTb4debit) = True Then
                ' The known-flow value goes straight to Debit. The surfaces stay at 0, which
                ' Verification_Collecteur accepts because the calculated-flow button is unchecked.
                Debit = TxtTb4debit.Text
            Else
                Verif = False
            End If
        ElseIf RbtnTb4DebitCalcule.Checked = True Then
            'Débit à calculer en fonction de la surface de la toiture
            '*******************************************************
            If RbtnTb4SurfPlan.Checked = True Then
                'Lecture de la surface en plan
                If gestionderreur(TxtTb4SurfPlan) = True Then
                    SurfPlan = TxtTb4SurfPlan.Text
                Else
                    Verif = False
                End If
            End If

            If RbtnTb4SurfBrute.Checked = True Then
                'Lecture de la surface développée et de la pente de la couverture
                '****************************************************************
                If gestionderreur(TxtTb4SurfBrute) = True Then
                    SurfBrute = TxtTb4SurfBrute.Text
                Else
                    Verif = False
                End If
                'Pente de la toiture
                If gestionderreur(TxtTb4PenteToiture) = True Then
                    PenteCouv = TxtTb4PenteToiture.Text
                    gestionPente(CbTb4Pente, PenteCouv)
                Else
                    Verif = False
                End If
            End If

        Else
            ' This branch is reached only when neither flow mode is checked. The slope and network
            ' type are still read afterwards, but Verif is already False.
            MessageBox.Show("Erreur: " & Environment.NewLine _
                            & "Le mode de calcul du débit n'a pas été renseigné.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Verif = False
        End If

        'Pente du collecteur 
        If RbtnTb4PenteImpose.Checked = True Then
            'Pente renseignée par l'utilisateur
            If gestionderreur(TxtTb4PenteConduit) = True Then
                ' Pente_Impose becomes True only when the slope text passes gestionderreur. Range
                ' checking, such as values below 1 cm/m, is left to Verification_Collecteur.
                PenteConduit = TxtTb4PenteConduit.Text
                Pente_Impose = True
            Else
                Verif = False
            End If
        Else
            ' With no imposed slope, PenteConduit is forced to 0 and the calculation is expected
            ' to fill all five slope slots instead.
            Pente_Impose = False
            PenteConduit = 0
        End If


        ' Any state other than RbtnTB4Separatif checked counts as a non-separate network.
        If RbtnTB4Separatif.Checked = True Then
            Separatif = True
        Else
            Separatif = False
        End If


    End Sub

    ''' <summary>
    ''' The surface test is the same as for tab 2 but applies only in calculated-flow mode. The
    ''' imposed slope must be at least 1 cm/m. For example, 0.5 clears Verif while 1.0 passes.
    ''' </summary>
    Private Sub Verification_Collecteur(ByVal SurfPlan As Double, ByVal SurfBrute As Double, ByVal PenteCouv As Double, ByVal PenteConduit As Double, ByRef Verif As Boolean)


        'Verification de la surface de la toiture
        If SurfPlan < 1 And SurfBrute < 1 And RbtnTb4DebitCalcule.Checked = True Then
            MsgBox("Erreur: " & vbCrLf _
                   & "La surface de la toiture n'a pas été renseignée.", MsgBoxStyle.Exclamation, Me.Text)
            Verif = False
        End If


        'Verification de la pente du collecteur
        If RbtnTb4PenteImpose.Checked = True And PenteConduit < 1 Then
            ' Example: an imposed slope of 0.8 cm/m shows this message even when the flow and
            ' surfaces are valid.
            MsgBox("Erreur: " & vbCrLf _
                   & "La pente du collecteur doit être supérieure à 1 cm/m.", MsgBoxStyle.Exclamation, Me.Text)
            Verif = False
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the result grid from scratch. There is one row with the imposed slope and slot 0
    ''' when pente_impose is True, otherwise five rows for slopes 1 to 5 cm/m read from slots 1 to
    ''' 5.
    ''' </summary>
    Private Sub Affichage_Resultats_Collecteur(ByVal pente_impose As Boolean, ByVal penteconduit As Double, ByVal debit As Double, ByVal Diam_col() As Double, ByVal V_col() As Double)
        Dim i As Integer

        'Affichage panel resultat
        PnTb4.Visible = True

        'Définition des colonnes du DGV
        Dgv1.Rows.Clear()
        ' Rows and columns are cleared before the columns are redefined, so repeated calculations
        ' do not add extra columns or keep old rows.
        Dgv1.Columns.Clear()
        With Dgv1
            'Définition du type DGV
            .ColumnCount = 5

            'Formattage des colonnes
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The vbCrLf in each name gives a two-line header.
            .Columns(0).Name = "Pente" & vbCrLf & "(cm/m)" : .Columns(0).Width = 80
            .Columns(1).Name = "Débit" & vbCrLf & "(L/mn)" : .Columns(1).Width = 80
            .Columns(2).Name = "Diamètre collecteur" & vbCrLf & "(mm)" : .Columns(2).Width = 150
            .Columns(3).Name = "Vitesse d'écoulement" & vbCrLf & "(m/s)" : .Columns(3).Width = 150
            .Columns(4).Name = "Tube PVC" & Environment.NewLine & "retenu" : .Columns(4).Width = 110

            'Cacher la première colonne virtuelle du DGV
            .RowHeadersVisible = False

        End With

        ' pente_impose decides which array slots are meaningful. Reading slots 1 to 5 after an
        ' imposed-slope calculation would show values the calculation did not set for this case.
        If pente_impose = True Then
            'Un seul résultat pour la pente imposée
            '**************************************
            With Dgv1
                'Définition du nombre de lignes du tableau
                '================================================
                .RowCount = 1

                'Formattage des cellules
                '=========================
                'Format des cellules
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                'Remplissage des cellules de la ligne
                '======================================
                .Item(0, 0).Value = penteconduit.ToString("#,##0.0")
                .Item(1, 0).Value = debit.ToString("#,##0.0")
                ' The diameter is shown in millimetres with no decimals. For example, 0.125 m ×
                ' 1000 gives "125".
                .Item(2, 0).Value = (Diam_col(0) * 1000).ToString("#,##0")
                .Item(3, 0).Value = V_col(0).ToString("#,##0.0")
                ' Diam_col is in metres, as libel_diametre_PVC expects, and shown in millimetres.
                .Item(4, 0).Value = code_calcul.libel_diametre_PVC(Diam_col(0))

            End With
        Else
            'Cinq résultats pour différentes pentes
            '***************************************
            With Dgv1
                'Définition du nombre de lignes du tableau
                '================================================
                .RowCount = 5

                'Formattage des cellules
                '=========================
                'Format des cellules
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                'Formattage du fond des cellules
                .RowsDefaultCellStyle.BackColor = Color.White
                ' Alternating row colours only matter in the five-row layout, where several slopes
                ' are compared.
                .AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue

                'Remplissage des cellules des lignes
                '======================================
                For i = 0 To 4
                    ' Row i stands for a slope of i + 1 cm/m, so row 0 shows slope 1 with
                    ' Diam_col(1), and row 4 shows slope 5 with Diam_col(5).
                    .Item(0, i).Value = (i + 1).ToString
                    .Item(1, i).Value = debit.ToString("#,##0.0")
                    ' Slot 0 is skipped here because it belongs to the imposed-slope case.
                    .Item(2, i).Value = (Diam_col(i + 1) * 1000).ToString("#,##0")
                    .Item(3, i).Value = V_col(i + 1).ToString("#,##0.0")
                    .Item(4, i).Value = code_calcul.libel_diametre_PVC(Diam_col(i + 1))
                Next i
            End With
        End If

    End Sub

#Region "Disabled"

    ''' <summary>
    ''' Same behaviour as the tab 3 handler: the developed surface and roof slope are emptied and
    ''' locked so that only the plan surface is read.
    ''' </summary>
    Private Sub RbtnTb4SurfPlan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb4SurfPlan.CheckedChanged
        If RbtnTb4SurfPlan.Checked = True Then
            TxtTb4SurfBrute.Text = ""
            TxtTb4SurfBrute.Enabled = False
            TxtTb4PenteToiture.Text = ""
            TxtTb4PenteToiture.Enabled = False
            TxtTb4SurfPlan.Enabled = True
            TxtTb4SurfPlan.Focus()
        End If

    End Sub

    Private Sub RbtnTb4SurfBrute_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb4SurfBrute.CheckedChanged
        If RbtnTb4SurfBrute.Checked = True Then
            TxtTb4SurfPlan.Text = ""
            TxtTb4SurfPlan.Enabled = False
            TxtTb4SurfBrute.Enabled = True
            TxtTb4PenteToiture.Enabled = True
            TxtTb4SurfBrute.Focus()
        End If
    End Sub
    ''' <summary>
    ''' This handler and the one for RbtnTb4ValLibre drive the same text box. Switching between the
    ''' two radio buttons fires both, and together they leave the box enabled and focused only when
    ''' the slope is imposed.
    ''' </summary>
    Private Sub RbtnTb4PenteImpose_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb4PenteImpose.CheckedChanged
        If RbtnTb4PenteImpose.Checked = True Then
            TxtTb4PenteConduit.Enabled = True
            TxtTb4PenteConduit.Focus()
        Else : TxtTb4PenteConduit.Text = ""
            TxtTb4PenteConduit.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' When free slopes are chosen the box is emptied, so an earlier imposed slope cannot leak into
    ''' the next reading.
    ''' </summary>
    Private Sub RbtnTb4ValLibre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb4ValLibre.CheckedChanged
        If RbtnTb4ValLibre.Checked = True Then
            TxtTb4PenteConduit.Text = ""
            TxtTb4PenteConduit.Enabled = False
        Else : TxtTb4PenteConduit.Enabled = True
            TxtTb4PenteConduit.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Known-flow mode disables the surface group and unchecks both surface modes.
    ''' Lecture_Collecteur then reads only TxtTb4debit.
    ''' </summary>
    Private Sub RbtnTb4DebitConnu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb4DebitConnu.CheckedChanged
        If RbtnTb4DebitConnu.Checked = True Then
            GbTb4SurfaceCollecte.Enabled = False
            RbtnTb4SurfPlan.Checked = False : RbtnTb4SurfBrute.Checked = False
            TxtTb4debit.Enabled = True
            TxtTb4debit.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Calculated-flow mode empties and locks the flow box. Neither surface mode is rechecked, so
    ''' the user must pick plan or developed surface again.
    ''' </summary>
    Private Sub RbtnTb4DebitCalcule_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnTb4DebitCalcule.CheckedChanged
        If RbtnTb4DebitCalcule.Checked = True Then
            GbTb4SurfaceCollecte.Enabled = True
            TxtTb4debit.Text = ""
            TxtTb4debit.Enabled = False
        End If
    End Sub

#End Region
#End Region

#Region "Control_Texte"
    ''' <summary>
    ''' Every numeric input box on the form sends its keystrokes through Gestion_Keypress with the
    ''' same two flags, so a change to that routine or to these flags affects every field alike.
    ''' </summary>
    Private Sub TxtTb1SurfPlan_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb1SurfPlan.KeyPress
        Gestion_Keypress(e, TxtTb1SurfPlan, True, False)
    End Sub
    Private Sub TxtTb1SurfBrute_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb1SurfBrute.KeyPress
        Gestion_Keypress(e, TxtTb1SurfBrute, True, False)
    End Sub
    Private Sub TxtTb1PenteToiture_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb1PenteToiture.KeyPress
        Gestion_Keypress(e, TxtTb1PenteToiture, True, False)
    End Sub
    Private Sub TxtTb1PenteConduit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb1PenteConduit.KeyPress
        Gestion_Keypress(e, TxtTb1PenteConduit, True, False)
    End Sub
    Private Sub TxtTb2SurfPlan_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb2SurfPlan.KeyPress
        Gestion_Keypress(e, TxtTb2SurfPlan, True, False)
    End Sub
    Private Sub TxtTb2SurfBrute_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb2SurfBrute.KeyPress
        Gestion_Keypress(e, TxtTb2SurfBrute, True, False)
    End Sub
    Private Sub TxtTb2PenteToiture_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb2PenteToiture.KeyPress
        Gestion_Keypress(e, TxtTb2PenteToiture, True, False)
    End Sub
    Private Sub TxtTb3SurfPlan_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb3SurfPlan.KeyPress
        Gestion_Keypress(e, TxtTb3SurfPlan, True, False)
    End Sub
    Private Sub TxtTb3SurfBrute_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb3SurfBrute.KeyPress
        Gestion_Keypress(e, TxtTb3SurfBrute, True, False)
    End Sub
    Private Sub TxtTb3PenteToiture_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb3PenteToiture.KeyPress
        Gestion_Keypress(e, TxtTb3PenteToiture, True, False)
    End Sub
    Private Sub TxtTb4SurfPlan_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb4SurfPlan.KeyPress
        Gestion_Keypress(e, TxtTb4SurfPlan, True, False)
    End Sub
    Private Sub TxtTb4SurfBrute_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb4SurfBrute.KeyPress
        Gestion_Keypress(e, TxtTb4SurfBrute, True, False)
    End Sub
    Private Sub TxtTb4PenteToiture_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb4PenteToiture.KeyPress
        Gestion_Keypress(e, TxtTb4PenteToiture, True, False)
    End Sub
    Private Sub TxtTb4PenteConduit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb4PenteConduit.KeyPress
        Gestion_Keypress(e, TxtTb4PenteConduit, True, False)
    End Sub
    Private Sub TxtTb4debit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTb4debit.KeyPress
        Gestion_Keypress(e, TxtTb4debit, True, False)
    End Sub
#End Region
End Class
