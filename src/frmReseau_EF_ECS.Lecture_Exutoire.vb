' Turns the rows of the exutoire tab into appliance counts and a material code on an Exutoire
' record, and puts the tab back to a blank state. The tab has up to eight rows, each with a combo
' whose indexes 0 to 14 select one of fifteen count fields, and a numeric box holding the count.
' Lecture_Exutoire walks the rows in order: it writes row 1's count into the chosen field and adds
' each later row's count to its chosen field, then maps the material choice to a code. It stops at
' the first required row with nothing chosen, and reports this through its Verif argument, a
' warning box and an error text on that combo. Rows 2 to 8 are read whenever their combo holds a
' selection, shown or not. Affichage_Exutoire_vierge clears and hides those rows, so it must run
' before the tab is filled afresh, or stale rows will add their counts.
Partial Class frmReseau_EF_ECS
    Inherits System.Windows.Forms.Form

#Region "Methodes"

    ''' <summary>
    ''' Fills exut from the rows and sets Verif to False on the first problem found. Because exut is
    ''' passed ByRef, the caller sees the new counts whether Exutoire is a class or a structure.
    ''' When Verif comes back False, exut may be partly filled: every row before the failing one has
    ''' already been written or added.
    ''' </summary>
    Private Sub Lecture_Exutoire(ByRef exut As Exutoire, ByRef Verif As Boolean)
        ' lecture des informations sur les exutoires 
        Dim _VerifExutoire As Boolean = True

        ' Verif starts True, and only the failure branches set it to False. The caller can
        ' therefore read True as "every required row and the material were read".
        Verif = True
        ' traitement de la première cb exutoire
        If Me.Cb1App.SelectedIndex > -1 Then
            ' Row 1 assigns with = while later rows use +=, so the field chosen here restarts from
            ' this row's count. Fields not chosen here keep whatever value exut carried in, and
            ' later rows add onto that value. Example: row 1 set to lavabo with 2 and row 4 set to
            ' lavabo with 3 give _lavabo_nb = 5.
            Select Case Me.Cb1App.SelectedIndex
                Case 0
                    ' Convert.ToInt32 on the Decimal value rounds to the nearest whole number,
                    ' with ties going to the even one. So 2.5 becomes 2 and 3.5 becomes 4, if the
                    ' box allows decimals.
                    exut._Baignoire_Nb = Convert.ToInt32(Me.Nud1.Value)
                Case 1
                    exut._Bidet_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 2
                    exut._douche_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 3
                    exut._Evier_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 4
                    exut._lavabo_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 5
                    exut._Lave_Linge_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 6
                    exut._lavemain_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 7
                    exut._Lave_vaisselle_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 8
                    exut._WC_Reservoir_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 9
                    exut._WC_Reservoir_coll_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 10
                    exut._Timbre_Office_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 11
                    exut._Bac_a_Laver_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 12
                    exut._Urinoir_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 13
                    exut._Poste_eau_nb = Convert.ToInt32(Me.Nud1.Value)
                Case 14
                    exut._lavabo_Coll_nb = Convert.ToInt32(Me.Nud1.Value)
                ' An index above 14 changes no count, yet the row still passes as read and its
                ' error text is cleared below.
                Case Else
            End Select
            ' The empty text replaces any message that the failure branch below left on this combo
            ' during an earlier read.
            EP1.SetError(Cb1App, "")
        Else
            ' A missing choice in row 1 ends the method at once. Rows 2 to 8 and the material are
            ' then not read, and exut keeps only what it carried in.
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils pour la dernière ligne.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(Me.Cb1App, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If
        ' traitement de la deuxième cb exutoire
        If Me.Cb2App.SelectedIndex > -1 Then
            ' Uses the same index-to-field mapping as row 1, but adds instead of assigning. If two
            ' rows pick the same appliance, their counts sum.
            Select Case Me.Cb2App.SelectedIndex
                Case 0
                    exut._Baignoire_Nb += Convert.ToInt32(Me.Nud2.Value)
                Case 1
                    exut._Bidet_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 2
                    exut._douche_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 3
                    exut._Evier_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 4
                    exut._lavabo_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 5
                    exut._Lave_Linge_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 6
                    exut._lavemain_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 7
                    exut._Lave_vaisselle_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 8
                    exut._WC_Reservoir_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 9
                    exut._WC_Reservoir_coll_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 10
                    exut._Timbre_Office_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 11
                    exut._Bac_a_Laver_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 12
                    exut._Urinoir_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 13
                    exut._Poste_eau_nb += Convert.ToInt32(Me.Nud2.Value)
                Case 14
                    exut._lavabo_Coll_nb += Convert.ToInt32(Me.Nud2.Value)
                Case Else
            End Select
            EP1.SetError(Cb2App, "")
        ElseIf Cb2App.Visible Then
            ' Reached only when no appliance is chosen and the row is shown. A hidden empty row is
            ' skipped silently, while a hidden row that still holds a selection is counted by the
            ' branch above.
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils pour la dernière ligne.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(Cb2App, "le champ n'a pas été sélectionné!!")
            ' Exit Sub leaves rows 3 to 8 and the material unread. The counts from rows 1 and 2
            ' stay in exut.
            Exit Sub
        End If
        ' traitement de la troisième cb exutoire
        If Me.Cb3App.SelectedIndex > -1 Then
            Select Case Me.Cb3App.SelectedIndex
                Case 0
                    exut._Baignoire_Nb += Convert.ToInt32(Me.Nud3.Value)
                Case 1
                    exut._Bidet_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 2
                    exut._douche_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 3
                    exut._Evier_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 4
                    exut._lavabo_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 5
                    exut._Lave_Linge_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 6
                    exut._lavemain_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 7
                    exut._Lave_vaisselle_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 8
                    exut._WC_Reservoir_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 9
                    exut._WC_Reservoir_coll_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 10
                    exut._Timbre_Office_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 11
                    exut._Bac_a_Laver_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 12
                    exut._Urinoir_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 13
                    exut._Poste_eau_nb += Convert.ToInt32(Me.Nud3.Value)
                Case 14
                    exut._lavabo_Coll_nb += Convert.ToInt32(Me.Nud3.Value)
                Case Else
            End Select
            EP1.SetError(Cb3App, "")
        ElseIf Cb3App.Visible Then
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils pour la dernière ligne.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(Cb3App, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If
        ' traitement de la quatrième cb exutoire
        If Me.Cb4App.SelectedIndex > -1 Then
            ' Row 4 follows the same rules as rows 2 and 3: it adds when a choice exists and fails
            ' only if it is visible and empty.
            Select Case Me.Cb4App.SelectedIndex
                Case 0
                    exut._Baignoire_Nb += Convert.ToInt32(Me.Nud4.Value)
                Case 1
                    exut._Bidet_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 2
                    exut._douche_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 3
                    exut._Evier_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 4
                    exut._lavabo_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 5
                    exut._Lave_Linge_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 6
                    exut._lavemain_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 7
                    exut._Lave_vaisselle_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 8
                    exut._WC_Reservoir_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 9
                    exut._WC_Reservoir_coll_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 10
                    exut._Timbre_Office_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 11
                    exut._Bac_a_Laver_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 12
                    exut._Urinoir_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 13
                    exut._Poste_eau_nb += Convert.ToInt32(Me.Nud4.Value)
                Case 14
                    exut._lavabo_Coll_nb += Convert.ToInt32(Me.Nud4.Value)

                Case Else
            End Select
            EP1.SetError(Cb4App, "")
        ElseIf Cb4App.Visible Then
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils pour la dernière ligne.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(Cb4App, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If
        ' traitement de la cinquième cb exutoire
        If Me.Cb5App.SelectedIndex > -1 Then
            ' Row 5 uses the same pattern. A failure here keeps the counts from rows 1 to 4 in
            ' exut.
            Select Case Me.Cb5App.SelectedIndex
                Case 0
                    exut._Baignoire_Nb += Convert.ToInt32(Me.Nud5.Value)
                Case 1
                    exut._Bidet_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 2
                    exut._douche_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 3
                    exut._Evier_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 4
                    exut._lavabo_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 5
                    exut._Lave_Linge_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 6
                    exut._lavemain_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 7
                    exut._Lave_vaisselle_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 8
                    exut._WC_Reservoir_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 9
                    exut._WC_Reservoir_coll_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 10
                    exut._Timbre_Office_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 11
                    exut._Bac_a_Laver_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 12
                    exut._Urinoir_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 13
                    exut._Poste_eau_nb += Convert.ToInt32(Me.Nud5.Value)
                Case 14
                    exut._lavabo_Coll_nb += Convert.ToInt32(Me.Nud5.Value)
                Case Else
            End Select
            EP1.SetError(Cb5App, "")
        ElseIf Cb5App.Visible Then
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils pour la dernière ligne.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(Cb5App, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If

        ' traitement de la sixième cb exutoire
        If Me.Cb6App.SelectedIndex > -1 Then
            ' Row 6 uses the same pattern. The numeric box paired with each combo is the one with
            ' the same digit, Nud6 here.
            Select Case Me.Cb6App.SelectedIndex
                Case 0
                    exut._Baignoire_Nb += Convert.ToInt32(Me.Nud6.Value)
                Case 1
                    exut._Bidet_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 2
                    exut._douche_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 3
                    exut._Evier_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 4
                    exut._lavabo_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 5
                    exut._Lave_Linge_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 6
                    exut._lavemain_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 7
                    exut._Lave_vaisselle_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 8
                    exut._WC_Reservoir_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 9
                    exut._WC_Reservoir_coll_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 10
                    exut._Timbre_Office_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 11
                    exut._Bac_a_Laver_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 12
                    exut._Urinoir_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 13
                    exut._Poste_eau_nb += Convert.ToInt32(Me.Nud6.Value)
                Case 14
                    exut._lavabo_Coll_nb += Convert.ToInt32(Me.Nud6.Value)
                Case Else
            End Select
            EP1.SetError(Cb6App, "")
        ElseIf Cb6App.Visible Then
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils pour la dernière ligne.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(Cb6App, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If
        ' traitement de la septième cb exutoire
        If Me.Cb7App.SelectedIndex > -1 Then
            ' Row 7 uses the same pattern. Every row's Case Else quietly ignores indexes above 14.
            Select Case Me.Cb7App.SelectedIndex
                Case 0
                    exut._Baignoire_Nb += Convert.ToInt32(Me.Nud7.Value)
                Case 1
                    exut._Bidet_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 2
                    exut._douche_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 3
                    exut._Evier_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 4
                    exut._lavabo_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 5
                    exut._Lave_Linge_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 6
                    exut._lavemain_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 7
                    exut._Lave_vaisselle_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 8
                    exut._WC_Reservoir_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 9
                    exut._WC_Reservoir_coll_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 10
                    exut._Timbre_Office_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 11
                    exut._Bac_a_Laver_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 12
                    exut._Urinoir_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 13
                    exut._Poste_eau_nb += Convert.ToInt32(Me.Nud7.Value)
                Case 14
                    exut._lavabo_Coll_nb += Convert.ToInt32(Me.Nud7.Value)
                Case Else
            End Select
            EP1.SetError(Cb7App, "")
        ElseIf Cb7App.Visible Then
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils pour la dernière ligne.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(Cb7App, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If
        ' traitement de la huitième cb exutoire
        If Me.Cb8App.SelectedIndex > -1 Then
            ' Row 8 is the last row read. If it passes, the method moves on to the material,
            ' whatever rows 2 to 8 held.
            Select Case Me.Cb8App.SelectedIndex
                Case 0
                    exut._Baignoire_Nb += Convert.ToInt32(Me.Nud8.Value)
                Case 1
                    exut._Bidet_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 2
                    exut._douche_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 3
                    exut._Evier_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 4
                    exut._lavabo_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 5
                    exut._Lave_Linge_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 6
                    exut._lavemain_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 7
                    exut._Lave_vaisselle_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 8
                    exut._WC_Reservoir_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 9
                    exut._WC_Reservoir_coll_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 10
                    exut._Timbre_Office_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 11
                    exut._Bac_a_Laver_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 12
                    exut._Urinoir_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 13
                    exut._Poste_eau_nb += Convert.ToInt32(Me.Nud8.Value)
                Case 14
                    exut._lavabo_Coll_nb += Convert.ToInt32(Me.Nud8.Value)
                Case Else
            End Select
            EP1.SetError(Cb8App, "")
        ElseIf Cb8App.Visible Then
            Verif = False
            MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des appareils pour la dernière ligne.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EP1.SetError(Cb8App, "le champ n'a pas été sélectionné!!")
            Exit Sub
        End If

        ' traitement des exutoires matériaux constitutifs (les matériaux sont rendus indépendants l'un de l'autre)
        If Me.RbtnExutMat_Non_Identique.Checked = _VerifExutoire Then
            exut.Mat = 0
        Else
            ' Example: index 2 gives Mat = 3. An index above 4 matches no case, so Mat keeps its
            ' incoming value and Verif stays as it was.
            Select Case Me.CbExutMat.SelectedIndex
                ' Unlike the row checks, this failure does not leave the method. Mat keeps its
                ' incoming value, the appliance counts are already filled in, and Verif ends
                ' False.
                Case -1
                    Verif = False
                    MessageBox.Show("Aucun élément n'a été sélectionné dans la liste des matériaux.", "Onglet Exutoire", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    EP1.SetError(Me.CbExutMat, "le champ n'a pas été sélectionné!!")
                Case 0 'acier
                    exut.Mat = 1
                Case 1 'cu
                    exut.Mat = 2
                Case 2 'PVC
                    exut.Mat = 3
                Case 3 'PE Hautes densités
                    exut.Mat = 4
                Case 4 'Association Non Traitables - module : Ext_ECS_EU_a_et_PE_HD_et_PVC_assoc
                    exut.Mat = 5
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Returns the tab to a single empty row, so that the next Lecture_Exutoire sees only what the
    ''' user enters afterwards. Row 1 stays visible with a count of 1 and no appliance chosen. Rows
    ''' 2 to 8 are hidden together with their labels and buttons.
    ''' </summary>
    Private Sub Affichage_Exutoire_vierge()
        ' remet à "" les champs de cb et nud de l'interface cela permet de réaffichage de façon sûre 
        Me.Nud1.Value = 1
        Me.Nud1.Value = 1
        ' With index -1, Lecture_Exutoire refuses to read until an appliance is chosen in row 1.
        Me.Cb1App.SelectedIndex = -1

        ' Each of rows 2 to 8 is hidden as a group: its buttons, its two labels, its combo and its
        ' numeric box.
        Me.Btn2Moins.Hide()
        Me.Btn2Plus.Hide()
        Me.Lbl2.Hide()
        Me.lblnb2.Hide()
        ' Clearing the selection matters as much as hiding the row. Lecture_Exutoire adds a hidden
        ' row's count whenever its combo still holds an index, so a stale choice would otherwise
        ' be counted. The numeric boxes of rows 2 to 8 keep their values; they only come into play
        ' again once a new choice is made.
        Me.Cb2App.SelectedIndex = -1
        Me.Cb2App.Hide()
        Me.Nud2.Hide()

        Me.Btn3Moins.Hide()
        Me.Btn3Plus.Hide()
        Me.lbl3.Hide()
        Me.lblnb3.Hide()
        Me.Cb3App.SelectedIndex = -1
        Me.Cb3App.Hide()
        Me.Nud3.Hide()

        Me.Btn4Moins.Hide()
        Me.Btn4Plus.Hide()
        Me.Lbl4.Hide()
        Me.lblnb4.Hide()
        Me.Cb4App.SelectedIndex = -1
        Me.Cb4App.Hide()
        Me.Nud4.Hide()

        Me.Btn5Moins.Hide()
        Me.Btn5Plus.Hide()
        Me.Lbl5.Hide()
        Me.lblnb5.Hide()
        Me.Cb5App.SelectedIndex = -1
        Me.Cb5App.Hide()
        Me.Nud5.Hide()

        Me.Btn6Moins.Hide()
        Me.Btn6Plus.Hide()
        Me.Lbl6.Hide()
        Me.lblnb6.Hide()
        Me.Cb6App.SelectedIndex = -1
        Me.Cb6App.Hide()
        Me.Nud6.Hide()

        Me.Btn7Moins.Hide()
        Me.Btn7Plus.Hide()
        Me.Lbl7.Hide()
        Me.lblnb7.Hide()
        Me.Cb7App.SelectedIndex = -1
        Me.Cb7App.Hide()
        Me.Nud7.Hide()

        Me.Btn8Moins.Hide()
        Me.Lbl8.Hide()
        Me.lblnb8.Hide()
        ' Clearing row 8's combo keeps it out of the next read, the same as rows 2 to 7.
        Me.Cb8App.SelectedIndex = -1
        Me.Cb8App.Hide()
        Me.Nud8.Hide()
    End Sub

#End Region


End Class
