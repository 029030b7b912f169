#Region "Imports"

Imports System.Math
Imports System.Type
Imports System.Drawing.Bitmap
Imports To_Rtf
Imports System.Environment
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

#End Region ' Imports

Partial Public Class frmReseau_EF_ECS
    Inherits System.Windows.Forms.Form

#Region "Onglet1 - Exutoires"

    ''' <summary>
    ''' Fixture rows open in a chain from 1 to 8. Each "+" shows the next row only once the current
    ''' row has a selection. A newly shown row starts at a count of 1, and an already visible row is
    ''' left as it is.
    ''' </summary>
    Private Sub Btn1Plus_Click(sender As Object, e As EventArgs) Handles Btn1Plus.Click

        If Cb1App.SelectedIndex = -1 Then
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Cb2App.Visible = False Then
            Btn2Moins.Visible = True
            Btn2Plus.Visible = True
            Lbl2.Visible = True
            lblnb2.Visible = True
            Cb2App.Visible = True
            Nud2.Visible = True
            Nud2.Value = 1
        End If
    End Sub

    ''' <summary>
    ''' The row's selection is cleared before it is hidden, so the removed fixture no longer counts
    ''' (Lecture_Exutoire sums any row with a selection). A later "+" shows it again with a count of 1.
    ''' </summary>
    Private Sub Btn2Moins_Click(sender As Object, e As EventArgs) Handles Btn2Moins.Click
        Cb2App.SelectedIndex = -1
        Btn2Moins.Hide()
        Btn2Plus.Hide()
        Lbl2.Hide()
        lblnb2.Hide()
        Cb2App.Hide()
        Nud2.Hide()
    End Sub

    Private Sub Btn2Plus_Click(sender As Object, e As EventArgs) Handles Btn2Plus.Click
        If Cb2App.SelectedIndex = -1 Then
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Cb3App.Visible = False Then
            Btn3Moins.Visible = True
            Btn3Plus.Visible = True
            lbl3.Visible = True
            lblnb3.Visible = True
            Cb3App.Visible = True
            Nud3.Visible = True
            Nud3.Value = 1
        End If
    End Sub

    Private Sub Btn3Moins_Click(sender As Object, e As EventArgs) Handles Btn3Moins.Click
        Cb3App.SelectedIndex = -1
        Btn3Moins.Hide()
        Btn3Plus.Hide()
        lbl3.Hide()
        lblnb3.Hide()
        Cb3App.Hide()
        Nud3.Hide()
    End Sub

    Private Sub Btn3Plus_Click(sender As Object, e As EventArgs) Handles Btn3Plus.Click
        If Cb3App.SelectedIndex = -1 Then
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Cb4App.Visible = False Then
            Btn4Moins.Visible = True
            Btn4Plus.Visible = True
            Lbl4.Visible = True
            lblnb4.Visible = True
            Cb4App.Visible = True
            Nud4.Visible = True
            Nud4.Value = 1
        End If
    End Sub

    Private Sub Btn4Moins_Click(sender As Object, e As EventArgs) Handles Btn4Moins.Click
        Cb4App.SelectedIndex = -1
        Btn4Moins.Hide()
        Btn4Plus.Hide()
        Lbl4.Hide()
        lblnb4.Hide()
        Cb4App.Hide()
        Nud4.Hide()
    End Sub

    Private Sub Btn4Plus_Click(sender As Object, e As EventArgs) Handles Btn4Plus.Click
        If Cb4App.SelectedIndex = -1 Then
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Cb5App.Visible = False Then
            Btn5Moins.Visible = True
            Btn5Plus.Visible = True
            Lbl5.Visible = True
            lblnb5.Visible = True
            Cb5App.Visible = True
            Nud5.Visible = True
            Nud5.Value = 1
        End If
    End Sub

    Private Sub Btn5Moins_Click(sender As Object, e As EventArgs) Handles Btn5Moins.Click
        Cb5App.SelectedIndex = -1
        Btn5Moins.Hide()
        Btn5Plus.Hide()
        Lbl5.Hide()
        lblnb5.Hide()
        Cb5App.Hide()
        Nud5.Hide()
    End Sub

    Private Sub Btn5Plus_Click(sender As Object, e As EventArgs) Handles Btn5Plus.Click
        If Cb5App.SelectedIndex = -1 Then
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Cb6App.Visible = False Then
            Btn6Moins.Visible = True
            Btn6Plus.Visible = True
            Lbl6.Visible = True
            lblnb6.Visible = True
            Cb6App.Visible = True
            Dim premierAppareil = Cb6App.Items(0).ToString
            Nud6.Visible = True
            Nud6.Value = 1
        End If
    End Sub

    Private Sub Btn6Moins_Click(sender As Object, e As EventArgs) Handles Btn6Moins.Click
        Cb6App.SelectedIndex = -1
        Btn6Moins.Hide()
        Btn6Plus.Hide()
        Lbl6.Hide()
        lblnb6.Hide()
        Cb6App.Hide()
        Nud6.Hide()
    End Sub

    Private Sub Btn6Plus_Click(sender As Object, e As EventArgs) Handles Btn6Plus.Click
        If Cb6App.SelectedIndex = -1 Then
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Cb7App.Visible = False Then
            Btn7Moins.Visible = True
            Btn7Plus.Visible = True
            Lbl7.Visible = True
            lblnb7.Visible = True
            Cb7App.Visible = True
            Nud7.Visible = True
            Nud7.Value = 1
        End If
    End Sub

    Private Sub Btn7Moins_Click(sender As Object, e As EventArgs) Handles Btn7Moins.Click
        Cb7App.SelectedIndex = -1
        Btn7Moins.Hide()
        Btn7Plus.Hide()
        Lbl7.Hide()
        lblnb7.Hide()
        Cb7App.Hide()
        Nud7.Hide()
    End Sub

    Private Sub Btn7Plus_Click(sender As Object, e As EventArgs) Handles Btn7Plus.Click
        If Cb7App.SelectedIndex = -1 Then
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Row 8 is the last in the chain and has no plus button, so only its minus button is
        ' shown.
        If Cb8App.Visible = False Then
            Btn8Moins.Visible = True
            Lbl8.Visible = True
            lblnb8.Visible = True
            Cb8App.Visible = True
            Dim premierAppareil = Cb8App.Items(0).ToString
            Nud8.Visible = True
            Nud8.Value = 1
        End If
    End Sub

    Private Sub Btn8Moins_Click(sender As Object, e As EventArgs) Handles Btn8Moins.Click
        Cb8App.SelectedIndex = -1
        Btn8Moins.Hide()
        Lbl8.Hide()
        lblnb8.Hide()
        Cb8App.Hide()
        Nud8.Hide()
    End Sub

    ''' <summary>
    ''' Outlet numbers in LblExut are 1-based while list indexes are 0-based. Example: label "3"
    ''' removes Exutoires(2), then the display steps back to outlet 2.
    ''' </summary>
    Private Sub BtnSuppressionExutoire_Click(sender As Object, e As EventArgs) Handles BtnSuppExutoire.Click

        'Une petite clarification s'impose,
        '-l'indexof (n°i) commence à 0  contrairement
        '-au numéro des exutoires dont le n° le + petit est 1. Dans le programme (globalement) le n° le + petit des différents types de boucles (exut, troçon, secteur...)
        '-sera 1, pa contre leur index commencera à 0

        'je ne veux pas mélanger les index avec les n° des exutoires donc, lors de manipulation sur les n°d'exutoire alors j'utiliserai le texte de lblExut
        'Lorsque le txt = 2 alors le n° déexutoire = 2  mais l'index = 1

        Dim numExut As Integer = LblExut.Text

        ' When the number exceeds Count, the shown outlet was never saved. Nothing is removed from
        ' the list and only the display steps back.
        If numExut <= Exutoires.Count Then
            Exutoires.RemoveAt(numExut - 1)
            'Je n'incrémente pas numExut pour ne pas avoir de plantage numExut = Exutoires.count..
            LblExut.Text = Math.Max(numExut - 1, 1).ToString
            '... lorsque le dernier exutoire est supprimé
            If numExut > 1 Then
                Affichage_Exutoire_NON_vierge(numExut - 1)
            ElseIf Exutoires.Count > 0 Then
                ' When outlet 1 is removed, number 1 is shown again, which is the outlet that
                ' moved into index 0; with no outlet left, a blank one.
                Affichage_Exutoire_NON_vierge(1)
            Else : Affichage_Exutoire_vierge()
            End If
        Else
            LblExut.Text = Math.Max(numExut - 1, 1).ToString
            If numExut > 1 Then Affichage_Exutoire_NON_vierge(numExut - 1) Else Affichage_Exutoire_vierge()
        End If
        ' Stepping back to outlet 1 hides the minus button, since no outlet comes before it.
        If LblExut.Text = "1" Then BtnExutMoins.Hide()
        lblNbExut.Text = "Nombre total d'exutoire(s) renseigné(s): " & Exutoires.Count
    End Sub

    ''' <summary>
    ''' The shared material list is cleared and locked while outlets are marked non-identical.
    ''' Unchecking re-enables it without restoring the earlier choice.
    ''' </summary>
    Private Sub RbtnExutMat_Non_Identique_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnExutMat_Non_Identique.CheckedChanged
        If RbtnExutMat_Non_Identique.Checked = True Then
            CbExutMat.SelectedIndex = -1
            CbExutMat.Enabled = False
        Else
            CbExutMat.Enabled = True
        End If
    End Sub

#End Region  '    Onglet1 - Exutoires

#Region "Onglet3 - Caractéristiques Réseau"


    ''' <summary>
    ''' Refills the tab being entered from stored data. The tab indexes are fixed: 0 outlets, 1
    ''' sections, 2 network characteristics, 3 common losses. Reordering the tabs breaks this
    ''' mapping.
    ''' </summary>
    Private Sub Tc1_Enter(sender As Object, e As EventArgs) Handles Tc1.SelectedIndexChanged

        'Attention pour que la routine soit efficace, l'onglet AffichageResultat doit être toujours à
        'l'onglet.index = Tc1.TabPages.Count - 1
        'soit si nb d'onglet = 6 alors indexofonglet = 5 (De 0 à 5) = le dernier onglet

        'Le principe est 1) ouverture du programme: tous les contrôles sont vierges
        '                2)Si l'utilisateur VA dans un onglet sans remplir aucun champs (onglet vierge)
        '                3)Si l'utilisateur revient sur un onglet déjà renseigné alors affichage (onglet NON Vierge)

        '"NON Vierge" veut dire remplit avec des infos du programme
        Select Case Tc1.SelectedIndex
            Case 0
                If Not Exutoires.Count = 0 Then
                    LblExut.Text = "1"
                    Affichage_Exutoire_NON_vierge(1)
                End If
            Case 1
                ' The sections tab always reopens on section 1. With nothing stored yet, the
                ' individual-installation choice is reset to "none" and a blank form is shown.
                LblTronçon.Text = "1"
                If Not Reseau._Tuyau.Count = 0 Then
                    Affichage_Tronçon_NON_Vierge(1)
                Else
                    RbtnInstal_Indiv_Aucune.Checked = True
                    Affichage_Tronçon_Vierge(1)
                End If

            Case 2
                Affichage_CarReseau()
            Case 3
                Affichage_PdcCommun()
        End Select

    End Sub

    ''' <summary>
    ''' Validates and saves the tab being left. A failed read cancels the switch, so the user stays
    ''' on that tab. Case 1 saves nothing here, because sections are saved by the section +/- buttons.
    ''' </summary>
    Private Sub Tc1_Deselecting(sender As Object, e As TabControlCancelEventArgs) Handles Tc1.Deselecting
        Dim verif As Boolean = True

        Select Case e.TabPageIndex
            Case 0 ' ExutoireScreen
                Try
                    Dim Exutoire As New Exutoire
                    '.   .    .    .    .    .    .    .    .    .    .    .
                    Lecture_Exutoire(Exutoire, verif)

                    '.   .    .    .    .    .    .    .    .    .    .    .
                    If verif = False Then
                        e.Cancel = True
                        Exit Sub
                    End If

                    ' Label number n maps to list index n-1. A number beyond Count is an outlet
                    ' not yet saved, so it is appended and the list stays contiguous.
                    Dim numExut As Integer = LblExut.Text
                    '.    .    .    .    .    .    .    .    .    .    .    .    .    .    .    .
                    If Exutoires.Count < numExut Then
                        Exutoires.Add(Exutoire)

                    Else
                        ' The stored outlet is updated field by field in place rather than
                        ' replaced. A new fixture field must also be copied here, or edits to it
                        ' are lost when leaving the tab.
                        Exutoires(numExut - 1)._Baignoire_Nb = Exutoire._Baignoire_Nb
                        Exutoires(numExut - 1)._Bidet_nb = Exutoire._Bidet_nb
                        Exutoires(numExut - 1)._douche_nb = Exutoire._douche_nb
                        Exutoires(numExut - 1)._Evier_nb = Exutoire._Evier_nb
                        Exutoires(numExut - 1)._lavabo_nb = Exutoire._lavabo_nb
                        Exutoires(numExut - 1)._Lave_Linge_nb = Exutoire._Lave_Linge_nb
                        Exutoires(numExut - 1)._lavemain_nb = Exutoire._lavemain_nb
                        Exutoires(numExut - 1)._Lave_vaisselle_nb = Exutoire._Lave_vaisselle_nb
                        Exutoires(numExut - 1)._WC_Reservoir_nb = Exutoire._WC_Reservoir_nb
                        Exutoires(numExut - 1)._WC_Reservoir_coll_nb = Exutoire._WC_Reservoir_coll_nb
                        Exutoires(numExut - 1)._Timbre_Office_nb = Exutoire._Timbre_Office_nb
                        Exutoires(numExut - 1)._Bac_a_Laver_nb = Exutoire._Bac_a_Laver_nb
                        Exutoires(numExut - 1)._Urinoir_nb = Exutoire._Urinoir_nb
                        Exutoires(numExut - 1)._Poste_eau_nb = Exutoire._Poste_eau_nb
                        Exutoires(numExut - 1)._lavabo_Coll_nb = Exutoire._lavabo_Coll_nb
                    End If

                Catch ex As Exception
                    MessageBox.Show("Erreur: " & Environment.NewLine & ex.Message & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End Try

            Case 1 'onglet réseau

            Case 2 'CaracréristiqueRéseauScreen
                Try
                    'Utilisation de verif pour voir si la lecture et la saisie s'est bien passée
                    Lecture_Car_Reseau(verif)
                    If verif = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Catch ex As Exception
                    MessageBox.Show("Erreur: " & Environment.NewLine & ex.Message & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Case 3 'PdcCommunScreen
                Try
                    Lecture_PdcCommun(verif)

                    If verif = False Then
                        e.Cancel = True
                        Exit Sub
                    End If

                Catch ex As Exception
                    MessageBox.Show("Erreur: " & Environment.NewLine & ex.Message & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End Try

        End Select

    End Sub

#Region "Onglet 4 - Réseau"

    ''' <summary>
    ''' Saves the current section, then moves to the previous one. A failed read aborts before
    ''' anything changes, the grid included. The grid is cleared only after the read, because
    ''' Lecture_Reseau_Geom takes the fixture rows from it.
    ''' </summary>
    Private Sub BtnTrMoins_Click(sender As Object, e As EventArgs) Handles BtnTrMoins.Click

        'Une petite clarification s'impose,
        '-l'indexof (n°i) commence à 0  contrairement
        '-au numéro des tronçons dont le n° le + petit est 1. Dans le programme (globalement) le n° le + petit des différents types de boucles (exut, troçon, secteur...)
        '-sera 1, pa contre leur index commencera à 0

        Dim Tronçon As New Tuyau()
        Dim verif As Boolean = True
        ' The blank section after the last stored one is not read: the button just shows the
        ' previous one.
        Dim Vierge As Boolean = CInt(LblTronçon.Text) > Reseau._Tuyau.Count And TxtL.Text = String.Empty
        If Not Vierge Then Lecture_Reseau_Geom(Tronçon, verif)
        If verif = False Then Exit Sub

        'Si verif = True alors Suite..
        DgvExut.Rows.Clear()

        Dim num_Tc As Integer = LblTronçon.Text
        With Reseau
            ' A number beyond the stored count means this section was never saved, so it is
            ' appended.
            If ._Tuyau.Count < num_Tc Then 'Affichage pour un tronçon qui a pas encore été considéré et donc enregistré (_Tuyau)
                If Not Vierge Then ._Tuyau.Add(Tronçon)
            Else
                'Enregistrement d'un tronçon qui a été modifié
                ._Tuyau(num_Tc - 1).Hp = Tronçon.Hp
                ._Tuyau(num_Tc - 1).L = Tronçon.L
                ._Tuyau(num_Tc - 1).PdcLoc = Tronçon.PdcLoc
                ._Tuyau(num_Tc - 1).Mat = Tronçon.Mat
                ._Tuyau(num_Tc - 1).Vlimit = Tronçon.Vlimit
                ._Tuyau(num_Tc - 1).Øimposée = Tronçon.Øimposée
                ' Without an imposed diameter, the name and diameter are reset to empty and 0 so
                ' that an earlier imposed size does not linger. Flow is handled the same way
                ' below.
                If Tronçon.Øimposée = True Then
                    ._Tuyau(num_Tc - 1).Nom = Tronçon.Nom
                    ._Tuyau(num_Tc - 1).Øimp = Tronçon.Øimp
                Else
                    ._Tuyau(num_Tc - 1).Nom = String.Empty
                    ._Tuyau(num_Tc - 1).Øimp = 0
                End If
                ._Tuyau(num_Tc - 1).Qimposée = Tronçon.Qimposée
                If Tronçon.Qimposée Then
                    ._Tuyau(num_Tc - 1).Qimp = Tronçon.Qimp
                Else
                    ._Tuyau(num_Tc - 1).Qimp = 0
                End If
                ._Tuyau(num_Tc - 1).Tronçon_Amont.Clear()
                ._Tuyau(num_Tc - 1).Tronçon_Amont = Tronçon.Tronçon_Amont

                'Effacement des valeurs précédant la modif d'information du tronçon (type ou nombre d'appareil)
                ._Tuyau(num_Tc - 1).Exut_nbType.Clear()
                ._Tuyau(num_Tc - 1).Exut_Type.Clear()
                ._Tuyau(num_Tc - 1).Exut_Mat.Clear()
                'Enregistreent d'un tronçon modifié
                For i As Integer = 0 To Tronçon.Exut_nbType.Count - 1
                    ._Tuyau(num_Tc - 1).Exut_nbType.Add(Tronçon.Exut_nbType(i))
                    ._Tuyau(num_Tc - 1).Exut_Type.Add(Tronçon.Exut_Type(i))
                    ._Tuyau(num_Tc - 1).Exut_Mat.Add(Tronçon.Exut_Mat(i))
                Next
            End If
            'Gestion de btn visible..
            num_Tc -= 1
            If num_Tc = 1 Then
                BtnTrMoins.Hide()
            End If

            LblTronçon.Text = num_Tc.ToString
            Affichage_Tronçon_NON_Vierge(num_Tc)
        End With ' reseau

        ' Sections after the first need an upstream number, so focus goes there. Section 1 has
        ' none, so focus starts at the length field.
        If num_Tc > 1 Then
            TxtTrAmont.Focus()
        Else
            TxtL.Focus()
        End If

        Tronçon = Nothing
        lblnbTronçon.Text = "Nombre de tronçons renseignés: " & Reseau._Tuyau.Count
    End Sub

    ''' <summary>
    ''' Saves the current section, then advances. Unlike the minus button, fixture rows are copied
    ''' back only when "several" installations is checked.
    ''' </summary>
    Private Sub BtnTrPlus_Click(sender As Object, e As EventArgs) Handles BtnTrPlus.Click

        'Une petite clarification s'impose: voir la même sub de btnTrMoins pour plus de détails..

        Dim Tronçon As New Tuyau()
        Dim verif As Boolean = True
        Lecture_Reseau_Geom(Tronçon, verif)
        If verif = False Then Exit Sub

        '   .    .   .   .   .   .   .   .   .   .   .   .   .   .   .
        DgvExut.Rows.Clear()

        Dim num_Tc As Integer = LblTronçon.Text
        With Reseau
            If ._Tuyau.Count < num_Tc Then 'Affichage pour un tronçon qui a pas encore été considéré et donc pas enregistré (_Tuyau)
                ._Tuyau.Add(Tronçon)
                ' A freshly appended section means the next number has nothing stored, so a blank
                ' form is shown.
                num_Tc += 1
                LblTronçon.Text = num_Tc.ToString
                Affichage_Tronçon_Vierge(num_Tc)

            Else 'Affichage pour un tronçon déjà traité et donc forcément éxitant dans _Tuyau

                'Enregistrement d'un tronçon qui a été modifié
                ._Tuyau(num_Tc - 1).Hp = Tronçon.Hp
                ._Tuyau(num_Tc - 1).L = Tronçon.L
                ._Tuyau(num_Tc - 1).PdcLoc = Tronçon.PdcLoc
                ._Tuyau(num_Tc - 1).Mat = Tronçon.Mat
                ._Tuyau(num_Tc - 1).Vlimit = Tronçon.Vlimit
                ._Tuyau(num_Tc - 1).Øimposée = Tronçon.Øimposée
                If Tronçon.Øimposée = True Then
                    ._Tuyau(num_Tc - 1).Nom = Tronçon.Nom
                    ._Tuyau(num_Tc - 1).Øimp = Tronçon.Øimp
                Else
                    ._Tuyau(num_Tc - 1).Nom = String.Empty
                    ._Tuyau(num_Tc - 1).Øimp = 0
                End If
                '_Debit
                ._Tuyau(num_Tc - 1).Qimposée = Tronçon.Qimposée
                If Tronçon.Qimposée Then
                    ._Tuyau(num_Tc - 1).Qimp = Tronçon.Qimp
                Else
                    ._Tuyau(num_Tc - 1).Qimp = 0
                End If
                ._Tuyau(num_Tc - 1).Tronçon_Amont.Clear()
                ._Tuyau(num_Tc - 1).Tronçon_Amont = Tronçon.Tronçon_Amont

                'Effacement des valeurs précédant la modif d'information du tronçon (type ou nombre d'appareil)
                ._Tuyau(num_Tc - 1).Exut_nbType.Clear()
                ._Tuyau(num_Tc - 1).Exut_Type.Clear()
                ._Tuyau(num_Tc - 1).Exut_Mat.Clear()
                'Enregistrement d'un tronçon modifié

                If RbtnInstal_Indiv_Plusieurs.Checked = True Then
                    For i As Integer = 0 To Tronçon.Exut_nbType.Count - 1
                        ._Tuyau(num_Tc - 1).Exut_nbType.Add(Tronçon.Exut_nbType(i))
                        ._Tuyau(num_Tc - 1).Exut_Type.Add(Tronçon.Exut_Type(i))
                        ._Tuyau(num_Tc - 1).Exut_Mat.Add(Tronçon.Exut_Mat(i))
                    Next
                End If 'Pour les autres options des groupes de bouton RadioButton "InstallationIndividuel" il n'y a pas de boucle

                num_Tc += 1
                LblTronçon.Text = num_Tc.ToString
                ' The next number shows stored values if it was saved before, and a blank form
                ' otherwise.
                If num_Tc > ._Tuyau.Count Then
                    Affichage_Tronçon_Vierge(num_Tc)
                Else
                    Affichage_Tronçon_NON_Vierge(num_Tc)
                End If
            End If
        End With ' Reseau

        BtnTrMoins.Visible = True
        TxtTrAmont.Focus()

        Tronçon = Nothing

        lblnbTronçon.Text = "Nombre de tronçons renseignés: " & Reseau._Tuyau.Count
    End Sub

    ''' <summary>
    ''' Reads the section form into Tuy. Verif is only ever set to False here, never back to True,
    ''' so the caller must start it at True. The text fields are all checked so that every bad field
    ''' is flagged at once. A missing speed, material or imposed size exits early, though, and the
    ''' flow and fixture rows are then left unread.
    ''' </summary>
    Private Sub Lecture_Reseau_Geom(ByRef Tuy As Tuyau, ByRef Verif As Boolean)
        Dim nbtronçon As Integer = LblTronçon.Text
        ' Section 1 has no upstream section, so only later sections read and check TxtTrAmont.
        If nbtronçon > 1 Then
            If gestionderreur(TxtTrAmont) = True Then
                'Le tronçon AMONT commence à 1 (nbtronçon 0 n'existe pas et donc impossible d'avoir tuyau(-1)..)
                Tuy.Tronçon_Amont.Clear()
                Tuy.Tronçon_Amont.Add(CInt(TxtTrAmont.Text))
            Else
                Verif = False
            End If
        End If

        If gestionderreur(TxtL) = True Then
            Tuy.L = CDbl(TxtL.Text)
        Else
            Verif = False
        End If

        If gestionderreur(TxtHp) = True Then
            Tuy.Hp = CDbl(TxtHp.Text)
        Else
            Verif = False
        End If

        If gestionderreur(TxtPdcLocal) = True Then
            Tuy.PdcLoc = CDbl(TxtPdcLocal.Text)
        Else
            Verif = False
        End If

        ' The order of the speed list must match these cases: index 0 gives 1.5, 1 gives 2, 2
        ' gives 1000.
        If CbVlim.SelectedIndex > -1 Then
            Select Case CbVlim.SelectedIndex()
                Case 0
                    Tuy.Vlimit = 1.5
                Case 1
                    Tuy.Vlimit = 2
                Case 2
                    Tuy.Vlimit = 1000
            End Select
            EP1.SetError(CbVlim, "")
        Else
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné comme vitesse.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            EP1.SetError(CbVlim, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If

        ' The material code is the index plus 1. This is the same numbering used by the grid's
        ' material column, from 1 = "Tube en cuivre" to 5 = "Tube en PVC-C", and by
        ' libel_diametre.
        If CbMatière.SelectedIndex > -1 Then
            Select Case CbMatière.SelectedIndex
                Case 0
                    Tuy.Mat = Mat_Tuy.Cuivre
                Case 1
                    Tuy.Mat = Mat_Tuy.Acier_Galvanisé
                Case 2
                    Tuy.Mat = Mat_Tuy.PER
                Case 3
                    Tuy.Mat = Mat_Tuy.Multi_Couche
                Case 4
                    Tuy.Mat = Mat_Tuy.PVC_Chloré
            End Select
            EP1.SetError(CbMatière, "")
        Else
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste du matériau composant la tuyauterie.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            EP1.SetError(CbMatière, "le champ n'a pas été sélectionné!!")
            'Je sors de la rutoine car:
            'La sélection d'une matière de tube (CbMatière.selectedIndex) est necessaire pour passer à la ligne
            '1) Tube ayant diamètre a définir: la matière est nécessaire
            '2) Idem si imposé: la matière est nécessaire, vérification de matière puis diamètre
            Exit Sub
        End If

        Tuy.Øimposée = False
        'Affectation de diamètre 'imposée' ou 'non imposée'
        If ChkbDiam_Impose.Checked = True And CbMatière.SelectedIndex > -1 Then
            ' The imposed diameter is the inner diameter at the selected size index in the chosen
            ' material's table. Its name is looked up from that diameter.
            If CbTuyauterie.SelectedIndex > -1 Then
                Tuy.Øimposée = True
                Select Case CbMatière.SelectedIndex
                    Case 0
                        Dim T_Cu As New Cuivre
                        Tuy.Øimp = T_Cu.Øint(CbTuyauterie.SelectedIndex)
                        Tuy.Nom = libel_diametre(Tuy.Øimp, 1)
                    Case 1
                        Dim T_AG As New AG
                        Tuy.Øimp = T_AG.Øint(CbTuyauterie.SelectedIndex)
                        Tuy.Nom = libel_diametre(Tuy.Øimp, 2)
                    Case 2
                        Dim T_PER As New PER
                        Tuy.Øimp = T_PER.Øint(CbTuyauterie.SelectedIndex)
                        Tuy.Nom = libel_diametre(Tuy.Øimp, 3)
                    Case 3
                        Dim T_MultiC As New Multi_Couche
                        Tuy.Øimp = T_MultiC.Øint(CbTuyauterie.SelectedIndex)
                        Tuy.Nom = libel_diametre(Tuy.Øimp, 4)
                    Case 4
                        Dim T_PVC_C As New PVC_C
                        Tuy.Øimp = T_PVC_C.Øint(CbTuyauterie.SelectedIndex)
                        Tuy.Nom = libel_diametre(Tuy.Øimp, 5)
                End Select
            Else
                Verif = False
                MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des dimensions de tuyauterie.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                EP1.SetError(CbTuyauterie, "le champ n'a pas été sélectionné!!")
                Exit Sub
            End If

        ElseIf ChkbDiam_Impose.Checked = True And CbMatière.SelectedIndex = -1 Then
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste du matériau composant la tuyauterie.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            EP1.SetError(CbMatière, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If

        'Le debit_imposée
        Tuy.Qimposée = False
        If ChkbDebit.Checked = True Then
            Tuy.Qimposée = True
            If gestionderreur(TxtDebit) = True Then
                ' The typed flow is divided by 1000 before it is stored. Example: "250" is stored
                ' as 0.25.
                Tuy.Qimp = CDbl(TxtDebit.Text) / 1000
            Else
                Verif = False
            End If
        End If

        'Le nombre d'appareils: Affectation appareils 'individuelle' ou non identique
        'REM: l'ajout des valeurs sont faîtes uniquement par l'IHM (DataGridView)
        'Tableau qui permet de renseigner des infos sur les Exutoires dans un tronçon
        '-Exutoire n° ..                                Tuyau.Exut_Type ()
        '-type de tube(couleur, matériau..)             Tuyau.Exut_Mat  ()
        '-nombre d'appareil-                            Tuyau.Exut_nbtype
        If RbtnInstal_Indiv_Plusieurs.Checked Then
            ' The three lists are rebuilt from the grid in row order, one entry per row in each
            ' list.
            Tuy.Exut_Type.Clear()
            Tuy.Exut_nbType.Clear()
            Tuy.Exut_Mat.Clear()
            Dim ligne As Integer
            Dim colonne As Integer
            ' The last grid row is skipped, it being the grid's new-entry row.
            For ligne = 0 To DgvExut.Rows.Count - 2 'Boucle des lignes
                For colonne = 0 To (3 - 1) 'Boucle des colonnes
                    With DgvExut 'with datagridView
                        Select Case colonne
                            ' The outlet is stored by its number k, taken from the text "Exutoire
                            ' n°k".
                            Case 0 '  Exutoire
                                Dim Ncountexutoire As Integer = Exutoires.Count
                                Dim numExut As Integer
                                For numExut = 1 To Ncountexutoire
                                    If CStr(.Item(colonne, ligne).Value) = "Exutoire n°" & numExut.ToString Then
                                        Exit For
                                    End If
                                Next
                                Tuy.Exut_Type.Add(numExut)
                            Case 1 ' Nombre d'appareils
                                Tuy.Exut_nbType.Add(.Item(colonne, ligne).Value)
                            Case 2 'Matériau
                                Select Case CStr(.Item(colonne, ligne).Value)
                                    Case "Tube en cuivre"
                                        Tuy.Exut_Mat.Add(1)
                                    Case "Tube en acier galvanisé"
                                        Tuy.Exut_Mat.Add(2)
                                    Case "Tube en PER"
                                        Tuy.Exut_Mat.Add(3)
                                    Case "Tube multicouche"
                                        Tuy.Exut_Mat.Add(4)
                                    Case "Tube en PVC-C"
                                        Tuy.Exut_Mat.Add(5)
                                    ' Unrecognised material text falls back to code 1.
                                    Case Else
                                        Tuy.Exut_Mat.Add(1)
                                End Select
                        End Select
                    End With ' dgvExut
                Next colonne
            Next ligne
        Else
            'Les données existantes du tronçon (Exut_) sont effacées.
            'Une condition est ajoutée à la boucle qui assure un index positif donc évite une erreur non traitée
            If nbtronçon > 1 Then
                If Reseau._Tuyau.Count < nbtronçon Then 'Affichage pour un tronçon qui a pas encore été considéré et donc enregistré (_Tuyau)
                    'Ne rien faire
                Else
                    With Reseau._Tuyau(nbtronçon - 1)
                        'Cette condition sert à eviter un effacement non affecté à une donnée
                        '(cas Exutoire identique ou aucun exutoire, l'objet tronçon ne possède pas de valeur, de ce fait
                        'le comptage = 0 donc aucune valeur à effacer)
                        If .Exut_nbType.Count >= 1 Then
                            For idx As Integer = .Exut_nbType.Count - 1 To 0 Step -1
                                .Exut_nbType.RemoveAt(idx)
                                .Exut_Type.RemoveAt(idx)
                                .Exut_Mat.RemoveAt(idx)
                            Next idx
                        End If
                    End With ' Tuyau
                End If
            Else 'Si nbtronçon not > 1 car =1
                ' For section 1 the read object's fixture lists are emptied.
                Tuy.Exut_Type.Clear()
                Tuy.Exut_nbType.Clear()
                Tuy.Exut_Mat.Clear()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the name of the first size in the material's table whose inner diameter is at least
    ''' Diam. A Diam equal to a table entry returns that entry's name. It reads the T_Cu, T_AG,
    ''' T_PER, T_MultiC and T_PVC_C tables declared outside this method.
    ''' </summary>
    Private Function libel_diametre(ByVal Diam As Double, ByVal Matiere_Tube As Integer) As String
        Dim K As Integer
        Select Case Matiere_Tube
            Case Mat_Tuy.Cuivre
                For K = 0 To T_Cu.Øint.Count - 1
                    If Diam <= T_Cu.Øint(K) Then
                        Exit For
                    End If
                Next
                libel_diametre = T_Cu.Nom(K)
            Case Mat_Tuy.Acier_Galvanisé
                For K = 0 To T_AG.Øint.Count - 1
                    If Diam <= T_AG.Øint(K) Then
                        Exit For
                    End If
                Next
                libel_diametre = T_AG.Nom(K)
            Case Mat_Tuy.PER
                For K = 0 To T_PER.Øint.Count - 1
                    If Diam <= T_PER.Øint(K) Then
                        Exit For
                    End If
                Next
                libel_diametre = T_PER.Nom(K)
            Case Mat_Tuy.Multi_Couche
                For K = 0 To T_MultiC.Øint.Count - 1
                    If Diam <= T_MultiC.Øint(K) Then
                        Exit For
                    End If
                Next
                libel_diametre = T_MultiC.Nom(K)
            Case Mat_Tuy.PVC_Chloré
                For K = 0 To T_PVC_C.Øint.Count - 1
                    If Diam <= T_PVC_C.Øint(K) Then
                        Exit For
                    End If
                Next
                libel_diametre = T_PVC_C.Nom(K)
        End Select
    End Function

    Private Sub DgvExut_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DgvExut.CellValidating
    End Sub

    ''' <summary>
    ''' A new grid row starts with a count of "1", like the fixture counts on the outlet tab.
    ''' </summary>
    Private Sub DgvExut_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles DgvExut.DefaultValuesNeeded
        ' 1)Le nombre d'appareils(une ligne)
        With e.Row
            .Cells(1).Value = "1"
        End With
    End Sub


    ''' <summary>
    ''' Double-click deletes the selected row and the entries at that same index in the stored
    ''' section's three lists. Without a selected row, or on the new-entry row, nothing is
    ''' deleted. The stored lists are only touched if the section was saved and has that many rows.
    ''' </summary>
    Private Sub DgvExut_Click(sender As Object, e As EventArgs) Handles DgvExut.DoubleClick
        If DgvExut.SelectedRows.Count = 0 OrElse DgvExut.SelectedRows.Item(0).IsNewRow Then Exit Sub
        Dim numLigne As Integer = DgvExut.SelectedRows.Item(0).Index

        'Modification du DataGridView
        Dim numTuyau As Integer = LblTronçon.Text
        With Reseau

            If ._Tuyau.Count >= numTuyau Then
                'Modif du données
                With ._Tuyau(numTuyau - 1)
                    If .Exut_nbType.Count >= numLigne + 1 Then
                        .Exut_nbType.RemoveAt(numLigne)
                        .Exut_Type.RemoveAt(numLigne)
                        .Exut_Mat.RemoveAt(numLigne)
                    End If
                End With
            End If

        End With 'Reseau


        DgvExut.Rows.RemoveAt(DgvExut.SelectedRows.Item(0).Index)
    End Sub

#Region "Onglet4. 1- Diamètre & Débit Imposé"

    ''' <summary>
    ''' Checking the box fills the size list from the chosen material. Without a material it only
    ''' warns, and the size list is shown but not filled.
    ''' </summary>
    Private Sub ChkbDiam_Impose_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbDiam_Impose.CheckedChanged
        If ChkbDiam_Impose.Checked Then
            CbTuyauterie.Visible = True
            If CbMatière.SelectedIndex > -1 Then
                EP1.SetError(CbMatière, "")

                Try
                    If Not CbTuyauterie.Items.Count < 1 Then CbTuyauterie.DataSource = Nothing
                    Select Case CbMatière.SelectedIndex
                        Case 0
                            Dim T_Cu As New Cuivre
                            CbTuyauterie.DataSource = T_Cu.Nom
                        Case 1
                            Dim T_AG As New AG
                            CbTuyauterie.DataSource = T_AG.Nom
                        Case 2
                            Dim T_PER As New PER
                            CbTuyauterie.DataSource = T_PER.Nom
                        Case 3
                            Dim T_MultiC As New Multi_Couche
                            CbTuyauterie.DataSource = T_MultiC.Nom
                        Case 4
                            Dim T_PVC_C As New PVC_C
                            CbTuyauterie.DataSource = T_PVC_C.Nom
                    End Select
                Catch ex As Exception
                End Try
            Else
                MessageBox.Show("Aucun élément n'a été sélectionné dans la liste du matériau composant la tuyauterie.", "Onglet Géométrie Réseau", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                EP1.SetError(CbMatière, "le champ n'a pas été sélectionné!!")
            End If
        Else
            CbTuyauterie.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Unchecking empties and locks the flow field. Lecture_Reseau_Geom reads it only while the box
    ''' is checked.
    ''' </summary>
    Private Sub ChkbDebit_CheckedChanged(sender As Object, e As EventArgs) Handles ChkbDebit.CheckedChanged
        If ChkbDebit.Checked Then
            TxtDebit.Enabled = True
            TxtDebit.Focus()
        Else
            TxtDebit.Text = String.Empty
            TxtDebit.Enabled = False
        End If
    End Sub


#End Region

#End Region '"Onglet 4 - Réseau"

#End Region '    Onglet3 - Caractéristiques Réseau

End Class
