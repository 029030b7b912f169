' Lets the user step backward and forward through the list of outlets held in General.Exutoires,
' with LblExut showing the current 1-based position. Each click first reads the form into a new
' Exutoire through Lecture_Exutoire, and stops if the read fails. Then it either appends that
' object, when the position is past the end of the list, or copies its counts field by field into
' the stored entry. Only after saving does it change the position and redraw the fields. A
' position of Count + 1 stands for a new outlet that has not yet been stored.
Partial Public Class frmReseau_EF_ECS
  Inherits System.Windows.Forms.Form

  '------------------------- EVENEMENTS -------------------------

  Private Sub BtnExutMoins_Click(sender As Object, e As EventArgs) Handles BtnExutMoins.Click
    Dim num_exutoire As Integer
    Dim Exut As New Exutoire()
    Dim Lecture_OK As Boolean = True

    ' The blank outlet after the last stored one is not read: the button just shows the previous one.
    Dim Vierge As Boolean = CInt(LblExut.Text) > General.Exutoires.Count And Cb1App.SelectedIndex = -1
    If Not Vierge Then Lecture_Exutoire(Exut, Lecture_OK)
    ' A failed read leaves the position and the list unchanged, so the user stays on the outlet
    ' being edited.
    If Not Lecture_OK Then Exit Sub

    num_exutoire = CInt(LblExut.Text)
    ' A position past the end is an unsaved outlet: for example, with 3 stored and the label at 4,
    ' a filled outlet becomes the 4th entry before going back to 3.
    If General.Exutoires.Count < num_exutoire Then
      If Not Vierge Then General.Exutoires.Add(Exut)
    Else
      ' Copying each count keeps the existing list object in place instead of replacing it with
      ' Exut.
      General.Exutoires(num_exutoire - 1)._Baignoire_Nb = Exut._Baignoire_Nb
      General.Exutoires(num_exutoire - 1)._Bidet_nb = Exut._Bidet_nb
      General.Exutoires(num_exutoire - 1)._douche_nb = Exut._douche_nb
      General.Exutoires(num_exutoire - 1)._Evier_nb = Exut._Evier_nb
      General.Exutoires(num_exutoire - 1)._lavabo_nb = Exut._lavabo_nb
      General.Exutoires(num_exutoire - 1)._Lave_Linge_nb = Exut._Lave_Linge_nb
      General.Exutoires(num_exutoire - 1)._lavemain_nb = Exut._lavemain_nb
      General.Exutoires(num_exutoire - 1)._Lave_vaisselle_nb = Exut._Lave_vaisselle_nb
      General.Exutoires(num_exutoire - 1)._WC_Reservoir_nb = Exut._WC_Reservoir_nb
      General.Exutoires(num_exutoire - 1)._WC_Reservoir_coll_nb = Exut._WC_Reservoir_coll_nb
      General.Exutoires(num_exutoire - 1)._Timbre_Office_nb = Exut._Timbre_Office_nb
      General.Exutoires(num_exutoire - 1)._Bac_a_Laver_nb = Exut._Bac_a_Laver_nb
      General.Exutoires(num_exutoire - 1)._Urinoir_nb = Exut._Urinoir_nb
      General.Exutoires(num_exutoire - 1)._Poste_eau_nb = Exut._Poste_eau_nb
      General.Exutoires(num_exutoire - 1)._lavabo_Coll_nb = Exut._lavabo_Coll_nb
    End If

    num_exutoire -= 1
    ' Position 1 has nothing before it, so the backward button is hidden there.
    If num_exutoire = 1 Then
      BtnExutMoins.Hide()
    End If

    LblExut.Text = num_exutoire.ToString

    Affichage_Exutoire_NON_vierge(num_exutoire)
    Exut = Nothing
    lblNbExut.Text = "Nombre total d'exutoire(s) renseigné(s): " & General.Exutoires.Count
  End Sub

  Private Sub BtnExutPlus_Click(sender As Object, e As EventArgs) Handles BtnExutPlus.Click
    Dim num_exutoire As Integer
    Dim Exut As New Exutoire()
    Dim Lecture_OK As Boolean = True

    Lecture_Exutoire(Exut, Lecture_OK)
    If Not Lecture_OK Then Exit Sub

    num_exutoire = CInt(LblExut.Text)

    ' With the label at Count + 1 (say 3 with 2 stored), the outlet is appended, the label moves
    ' to 4 and a blank form is shown.
    If General.Exutoires.Count < num_exutoire Then
      General.Exutoires.Add(Exut)

      num_exutoire += 1
      LblExut.Text = num_exutoire.ToString
      Affichage_Exutoire_vierge()
    Else
      General.Exutoires(num_exutoire - 1)._Baignoire_Nb = Exut._Baignoire_Nb
      General.Exutoires(num_exutoire - 1)._Bidet_nb = Exut._Bidet_nb
      General.Exutoires(num_exutoire - 1)._douche_nb = Exut._douche_nb
      General.Exutoires(num_exutoire - 1)._Evier_nb = Exut._Evier_nb
      General.Exutoires(num_exutoire - 1)._lavabo_nb = Exut._lavabo_nb
      General.Exutoires(num_exutoire - 1)._Lave_Linge_nb = Exut._Lave_Linge_nb
      General.Exutoires(num_exutoire - 1)._lavemain_nb = Exut._lavemain_nb
      General.Exutoires(num_exutoire - 1)._Lave_vaisselle_nb = Exut._Lave_vaisselle_nb
      General.Exutoires(num_exutoire - 1)._WC_Reservoir_nb = Exut._WC_Reservoir_nb
      General.Exutoires(num_exutoire - 1)._WC_Reservoir_coll_nb = Exut._WC_Reservoir_coll_nb
      General.Exutoires(num_exutoire - 1)._Timbre_Office_nb = Exut._Timbre_Office_nb
      General.Exutoires(num_exutoire - 1)._Bac_a_Laver_nb = Exut._Bac_a_Laver_nb
      General.Exutoires(num_exutoire - 1)._Urinoir_nb = Exut._Urinoir_nb
      General.Exutoires(num_exutoire - 1)._Poste_eau_nb = Exut._Poste_eau_nb
      General.Exutoires(num_exutoire - 1)._lavabo_Coll_nb = Exut._lavabo_Coll_nb

      num_exutoire += 1
      LblExut.Text = num_exutoire.ToString

      ' After moving forward, a stored outlet is shown if one exists at the new position,
      ' otherwise a blank form.
      If num_exutoire <= General.Exutoires.Count Then
        Affichage_Exutoire_NON_vierge(num_exutoire)
      Else
        Affichage_Exutoire_vierge()
      End If
    End If
    ' Any forward move leaves at least one outlet behind, so going back becomes possible.
    BtnExutMoins.Visible = True
    Exut = Nothing
    lblNbExut.Text = "Nombre total d'exutoire(s) renseigné(s): " & General.Exutoires.Count
  End Sub

End Class
