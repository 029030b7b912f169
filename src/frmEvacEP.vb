' Sizes rainwater drainage from roof and gutter inputs spread over several tabs, and shows the
' results in labels. A Calcul or Edit button calls a Calcul_* routine, which passes a ByRef Verif
' flag through three steps: reading the text boxes, range checks, and a code_calcul routine that
' also fills the calculation-note file named by Fichier_NotedeCalcul. Each step can only turn
' Verif to False, and the routine exits as soon as it is False, so later steps never see bad
' input. The Edit buttons then open that note file in the editor chosen by General.Aff.Editeur.
' Load resets every tab to an empty, disabled state.
Imports EF_ECS.code_calcul
Imports EF_ECS.Outils
Imports EF_ECS.General

Partial Public Class frmEvacEP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer controls are declared WithEvents so that the Handles clauses below can attach to
    ''' their events.
    ''' </summary>
    Friend WithEvents LblTb3EP As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shared error provider: gestionderreur puts the warning icon and message beside a text box,
    ''' and clears it again once the value is valid.
    ''' </summary>
    Friend WithEvents EP1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblTb1ValLibre As System.Windows.Forms.Label
    Friend WithEvents PanelTb22 As System.Windows.Forms.Panel
    Friend WithEvents LblTb22diam As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents LblTb22h As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents LblTb22D As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PnTb4 As System.Windows.Forms.Panel
    Friend WithEvents Dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents CbTb4debit As System.Windows.Forms.ComboBox
    Friend WithEvents RbtnTB4Separatif As System.Windows.Forms.RadioButton
    Friend WithEvents TxtTb4DebEP As System.Windows.Forms.TextBox
    Friend WithEvents RbtnTB4Unitaire As System.Windows.Forms.RadioButton

    'Effacement de la saisie
    Private Sub frmEvacEP_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '********************
        ' ONGLET 1
        '********************
        '---RADIO BOUTON
        RbtnTb1SurfPlan.Checked = False
        RbtnTb1SurfBrute.Checked = False
        '---TEXTBOX
        TxtTb1SurfPlan.Enabled = False : TxtTb1SurfPlan.Text = ""
        TxtTb1SurfBrute.Enabled = False : TxtTb1SurfBrute.Text = ""
        TxtTb1PenteToiture.Enabled = False : TxtTb1PenteToiture.Text = ""
        '---COMBOBOX---
        CbTb1Pente.Text = CbTb1Pente.Items.Item(0).ToString
        '---CHECKBOX
        'Type de gouttière
        ChkbTb1Circulaire.Checked = False
        ChkbTb1Rectangulaire.Checked = False
        ChkbTb1Triangulaire.Checked = False
        'Pente de la gouttière
        RbtnTb1PenteImpose.Checked = False
        TxtTb1PenteConduit.Text = "" : TxtTb1PenteConduit.Enabled = False
        RbtnTb1ValLibre.Checked = False
        '---LABEL RESULTAT
        LblTb1ValLibre.Visible = False
        LblTb1Circulaire.Text = "" : LblTb1Circulaire.BackColor = Color.WhiteSmoke
        LblTb1debit.Text = "" : LblTb1debit.BackColor = Color.WhiteSmoke
        LblTb1Rectangulaire.Text = "" : LblTb1Rectangulaire.BackColor = Color.WhiteSmoke
        LblTb1Triangulaire.Text = "" : LblTb1Triangulaire.BackColor = Color.WhiteSmoke

        '********************
        ' ONGLET 2
        '********************
        '---RADIO BOUTON
        RbtnTb2SurfPlan.Checked = False
        RbtnTb2SurfBrute.Checked = False
        '---TEXTBOX
        TxtTb2SurfPlan.Enabled = False : TxtTb2SurfPlan.Text = ""
        TxtTb2SurfBrute.Enabled = False : TxtTb2SurfBrute.Text = ""
        TxtTb2PenteToiture.Enabled = False : TxtTb2PenteToiture.Text = ""
        '---COMBOBOX---
        CbTb2Pente.Text = CbTb2Pente.Items.Item(0).ToString
        '---LABEL RESULTAT
        LblTb21DiamEP.Text = "" : LblTb21DiamEP.BackColor = Color.WhiteSmoke
        LblTb22DiamEP.Text = "" : LblTb22DiamEP.BackColor = Color.WhiteSmoke
        ' The second result panel stays hidden until code outside this routine shows it.
        PanelTb22.Visible = False

        '********************
        ' ONGLET 3
        '********************
        '---RADIO BOUTON
        RbtnTb3RvtAvecEtanch.Checked = False
        RbtnTb3RvtSansEtanch.Checked = False
        '---SURFACE
        RbtnTb3SurfPlan.Checked = False
        RbtnTb3SurfBrute.Checked = False
        '---TEXTBOX
        TxtTb3SurfPlan.Enabled = False : TxtTb3SurfPlan.Text = ""
        TxtTb3SurfBrute.Enabled = False : TxtTb3SurfBrute.Text = ""
        TxtTb3PenteToiture.Enabled = False : TxtTb3PenteToiture.Text = ""
        '---COMBOBOX---
        CbTb3Pente.Text = CbTb3Pente.Items.Item(0).ToString
        '---LABEL RESULTAT
        LblTb3EP.Text = "" : LblTb3EP.BackColor = Color.WhiteSmoke
        LblTb3Debit.Text = "" : LblTb3Debit.BackColor = Color.WhiteSmoke

        '********************
        ' ONGLET 4
        '********************
        '---SURFACE
        RbtnTb4SurfPlan.Checked = False
        RbtnTb4SurfBrute.Checked = False
        '---TEXTBOX
        TxtTb4SurfPlan.Enabled = False : TxtTb4SurfPlan.Text = ""
        TxtTb4SurfBrute.Enabled = False : TxtTb4SurfBrute.Text = ""
        TxtTb4PenteToiture.Enabled = False : TxtTb4PenteToiture.Text = ""
        '---COMBOBOX---
        CbTb4Pente.Text = CbTb4Pente.Items.Item(0).ToString
        '---PENTE DU CONDUIT
        RbtnTb4PenteImpose.Checked = False
        TxtTb4PenteConduit.Text = "" : TxtTb4PenteConduit.Enabled = False
        RbtnTb4ValLibre.Checked = False
        '---PANNEAU GESTION EP---
        PnTb4.Visible = False

    End Sub

    ''' <summary>
    ''' Checks one numeric text box and returns True only for a non-empty value that IsNumeric
    ''' accepts. On failure it sets a message on EP1. On success it clears the message, so a
    ''' corrected field loses its icon. IsNumeric and the callers' CDbl both use the current
    ''' culture, so a value that passes here also converts there.
    ''' </summary>
    Private Function gestionderreur(e As TextBox) As Boolean
        If e.Text = "" Then
            EP1.SetError(e, "le champ n'a pas été renseigné!!")
            gestionderreur = False
        ElseIf Not IsNumeric(e.Text) Then
            EP1.SetError(e, "le champ n'est pas une valeur numérique !!")
            gestionderreur = False
        Else
            EP1.SetError(e, "")
            gestionderreur = True
        End If
    End Function

#Region "Descente des Eaux pluviales d'une gouttière"

    ''' <summary>
    ''' Calculate only: the literal True passed ByRef becomes a temporary copy, so the final flag is
    ''' discarded and only the labels show the outcome.
    ''' </summary>
    Private Sub BtnTb1Calcul_Click(sender As Object, e As EventArgs) Handles BtnTb1Calcul.Click
        Calcul_Gouttiere_EP(False, True)
    End Sub

    Private Sub BtnTb1Edit_Click(sender As Object, e As EventArgs) Handles BtnTb1Edit.Click
        ' Verif starts True and is turned False by any failed step. Opening the note afterwards
        ' depends on it.
        Dim Verif As Boolean = True
        Calcul_Gouttiere_EP(True, Verif)

        'Affichage de la note de calcul
        If Verif Then
            Try
                ' Editeur 1 opens the in-app editor form. Editeur 2 starts WordPad with the path
                ' wrapped in quotes so that a path with spaces stays one argument. Any other value
                ' does nothing.
                Select Case General.Aff.Editeur
                    Case 1
                        Dim frmNote As New Editeur.frmEdit
                        frmNote.Affichage_frmEdit(Fichier_NotedeCalcul)
                    Case 2
                        Dim psiWordpad As New ProcessStartInfo("wordpad.exe")
                        psiWordpad.WindowStyle = ProcessWindowStyle.Normal
                        psiWordpad.Arguments = """" & Fichier_NotedeCalcul & """"
                        Process.Start(psiWordpad)
                    Case 3
                        Dim psiWord As New ProcessStartInfo("word.exe")
                        psiWord.WindowStyle = ProcessWindowStyle.Normal
                        psiWord.Arguments = Fichier_NotedeCalcul
                        Process.Start(psiWord.Arguments)
                End Select
            Catch ex As Exception
                Dim exMsg As String = "Impossible d'afficher la note de calcul" + System.Environment.NewLine + "Exception: " + ex.Message + ex.StackTrace
                MessageBox.Show(exMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs read, check, compute and display in that order. Each stage relies on the previous one
    ''' having left Verif True. Any exception, including one from the compute routine, is shown in a
    ''' message box instead of closing the form.
    ''' </summary>
    Private Sub Calcul_Gouttiere_EP(Editeur As Boolean, ByRef Verif As Boolean)

        ' The three Gout_ doubles and debit are outputs of the compute routine. The matching Gout_
        ' booleans record which gutter shapes the user checked.
        Dim SurfPlan, SurfBrute, PenteCouv, Gout_Circulaire, Gout_Rectan, Gout_Triang, debit As Double
        Dim PenteConduit As Double
        Dim Gout_Circ As Boolean = False
        Dim Gout_Rec As Boolean = False
        Dim Gout_Tri As Boolean = False
        Dim Pente_impo As Boolean = False

        Try
            'Lecture des informations saisies
            Lecture_Gouttiere(SurfPlan, SurfBrute, PenteCouv, Gout_Circ, Gout_Rec, Gout_Tri, PenteConduit, Pente_impo, Verif)
            ' Stops before the range checks when a field is empty or not numeric, so the user sees
            ' only the field errors.
            If Not Verif Then Exit Sub

            'Verification des données
            Verification_Gouttiere(SurfPlan, SurfBrute, PenteCouv, Gout_Circ, Gout_Rec, Gout_Tri, PenteConduit, Verif)
            If Not Verif Then Exit Sub

            'Calcul du débit des eaux pluviales de la toiture
            code_calcul.Calcul_EP_Gouttiere(SurfPlan, SurfBrute, PenteCouv, PenteConduit, Pente_impo, Gout_Circulaire, Gout_Rectan, Gout_Triang, debit, Fichier_NotedeCalcul, Verif)

            'Affichage des résultats
            If Verif Then
                Affichage_Resultat(Gout_Circulaire, Gout_Rectan, Gout_Triang, debit)
                Beep()
            End If

        Catch ex As Exception
            Dim exMsg As String = "Erreur " + System.Environment.NewLine + "Exception: " + ex.Message + ex.StackTrace
            MessageBox.Show(exMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    'Lecture des informations saisies par l'utilisateur
    Private Sub Lecture_Gouttiere(ByRef SurfPlan As Double, ByRef SurfBrute As Double, ByRef PenteCouv As Double, _
                                  ByRef Gout_Circulaire As Boolean, ByRef Gout_Rectan As Boolean, ByRef Gout_Triang As Boolean, _
                                  ByRef PenteConduit As Double, ByRef Pente_impose As Boolean, ByRef Verif As Boolean)

        '---SURFACE DE LA TOITURE
        If RbtnTb1SurfPlan.Checked Then
            If gestionderreur(TxtTb1SurfPlan) Then
                SurfPlan = CDbl(TxtTb1SurfPlan.Text)
            Else
                Verif = False
            End If
        End If
        ' The roof slope is read and converted to radians only for the gross (sloped) surface. A
        ' plan-area input needs no slope.
        If RbtnTb1SurfBrute.Checked Then
            If gestionderreur(TxtTb1SurfBrute) Then
                SurfBrute = CDbl(TxtTb1SurfBrute.Text)
            Else
                Verif = False
            End If
            'Pente de la toiture
            If gestionderreur(TxtTb1PenteToiture) Then
                PenteCouv = CDbl(TxtTb1PenteToiture.Text)
                gestionPente(CbTb1Pente, PenteCouv)
            Else
                Verif = False
            End If
        End If

        '---TYPE DE GOUTTIERE
        If ChkbTb1Circulaire.Checked = True Then Gout_Circulaire = True
        If ChkbTb1Rectangulaire.Checked = True Then Gout_Rectan = True
        If ChkbTb1Triangulaire.Checked = True Then Gout_Triang = True

        '---PENTE DE LA GOUTTIERE
        If RbtnTb1PenteImpose.Checked = True Then
            Pente_impose = True
            If gestionderreur(TxtTb1PenteConduit) Then
                PenteConduit = CDbl(TxtTb1PenteConduit.Text)
            Else
                Verif = False
            End If
        End If

        If RbtnTb1ValLibre.Checked Then Pente_impose = False
    End Sub

    'Passage de la pente en % ou en degrés en radians
    Private Sub gestionPente(e As ComboBox, ByRef Var1 As Double)

        Select Case e.SelectedIndex
            Case 0 : Var1 = Math.Atan(Var1 / 100)
            Case 1 : Var1 = Var1 * Math.PI / 180
        End Select

    End Sub

    'Verification des valeurs saisies par l'utilisateur
    Private Sub Verification_Gouttiere(SurfPlan As Double, SurfBrute As Double, PenteCouv As Double, Gout_Circulaire As Boolean, Gout_Rectan As Boolean, Gout_Triang As Boolean, _
                                PenteConduit As Double, ByRef Verif As Boolean)

        ' Only one surface is ever filled and the other stays 0. The test therefore fails when the
        ' filled one is below 1 m², e.g. plan 0.5 and gross 0.
        If SurfPlan < 1 And SurfBrute < 1 Then
            MsgBox("Erreur: " + vbNewLine + "La surface de la toiture n'a pas été renseignée.", MsgBoxStyle.Exclamation, Me.Text)
            Verif = False
        End If

        ' The limit is exclusive: exactly 1000 m² is accepted, 1000.1 is rejected.
        If SurfBrute > 1000 Or SurfPlan > 1000 Then
            MsgBox("Erreur: " + vbNewLine + "La surface de la toiture est supérieure à 1000 m².", MsgBoxStyle.Exclamation, Me.Text)
            Verif = False
        End If

        If Gout_Circulaire = False And Gout_Rectan = False And Gout_Triang = False Then
            MsgBox("Erreur: " + vbNewLine + "Type de gouttière non renseignée", MsgBoxStyle.Exclamation, Me.Text)
            Verif = False
        End If

        ' Reads the radio button directly rather than Pente_impose. The minimum of 1 mm/m applies
        ' only to an imposed slope.
        If RbtnTb1PenteImpose.Checked = True And PenteConduit < 1 Then
            MsgBox("Erreur: " + vbNewLine + "La pente de la gouttière doit être supérieure à 1 mm/m.", MsgBoxStyle.Exclamation, Me.Text)
            Verif = False
        End If

    End Sub

    'GESTION DE L'AFFICHAGE
    '----------------------------------------------

    Private Sub RbtnTb1SurfPlan_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnTb1SurfPlan.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked, so the work is done only in the
        ' Checked branch. The slope is cleared here because it is read only with the gross
        ' surface.
        If RbtnTb1SurfPlan.Checked Then
            TxtTb1SurfBrute.Text = ""
            TxtTb1SurfBrute.Enabled = False
            TxtTb1PenteToiture.Text = ""
            TxtTb1PenteToiture.Enabled = False
            TxtTb1SurfPlan.Enabled = True
            TxtTb1SurfPlan.Focus()
        End If
    End Sub

    Private Sub RbtnTb1SurfBrute_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnTb1SurfBrute.CheckedChanged
        ' Enables both the gross surface and its slope. Previously typed gross values are kept,
        ' unlike the plan value, which is cleared.
        If RbtnTb1SurfBrute.Checked Then
            TxtTb1SurfPlan.Text = ""
            TxtTb1SurfPlan.Enabled = False
            TxtTb1SurfBrute.Enabled = True
            TxtTb1PenteToiture.Enabled = True
            TxtTb1SurfBrute.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The else branch runs when another slope option takes over. It empties the field so that a
    ''' stale imposed slope cannot linger while disabled.
    ''' </summary>
    Private Sub RbtnTb1PenteImpose_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnTb1PenteImpose.CheckedChanged
        If RbtnTb1PenteImpose.Checked = True Then
            TxtTb1PenteConduit.Enabled = True
            TxtTb1PenteConduit.Focus()
        Else
            TxtTb1PenteConduit.Text = ""
            TxtTb1PenteConduit.Enabled = False
        End If
    End Sub

    'Affichage des résultats
    Private Sub Affichage_Resultat(Gout_Cir As Double, Gout_Rect As Double, Gout_Trian As Double, debit As Double)

        If ChkbTb1Circulaire.Checked = True Then
            LblTb1Circulaire.Text = Gout_Cir.ToString("#,##0") : LblTb1Circulaire.BackColor = Color.White
        Else
            LblTb1Circulaire.Text = "" : LblTb1Circulaire.BackColor = Color.WhiteSmoke
        End If
        If ChkbTb1Rectangulaire.Checked = True Then
            LblTb1Rectangulaire.Text = Gout_Rect.ToString("#,##0") : LblTb1Rectangulaire.BackColor = Color.White
        Else
            LblTb1Rectangulaire.Text = "" : LblTb1Rectangulaire.BackColor = Color.WhiteSmoke
        End If
        If ChkbTb1Triangulaire.Checked = True Then
            LblTb1Triangulaire.Text = Gout_Trian.ToString("#,##0") : LblTb1Triangulaire.BackColor = Color.White
        Else
            LblTb1Triangulaire.Text = "" : LblTb1Triangulaire.BackColor = Color.WhiteSmoke
        End If
        LblTb1debit.Text = debit.ToString("#,##0.0") : LblTb1debit.BackColor = Color.White
    End Sub

    'Gestion de l'affichage en cas de retour sur la sélection
    Private Sub ChkbTb1Circulaire_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbTb1Circulaire.CheckedChanged
        ' Unchecking a shape clears its old result at once. Rechecking only turns the label white;
        ' its text stays empty until the next calculation.
        If ChkbTb1Circulaire.Checked = True Then
            LblTb1Circulaire.BackColor = Color.White
        Else
            LblTb1Circulaire.Text = "" : LblTb1Circulaire.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub ChkbTb1Rectangulaire_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbTb1Rectangulaire.CheckedChanged
        If ChkbTb1Rectangulaire.Checked = True Then
            LblTb1Rectangulaire.BackColor = Color.White
        Else
            LblTb1Rectangulaire.Text = "" : LblTb1Rectangulaire.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub ChkbTb1Triangulaire_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbTb1Triangulaire.CheckedChanged
        If ChkbTb1Triangulaire.Checked = True Then
            LblTb1Triangulaire.BackColor = Color.White
        Else
            LblTb1Triangulaire.Text = "" : LblTb1Triangulaire.BackColor = Color.WhiteSmoke
        End If
    End Sub

    Private Sub RbtnTb1ValLibre_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnTb1ValLibre.CheckedChanged
        ' Shows the explanatory label only while the free-value gutter slope option is selected.
        If RbtnTb1ValLibre.Checked Then
            LblTb1ValLibre.Visible = True
        Else
            LblTb1ValLibre.Visible = False
        End If
    End Sub

#End Region

#Region "Descente des Eaux pluviales de la toiture - Etanchéité sur gravion."

    ''' <summary>
    ''' Same exclusive surface logic as tab 1, applied to the tab 2 fields.
    ''' </summary>
    Private Sub RbtnTb2SurfPlan_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnTb2SurfPlan.CheckedChanged
        If RbtnTb2SurfPlan.Checked Then
            TxtTb2SurfBrute.Text = ""
            TxtTb2SurfBrute.Enabled = False
            TxtTb2PenteToiture.Text = ""
            TxtTb2PenteToiture.Enabled = False
            TxtTb2SurfPlan.Enabled = True
            TxtTb2SurfPlan.Focus()
        End If
    End Sub

    Private Sub RbtnTb2SurfBrute_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnTb2SurfBrute.CheckedChanged
        If RbtnTb2SurfBrute.Checked Then
            TxtTb2SurfPlan.Text = ""
            TxtTb2SurfPlan.Enabled = False
            TxtTb2SurfBrute.Enabled = True
            TxtTb2PenteToiture.Enabled = True
            TxtTb2SurfBrute.Focus()
        End If
    End Sub

    ''' <summary>
    ''' As on tab 1, the temporary True is discarded. Only the diameter label reports the result.
    ''' </summary>
    Private Sub BtnTb21Calcul_Click(sender As Object, e As EventArgs) Handles BtnTb21Calcul.Click
        Calcul_Descente_EP_Sans_Etancheite(False, True)
    End Sub

    ''' <summary>
    ''' Runs the tab 2 calculation. The note is opened only if every step left Verif True.
    ''' </summary>
    Private Sub BtnTb21Editer_Click(sender As Object, e As EventArgs) Handles BtnTb21Editer.Click
        Dim Verif As Boolean = True
        Calcul_Descente_EP_Sans_Etancheite(True, Verif)

        'Affichage de la note de calcul
        If Verif Then
            Try
                Select Case General.Aff.Editeur
                    Case 1
                        Dim frmNote As New Editeur.frmEdit
                        frmNote.Affichage_frmEdit(Fichier_NotedeCalcul)
                    Case 2
                        Dim psiWordpad As New ProcessStartInfo("wordpad.exe")
                        psiWordpad.WindowStyle = ProcessWindowStyle.Normal
                        psiWordpad.Arguments = """" & Fichier_NotedeCalcul & """"
                        Process.Start(psiWordpad)
                    Case 3
                        Dim psiWord As New ProcessStartInfo("word.exe")
                        psiWord.WindowStyle = ProcessWindowStyle.Normal
                        psiWord.Arguments = Fichier_NotedeCalcul
                        Process.Start(psiWord.Arguments)
                End Select
            Catch ex As Exception
                Dim exMsg As String = "Impossible d'afficher la note de calcul" + System.Environment.NewLine + "Exception: " + ex.Message + ex.StackTrace
                MessageBox.Show(exMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same read, check, compute and display chain as the gutter calculation, using the tile-roof
    ''' routines. The compute routine returns two diameters, and the surface mode chosen on input
    ''' decides which one is displayed.
    ''' </summary>
    Private Sub Calcul_Descente_EP_Sans_Etancheite(Editeur As Boolean, ByRef Verif As Boolean)

        ' SPonct_r is constant True, so the test below is equivalent to surf_brut being True.
        Dim SPonct_r As Boolean = True
        Dim DescenteCalcul, DescenteChoisi As Integer
        Dim SurfBrute, SurfPlan, PenteToit As Double
        Dim surf_brut As Boolean = False
        Dim surf_plan As Boolean = False

        Try
            'Lecture des infprmations saisies
            Lecture_Descente_Tuile(SurfBrute, SurfPlan, PenteToit, surf_brut, surf_plan, Verif)
            If Not Verif Then Exit Sub

            'Verification des informations saisies
            Verification_Descente_Tuile(SurfBrute, SurfPlan, Verif)
            If Not Verif Then Exit Sub

            'Calcul du diamètre de la descente
            code_calcul.Calcul_Descente_Tuile(SurfBrute, SurfPlan, PenteToit, DescenteCalcul, DescenteChoisi, Fichier_NotedeCalcul, Verif, False)

            'Affichage des résultats
            If Verif Then
                LblTb21DiamEP.BackColor = Color.White
                ' With a plan-area input, DescenteChoisi is shown. With a gross-surface input,
                ' DescenteCalcul is shown.
                If Not surf_brut Then
                    LblTb21DiamEP.Text = DescenteChoisi.ToString()
                Else
                    If surf_brut = SPonct_r Then
                        LblTb21DiamEP.Text = DescenteCalcul.ToString()
                    End If
                End If

                Beep()
            End If

        Catch ex As Exception
            ' Any exception in the chain is shown with its stack trace. The result label is left
            ' as it was.
            Dim exMsg As String = "Erreur " + System.Environment.NewLine + "Exception: " + ex.Message + ex.StackTrace
            MessageBox.Show(exMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

End Class
