' Moves data between the tabs of the water network form and the shared model, with sections in
' General.Reseau._Tuyau and outlets in General.Exutoires. The Affichage methods write model values
' into the controls, and the Lecture methods read the controls back. Each Lecture method checks
' text boxes with gestionderreur and clears a ByRef Verif flag on bad input. The save, calculate
' and open buttons chain these reads and displays in a fixed order. Section and outlet numbers are
' shown 1-based in LblTronçon and LblExut, while the lists are indexed from 0.
Imports System.IO
Partial Public Class frmReseau_EF_ECS
    Inherits System.Windows.Forms.Form

#Region "Fonctions communes"
    ''' <summary>
    ''' Clears the section tab for section number i, 1-based as in LblTronçon. Section 1 has no
    ''' upstream section and no outlets, so those controls and the back button are hidden. Any other
    ''' number shows them with an empty upstream field and checks the no-outlet option. If that
    ''' option was off, its handler then hides the outlet grid and removes its combo column.
    ''' </summary>
    Private Sub Affichage_Tronçon_Vierge(ByVal i As Integer)

        If i = 1 Then
            LblRaccord_Tronçon_Amont.Hide()
            TxtTrAmont.Hide()
            GbReseau_Exutoire.Hide()
            BtnTrMoins.Hide()

        Else
            LblRaccord_Tronçon_Amont.Visible = True
            TxtTrAmont.Visible = True
            TxtTrAmont.Text = String.Empty
            GbReseau_Exutoire.Visible = True

            'Par défault dans cette version les usagers sont raccordés au réseau principal
            If RbtnInstal_Indiv_Aucune.Checked = False Then
                RbtnInstal_Indiv_Aucune.Checked = True
            End If
        End If

        ' SelectedIndex -1 leaves both combos with no choice. Affichage_Tronçon_NON_Vierge keeps
        ' that state for speed limits and material codes it does not map.
        TxtL.Text = String.Empty
        TxtHp.Text = String.Empty
        TxtPdcLocal.Text = String.Empty
        ChkbDiam_Impose.Checked = False
        ChkbDebit.Checked = False
        CbVlim.SelectedIndex = -1
        CbMatière.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Shows stored section i, 1-based, by blanking the tab first and then overwriting it from
    ''' General.Reseau._Tuyau(i - 1). i must be between 1 and the number of stored sections, because
    ''' that item is read without a bounds check.
    ''' </summary>
    Private Sub Affichage_Tronçon_NON_Vierge(i As Integer)

        Affichage_Tronçon_Vierge(i)
        ' From here i is the zero-based list index, so section 3 is _Tuyau(2).
        i -= 1
        With General.Reseau

            If Not i = 0 Then
                LblRaccord_Tronçon_Amont.Visible = True
                TxtTrAmont.Visible = True
                ' Only the first upstream link is shown. A section holding several keeps the rest
                ' in its list, but they do not appear.
                If ._Tuyau(i).Tronçon_Amont.Count >= 1 Then
                    TxtTrAmont.Text = ._Tuyau(i).Tronçon_Amont.Item(0).ToString
                End If
            Else
                LblRaccord_Tronçon_Amont.Hide()
                TxtTrAmont.Hide()
            End If

            ' Two decimals in the current culture: a length of 12.5 shows as 12.50, or 12,50 where
            ' the comma is the decimal separator.
            TxtL.Text = ._Tuyau(i).L.ToString("#0.00")
            TxtHp.Text = ._Tuyau(i).Hp.ToString("#0.00")
            TxtPdcLocal.Text = ._Tuyau(i).PdcLoc.ToString("#0.00")

            ' Only the limits 1.5, 2 and 1000 have combo entries, at items 0, 1 and 2. Any other
            ' value leaves no selection.
            Select Case ._Tuyau(i).Vlimit
                Case Is = 1.5
                    CbVlim.SelectedIndex = 0
                Case Is = 2
                    CbVlim.SelectedIndex = 1
                Case Is = 1000
                    CbVlim.SelectedIndex = 2
                Case Else
                    CbVlim.SelectedIndex = -1
            End Select

            ' Material codes 1 to 5 map to combo items 0 to 4. Other codes keep the -1 left by the
            ' blanking call.
            Select Case ._Tuyau(i).Mat
                Case Is = 1
                    CbMatière.SelectedIndex = 0
                Case Is = 2
                    CbMatière.SelectedIndex = 1
                Case Is = 3
                    CbMatière.SelectedIndex = 2
                Case Is = 4
                    CbMatière.SelectedIndex = 3
                Case Is = 5
                    CbMatière.SelectedIndex = 4
            End Select

            ' The pipe name is written only when the diameter is imposed; otherwise the combo
            ' keeps whatever text it already had.
            If ._Tuyau(i).Øimposée Then
                ChkbDiam_Impose.Checked = True
                CbTuyauterie.Text = ._Tuyau(i).Nom.ToString
            Else
                ChkbDiam_Impose.Checked = False
            End If

            If ._Tuyau(i).Qimposée Then
                ChkbDebit.Checked = True
                ' The flow is shown multiplied by 1000 with three decimals, so a stored 0.0125
                ' appears as 12.500.
                TxtDebit.Text = (._Tuyau(i).Qimp * 1000).ToString("#0.000")
            Else
                ChkbDebit.Checked = False
            End If

            ' The outlet grid is filled only from the second section on, where the zero-based
            ' index is above 0. This matches the blank display, which hides the outlet group for
            ' section 1.
            If i > 0 Then
                If ._Tuyau.Count >= i + 1 Then
                    Dim tempo As Tuyau = ._Tuyau(i)

                    ' Exut_nbType, Exut_Type and Exut_Mat are parallel lists read at the same
                    ' index. A section with at least one entry switches from no outlet to several.
                    ' Through the CheckedChanged handler, that switch shows the grid and inserts
                    ' the outlet combo column before any row is added.
                    If Not tempo.Exut_nbType.Count < 1 Then
                        If RbtnInstal_Indiv_Aucune.Checked Then
                            RbtnInstal_Indiv_Aucune.Checked = False
                            RbtnInstal_Indiv_Plusieurs.Checked = True
                        Else
                            DgvExut.Rows.Clear()
                        End If

                        ' If the three lists differ in length, reading past the shorter one throws
                        ' and the message below reports it. Rows inserted before the failure stay
                        ' in the grid.
                        Try
                            DgvExut.Rows.Clear()
                            Dim ligne = -1
                            Dim matt As String
                            For x = 1 To tempo.Exut_nbType.Count

                                ' ligne runs from 0 to count - 1 alongside x, so each row is
                                ' inserted at the end in list order. The text "Exutoire n°" plus
                                ' the outlet number matches the item format of the combo column
                                ' built in RbtnInstal_Indiv_Aucune_CheckedChanged.
                                ligne += 1
                                Dim lg1 As String = "Exutoire n°" & tempo.Exut_Type.Item(ligne).ToString
                                ' Copper is the default label, so a material code outside 1 to 5
                                ' is shown as copper.
                                matt = "Tube en cuivre"
                                Select Case tempo.Exut_Mat.Item(ligne)
                                    Case 1
                                        matt = "Tube en cuivre"
                                    Case 2
                                        matt = "Tube en acier galvanisé"
                                    Case 3
                                        matt = "Tube en PER"
                                    Case 4
                                        matt = "Tube multicouche"
                                    Case 5
                                        matt = "Tube en PVC-C"

                                End Select
                                ' Each row holds the outlet label, its count and the material
                                ' label, with the inserted combo column as the first cell.
                                DgvExut.Rows.Insert(ligne, {lg1, tempo.Exut_nbType.Item(ligne), matt})

                            Next

                        Catch ex As Exception
                            MessageBox.Show("Erreur lors de l'écriture des données du tableau Exutoire:" & Environment.NewLine & ex.Message, "Module Affichage_Tronçon_NON_Vierge", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                    tempo = Nothing
                End If
            End If

        End With

        ' Only stored sections are counted, not the blank one being typed.
        lblnbTronçon.Text = "Nombre de tronçons renseignés: " & CStr(General.Reseau._Tuyau.Count)
    End Sub

#Region "Raffraichissement des données"

    ''' <summary>
    ''' Fait apparaître le tableau de saisie des exutoires liés à un tronçons de canalisation"
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RbtnInstal_Indiv_Aucune_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnInstal_Indiv_Aucune.CheckedChanged

        ' Clearing the no-outlet option shows the grid and builds a combo column with one entry
        ' per outlet in General.Exutoires, "Exutoire n°1" up to "Exutoire n°N". With no outlets,
        ' the column has no entries. Any exception in this branch is dropped without a message.
        If RbtnInstal_Indiv_Aucune.Checked = False Then
            Try

                DgvExut.Visible = True
                Dim col1 As New DataGridViewComboBoxColumn()

                '-------------------------------------------------------
                'Ajout d'un colonne contenant la liste des exutoires
                '------------------------------------------------------
                col1.Name = "cboVar"
                col1.HeaderText = "Type d'exutoire"
                col1.Width = 120

                For i = 1 To General.Exutoires.Count
                    col1.Items.Add("Exutoire n°" & i.ToString)
                Next

                col1.DisplayMember = "Label"
                col1.ValueMember = "Self"

                ' The column goes to position 0, which is where the Else branch below looks, by
                ' the name cboVar, when removing it.
                DgvExut.Columns.Insert(0, col1)
            Catch ex As Exception

            End Try

        Else
            ' When no outlet is checked again, the column is removed here. A later uncheck
            ' therefore builds a fresh column from the current outlet list.
            DgvExut.Hide()
            If DgvExut.Columns(0).Name = "cboVar" Then DgvExut.Columns.RemoveAt(0)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the section whose number is shown in LblTronçon and steps back one place. Example
    ''' with 5 stored sections and 3 shown: _Tuyau(2) is removed, the label becomes 2 and section 2
    ''' is displayed. The former section 4 now becomes number 3.
    ''' </summary>
    Private Sub BtnSupprTronçon_Click(sender As Object, e As EventArgs) Handles BtnSupprTronçon.Click
        Dim i As Integer = CInt(LblTronçon.Text)

        If i <= General.Reseau._Tuyau.Count Then
            General.Reseau._Tuyau.RemoveAt(i - 1)

            LblTronçon.Text = Math.Max(i - 1, 1).ToString
            If i > 1 Then
                Affichage_Tronçon_NON_Vierge(i - 1)
            ElseIf General.Reseau._Tuyau.Count > 0 Then
                ' After the first section is deleted, the former second section becomes number 1
                ' and is shown; with no section left, a blank one.
                Affichage_Tronçon_NON_Vierge(1)
            Else
                Affichage_Tronçon_Vierge(1)
            End If
        Else
            ' Here the label points past the last stored section, at the blank entry. Nothing is
            ' removed, and the form only steps back one place, never below 1.
            LblTronçon.Text = Math.Max(i - 1, 1).ToString
            If i > 1 Then Affichage_Tronçon_NON_Vierge(i - 1) Else Affichage_Tronçon_Vierge(1)
        End If
        ' Section 1 has no previous section, so the back button is hidden.
        If LblTronçon.Text = "1" Then BtnTrMoins.Hide()
        lblnbTronçon.Text = "Nombre de tronçons renseignés: " & General.Reseau._Tuyau.Count

    End Sub

    ''' <summary>
    ''' Enables the box that Lecture_Car_Reseau reads while this option is checked, and puts the
    ''' cursor in it.
    ''' </summary>
    Private Sub RbtnPresiduelOui_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnPresiduelOui.CheckedChanged
        If RbtnPresiduelOui.Checked Then
            TxtPresiduel.Enabled = True
            TxtPresiduel.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Emptying and disabling the box keeps a stale value from remaining once "no" is chosen.
    ''' Lecture_Car_Reseau then stores the fixed value 10.
    ''' </summary>
    Private Sub RbtnPresiduelNon_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnPresiduelNon.CheckedChanged
        If RbtnPresiduelNon.Checked Then
            TxtPresiduel.Text = ""
            TxtPresiduel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This handler and the one below enable or disable the coefficient group in opposite ways.
    ''' Whichever of them fires last leaves the group matching the checked option.
    ''' </summary>
    Private Sub RbtnCoefSimultDTU_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnCoefSimultDTU.CheckedChanged
        If RbtnCoefSimultDTU.Checked Then
            GbCoefSimultDTU.Enabled = True
        Else
            GbCoefSimultDTU.Enabled = False
        End If
    End Sub

    Private Sub RbtnCoefSimultAutre_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnCoefSimultAutre.CheckedChanged
        If RbtnCoefSimultAutre.Checked Then
            GbCoefSimultDTU.Enabled = False
        Else
            GbCoefSimultDTU.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Ycoef is set as soon as the option is chosen, and the free coefficient box is emptied and
    ''' disabled. Lecture_Car_Reseau sets the same value again when the tab is read.
    ''' </summary>
    Private Sub RbtnCoefHabitation_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnCoefHabitation.CheckedChanged
        If RbtnCoefHabitation.Checked Then
            General.Reseau.Ycoef = 1
            TxtCoefCorrectAutre.Text = ""
            TxtCoefCorrectAutre.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Works like RbtnCoefHabitation, with a coefficient of 1.25.
    ''' </summary>
    Private Sub RbtnCoefHotel_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnCoefHotel.CheckedChanged
        If RbtnCoefHotel.Checked Then
            General.Reseau.Ycoef = 1.25
            TxtCoefCorrectAutre.Text = ""
            TxtCoefCorrectAutre.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This option takes its coefficient from the free text box, which is checked and read only in
    ''' Lecture_Car_Reseau.
    ''' </summary>
    Private Sub RbtnCoefEcole_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnCoefEcole.CheckedChanged
        If RbtnCoefEcole.Checked Then
            TxtCoefCorrectAutre.Enabled = True
            TxtCoefCorrectAutre.Focus()
        End If
    End Sub

#End Region

#Region "Lecture Données"
    ''' <summary>
    ''' Copies the network characteristics tab into General.Reseau. Verif is only ever set to False,
    ''' so the caller's True survives when every checked field is valid. A bad field gets an EP1
    ''' mark and leaves its member unchanged, while the later fields are still read.
    ''' </summary>
    Private Sub Lecture_Car_Reseau(ByRef Verif As Boolean)

        With General.Reseau

            ' With the other simultaneity option checked, Ycoef is left as it was.
            If RbtnCoefSimultDTU.Checked Then
                If RbtnCoefHotel.Checked Then .Ycoef = 1.25
                If RbtnCoefHabitation.Checked Then .Ycoef = 1
                If RbtnCoefEcole.Checked Then
                    If gestionderreur(TxtCoefCorrectAutre) Then
                        .Ycoef = CDbl(TxtCoefCorrectAutre.Text)
                    Else
                        Verif = False
                    End If
                End If
            Else

            End If

            ' "No" stores the fixed 10. "Yes" stores the typed value, but only once gestionderreur
            ' accepts it.
            If RbtnPresiduelNon.Checked Then .Pr_ES = 10
            If RbtnPresiduelOui.Checked Then
                If gestionderreur(TxtPresiduel) Then
                    .Pr_ES = CDbl(TxtPresiduel.Text)
                Else
                    Verif = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the characteristics tab from General.Reseau, the reverse of Lecture_Car_Reseau.
    ''' </summary>
    Private Sub Affichage_CarReseau()
        With General.Reseau

            ' Both 10 and 3 are shown as "no" with an empty box, so reading the tab back
            ' afterwards stores 10 in either case.
            If .Pr_ES = 10 Or .Pr_ES = 3 Then
                RbtnPresiduelNon.Checked = True
            Else
                RbtnPresiduelOui.Checked = True
                TxtPresiduel.Text = .Pr_ES.ToString("#0.0")
            End If

            'Par défaut on prend les coefficient du DTU
            RbtnCoefSimultDTU.Checked = True
            ' Checking an option fires its CheckedChanged handler, so the first two cases also set
            ' Ycoef and clear the free box. Any other Ycoef, including 0, selects the free-value
            ' option, whose handler enables the box before the value is written into it.
            Select Case .Ycoef
                Case Is = 1
                    RbtnCoefHabitation.Checked = True
                Case Is = 1.25
                    RbtnCoefHotel.Checked = True
                Case Else
                    RbtnCoefEcole.Checked = True
                    TxtCoefCorrectAutre.Text = .Ycoef.ToString("#0.00")
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fills the common-loss tab from General.Reseau, with three decimals for the losses and one
    ''' for the inlet pressure. Each unit combo is set to its item at index 2, the one
    ''' gestionPression leaves unconverted, so each number stays in its stored unit. Each combo must
    ''' therefore hold at least three items.
    ''' </summary>
    Private Sub Affichage_PdcCommun()
        With General.Reseau
            'Voir si pour un réseau d'installation de chauffage il faut laisser ce type de paramètres
            'Ici par défaut par no le seule qui est exploité pour le dimensionnement des réseaux ECS
            ' dont les calculs sont ici développés
            TxtPdcVanne.Text = .PdcVanne.ToString("#0.000")
            cbPr1.Text = cbPr1.Items(2).ToString

            TxtCompteur.Text = .PdcCompteur.ToString("#0.000")
            CbPr2.Text = CbPr2.Items(2).ToString

            TxtDiscon.Text = .PdcDisconnecteur.ToString("#0.000")
            CbPr3.Text = CbPr3.Items(2).ToString

            TxtFiltre.Text = .PdcFiltre.ToString("#0.000")
            CbPr4.Text = CbPr4.Items(2).ToString

            TxtPrepECS.Text = .PdcPrepECS.ToString("#0.000")
            CbPr5.Text = CbPr5.Items(2).ToString

            TxtReduc.Text = .PdcReduc.ToString("#0.000")
            CbPr6.Text = CbPr6.Items(2).ToString

            ' Checking the known-pressure option runs its handler, which enables the box before
            ' the value is written into it.
            RbtnPrEntreeConnu.Checked = True
            TxtPrEntree.Text = .PrEntree.ToString("#0.0")
            CbPr7.Text = CbPr7.Items(2).ToString
        End With
    End Sub

    ''' <summary>
    ''' Reads each loss box into General.Reseau and converts it with the unit chosen beside it. The
    ''' raw number is stored first, then passed ByRef to gestionPression, which writes the converted
    ''' value back. Example: 1962 with the combo on index 0 becomes 2. As in Lecture_Car_Reseau, a
    ''' bad field only clears Verif and the remaining fields are still read.
    ''' </summary>
    Private Sub Lecture_PdcCommun(ByRef Verif As Boolean)

        With General.Reseau

            If gestionderreur(TxtPdcVanne) Then
                .PdcVanne = CDbl(TxtPdcVanne.Text)
                gestionPression(cbPr1, .PdcVanne)
            Else
                Verif = False
            End If

            If gestionderreur(TxtCompteur) Then
                .PdcCompteur = CDbl(TxtCompteur.Text)
                gestionPression(CbPr2, .PdcCompteur)
            Else
                Verif = False
            End If

            If gestionderreur(TxtDiscon) Then
                .PdcDisconnecteur = CDbl(TxtDiscon.Text)
                gestionPression(CbPr3, .PdcDisconnecteur)
            Else
                Verif = False
            End If


            If gestionderreur(TxtFiltre) Then
                .PdcFiltre = CDbl(TxtFiltre.Text)
                gestionPression(CbPr4, .PdcFiltre)
            Else
                Verif = False
            End If

            ' The preparation loss applies only to the hot-water model. For any other model it is
            ' forced to 0 and its box is not checked.
            If .Modele_Calcul = Modele_de_Calcul.EauChaude Then
                If gestionderreur(TxtPrepECS) Then
                    .PdcPrepECS = CDbl(TxtPrepECS.Text)
                    gestionPression(CbPr5, .PdcPrepECS)
                Else
                    Verif = False
                End If
            Else
                .PdcPrepECS = 0
            End If

            If gestionderreur(TxtReduc) Then
                .PdcReduc = CDbl(TxtReduc.Text)
                gestionPression(CbPr6, .PdcReduc)
            Else
                Verif = False
            End If

            ' With the unknown-pressure option, the inlet pressure is set to the fixed 30 without
            ' reading the box.
            If RbtnPrEntreeConnu.Checked Then
                If gestionderreur(TxtPrEntree) Then
                    .PrEntree = CDbl(TxtPrEntree.Text)
                    gestionPression(CbPr7, .PrEntree)
                Else
                    Verif = False
                End If
            Else
                .PrEntree = 30
            End If
        End With

    End Sub

    ''' <summary>
    ''' Emptying and disabling the box matches Lecture_PdcCommun, which ignores the box while this
    ''' option is checked.
    ''' </summary>
    Private Sub RbtnPrEntreeInconnu_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnPrEntreeInconnu.CheckedChanged
        If RbtnPrEntreeInconnu.Checked Then
            TxtPrEntree.Text = ""
            TxtPrEntree.Enabled = False
        End If
    End Sub

    Private Sub RbtnPrEntreeConnu_CheckedChanged(sender As Object, e As EventArgs) Handles RbtnPrEntreeConnu.CheckedChanged
        If RbtnPrEntreeConnu.Checked Then
            TxtPrEntree.Enabled = True
            TxtPrEntree.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Scales Var1 in place by the unit combo's selected index. Index -1 (nothing chosen) and 0
    ''' divide by 981, 1 multiplies by 10, 2 leaves the value and 3 divides by 1000. Any higher
    ''' index also leaves it unchanged. Examples: 5 with index 1 becomes 50, and 2500 with index 3
    ''' becomes 2.5.
    ''' </summary>
    Private Sub gestionPression(ByVal e As ComboBox, ByRef Var1 As Double)

        Select Case e.SelectedIndex
            Case Is = -1, 0
                Var1 /= 981
            Case = 1
                Var1 *= 10
            Case = 2
                '! rien !
            Case = 3
                Var1 /= 1000
        End Select

    End Sub
#End Region

    ''' <summary>
    ''' Checks a text box before the caller applies CDbl to it. Empty text, or text that IsNumeric
    ''' rejects, gets an EP1 message next to the box and returns False. Otherwise the box's mark is
    ''' cleared and True is returned. IsNumeric and CDbl both follow the current culture's number
    ''' format.
    ''' </summary>
    Private Function gestionderreur(ByVal e As TextBox) As Boolean
        If e.Text = "" Then
            EP1.SetError(e, "le champ n'a pas été renseigné!!")
            gestionderreur = False
        Else
            If Not IsNumeric(e.Text) Then
                EP1.SetError(e, "le champ n'est pas une valeur numérique !!")
                gestionderreur = False
            Else
                EP1.SetError(e, "")
                gestionderreur = True
            End If
        End If
        Return gestionderreur
    End Function

    ''' <summary>
    ''' Reads the four tabs in order: outlets, sections, network characteristics, then common
    ''' losses. It stops with a message at the first failing tab, so nothing is written to disk.
    ''' Tabs read before the failure have already updated the in-memory model.
    ''' </summary>
    Private Sub BtnSauvegarde_Click(sender As Object, e As EventArgs) Handles BtnSauvegarde.Click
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
                ' The dialog opens in a data folder under the parent of the working directory, so
                ' C:\app\bin gives C:\app\data.
                .InitialDirectory = Directory.GetParent(Directory.GetCurrentDirectory).ToString & "\data"
                .Filter = "Fichiers textes (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
                .FilterIndex = 1
                .RestoreDirectory = True

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not .FileName = "" Then
                        Lecture_Onglet_Exutoire(Verif)
                        If Verif = False Then
                            MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Exutoires", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return
                        End If

                        Lecture_Onglet_Reseau(Verif)
                        If Verif = False Then
                            MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Reseau", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return
                        End If

                        Lecture_Car_Reseau(Verif)
                        If Verif = False Then
                            MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Pertes de charges communes", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return
                        End If

                        Lecture_PdcCommun(Verif)
                        If Verif = False Then
                            MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Pertes de charges communes", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return
                        End If

                        'Découplage des données exutoires car utilisées uniquement dans l'onglet "Exutoire" 
                        'pour limiter la redondance de ces données
                        With General.Reseau
                            ' This step reads _Tuyau.Item(0) unconditionally. With no stored
                            ' section it throws, and the Catch below reports the error before
                            ' anything is saved.
                            ._Tuyau.Item(0).Exut_nbType.Clear()
                            ._Tuyau.Item(0).Exut_Type.Clear()
                            ._Tuyau.Item(0).Exut_Mat.Clear()
                        End With
                        ' fin 
                        General.Aff.FileName = .FileName

                        'sauvegarde
                        General.SerializeData(ActionThread.Sauvegarde)

                    End If
                End If
            End With
            SaveFileDialog1.Dispose()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la sauvegarde: " & Environment.NewLine & ex.Message & ex.StackTrace, "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Reads the outlet tab into a new Exutoire through Lecture_Exutoire and stores it under the
    ''' number shown in LblExut. A number beyond the stored count appends the outlet at the end of
    ''' the list. An existing number copies the fifteen counts into the stored object, which keeps
    ''' its instance and any other members.
    ''' </summary>
    Private Sub Lecture_Onglet_Exutoire(ByRef Verif As Boolean)
        Dim Ex As Exutoire = New Exutoire
        Dim ii As Integer

        'Lecture
        Lecture_Exutoire(Ex, Verif)
        ' When the read clears Verif, nothing is stored.
        If Not Verif Then Return

        'Enregistrement:
        'ici deux cas sont possibles: création d'un nouvel exutoire ou modification d'un exutoire déjà existant 
        ii = CInt(LblExut.Text)
        If General.Exutoires.Count < ii Then
            General.Exutoires.Add(Ex)
        Else
            General.Exutoires.Item(ii - 1)._Baignoire_Nb = Ex._Baignoire_Nb
            General.Exutoires.Item(ii - 1)._Bidet_nb = Ex._Bidet_nb
            General.Exutoires.Item(ii - 1)._douche_nb = Ex._douche_nb
            General.Exutoires.Item(ii - 1)._Evier_nb = Ex._Evier_nb
            General.Exutoires.Item(ii - 1)._lavabo_nb = Ex._lavabo_nb
            General.Exutoires.Item(ii - 1)._Lave_Linge_nb = Ex._Lave_Linge_nb
            General.Exutoires.Item(ii - 1)._lavemain_nb = Ex._lavemain_nb
            General.Exutoires.Item(ii - 1)._Lave_vaisselle_nb = Ex._Lave_vaisselle_nb
            General.Exutoires.Item(ii - 1)._WC_Reservoir_nb = Ex._WC_Reservoir_nb
            General.Exutoires.Item(ii - 1)._WC_Reservoir_coll_nb = Ex._WC_Reservoir_coll_nb
            General.Exutoires.Item(ii - 1)._Timbre_Office_nb = Ex._Timbre_Office_nb
            General.Exutoires.Item(ii - 1)._Bac_a_Laver_nb = Ex._Bac_a_Laver_nb
            General.Exutoires.Item(ii - 1)._Urinoir_nb = Ex._Urinoir_nb
            General.Exutoires.Item(ii - 1)._Poste_eau_nb = Ex._Poste_eau_nb
            General.Exutoires.Item(ii - 1)._lavabo_Coll_nb = Ex._lavabo_Coll_nb
        End If
    End Sub

    ''' <summary>
    ''' Reads the section tab into a new Tuyau through Lecture_Reseau_Geom and stores it under the
    ''' number shown in LblTronçon. A number past the stored count is appended; otherwise the stored
    ''' section is overwritten member by member.
    ''' </summary>
    Private Sub Lecture_Onglet_Reseau(ByRef Verif As Boolean)
        Dim TT As Tuyau = New Tuyau
        Dim ii As Integer

        ' The blank section shown after the last stored one is not a section.
        If CInt(LblTronçon.Text) > General.Reseau._Tuyau.Count And General.Reseau._Tuyau.Count > 0 And TxtL.Text = String.Empty Then Return

        'Lecture
        Lecture_Reseau_Geom(TT, Verif)
        If Not Verif Then Return

        'Enregistrement:
        'ici deux cas sont possibles: création d'un nouveau tronçon de tuyauterie ou modification d'un tronçon existant
        ii = CInt(LblTronçon.Text)
        With General.Reseau
            'Si le tronçon n'existe pas dans la mémoire
            If ._Tuyau.Count < ii Then
                ._Tuyau.Add(TT)
            Else
                '-----------------------------------------------
                'Alors c'est une modification de tuyau existant
                '-----------------------------------------------
                ._Tuyau.Item(ii - 1).Hp = TT.Hp
                ._Tuyau.Item(ii - 1).L = TT.L
                ._Tuyau.Item(ii - 1).PdcLoc = TT.PdcLoc
                ' The outlet lists and, below, the upstream list are taken by reference from the
                ' newly read Tuyau, not copied item by item.
                ._Tuyau.Item(ii - 1).Exut_nbType = TT.Exut_nbType
                ._Tuyau.Item(ii - 1).Exut_Type = TT.Exut_Type
                ._Tuyau.Item(ii - 1).Exut_Mat = TT.Exut_Mat
                ._Tuyau.Item(ii - 1).Mat = TT.Mat
                ._Tuyau.Item(ii - 1).Vlimit = TT.Vlimit
                ._Tuyau.Item(ii - 1).Øimposée = TT.Øimposée
                ._Tuyau.Item(ii - 1).Nom = TT.Nom
                ._Tuyau.Item(ii - 1).Øimp = TT.Øimp
                ._Tuyau.Item(ii - 1).Qimposée = TT.Qimposée
                ._Tuyau.Item(ii - 1).Qimp = TT.Qimp

                'effacement des tronçons amonts(recréation à l'identique derrière)
                ._Tuyau.Item(ii - 1).Tronçon_Amont.Clear()
                ' The Clear above acted on the list the stored section held until now. This
                ' assignment then points the section at the new list.
                ._Tuyau.Item(ii - 1).Tronçon_Amont = TT.Tronçon_Amont
            End If
        End With
    End Sub

#Region "Btn Dialogue"

    ''' <summary>
    ''' The project in memory is reset once a file is chosen, so cancelling keeps it.
    ''' </summary>
    Private Sub BtnFichier_Click(sender As Object, e As EventArgs) Handles BtnFichier.Click

        ' Set by DeSerializeData; the form is refreshed only when it stays True.
        Dim Verif As Boolean = True

        'Récupération des données dans un fichier
        Try
            ' Sets the initial directory.
            With OpenFileDialog1
                ' The folder kept in Aff.msgData is preferred; without one, the user's Documents
                ' folder is used. It is read before Aff is replaced below.
                If Not Aff.msgData = String.Empty Then
                    .InitialDirectory = Aff.msgData
                Else
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If
                .FileName = ""
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "txt"
                .DereferenceLinks = True
                .Title = "Ouvrir le projet"
                .FilterIndex = 1
                .Filter = "Fichiers textes (*.txt)|*.txt|Tous les fichiers (*.*)|*.*"
                .Multiselect = False
                .RestoreDirectory = True
                .ShowHelp = True
                .ShowReadOnly = False
                .ReadOnlyChecked = False
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not .FileName = "" Then
                        ' The tab is left before the reset, so what it reads goes to the job being replaced.
                        Tc1.SelectTab(0)
                        ' The network and job objects are replaced and the outlets emptied, then
                        ' Variables_generales runs. Only after that is the chosen path stored on
                        ' the new Aff, so the path survives the reset.
                        Reseau = New Installation
                        Aff = New clsAffaire
                        Exutoires.Clear()
                        Variables_generales()
                        Aff.FileName = OpenFileDialog1.FileName
                        Dim ChaineFichier As String = Aff.FileName
                        Dim Racine As String = String.Empty
                        ' After this call, ChaineFichier holds only the file name and Racine holds the folder
                        ' with its trailing backslash.
                        Lecture_chaine(ChaineFichier, Racine)
                        ' Receives the folder part of the path. If it leaves Verif False, the
                        ' emptied model stays in memory and the controls are not refreshed.
                        DeSerializeData(1, Racine, Verif)

                        If Verif Then
                            Select Case Reseau.Modele_Calcul
                                Case EF_ECS.Modele_de_Calcul.EauFroide
                                    ' The title shows the file name only, because ChaineFichier was shortened
                                    ' above.
                                    Me.Text = "Dimensionnement réseau eau froide sanitaire : " & ChaineFichier
                                Case EF_ECS.Modele_de_Calcul.EauChaude
                                    Me.Text = "Dimensionnement réseau eau chaude sanitaire : " & ChaineFichier
                            End Select

                            ' The loaded job is shown at outlet 1 and section 1.
                            ' Affichage_Tronçon_NON_Vierge(1) reads _Tuyau(0), so the file must
                            ' hold at least one section.
                            LblExut.Text = "1"
                            Affichage_Exutoire_NON_vierge(1)
                            BtnExutMoins.Hide()
                            lblNbExut.Text = "Nombre total d'exutoire(s) renseigné(s): " & Exutoires.Count
                            LblTronçon.Text = "1"
                            DgvExut.Rows.Clear()
                            Affichage_Tronçon_NON_Vierge(1)
                        End If
                    End If
                End If
            End With
            OpenFileDialog1.Dispose()
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la lecture du fichier: " & Environment.NewLine & ex.Message & ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Splits a path at the last backslash, or slash as Mono returns. For "C:\p\a.txt", Chaine becomes
    ''' "a.txt" and Racine becomes "C:\p\". Without a separator, Chaine is unchanged and Racine is empty.
    ''' </summary>
    Private Sub Lecture_chaine(ByRef Chaine As String, ByRef Racine As String)
        Try
            Dim longue_File As Integer
            Dim longue_Chaine As Integer
            Dim iposit As Integer
            Dim Chemin As String = String.Empty
            Dim longue_Petit As Integer
            ' Trimming comes first, so surrounding spaces end up in neither part.
            Chaine = Trim(Chaine)
            longue_File = Len(Chaine)
            longue_Chaine = longue_File
            ' InStrRev returns the 1-based position of the last separator, or 0 if there is none.
            ' Taking the larger of the two handles paths that mix both separators. For
            ' "C:\p\a.txt" (10 characters), iposit is 5, longue_Petit is 5 and longue_Chaine is 5.
            iposit = Math.Max(InStrRev(Chaine, "\"), InStrRev(Chaine, "/"))
            longue_Petit = longue_File - iposit
            Chemin = Chaine
            longue_Chaine -= longue_Petit
            Chaine = Microsoft.VisualBasic.Right(Chaine, longue_Petit)
            Racine = Microsoft.VisualBasic.Strings.Left(Chemin, longue_Chaine)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de la lecture du la chaine " & Chaine.ToString & Environment.NewLine & ex.Message & ex.StackTrace, "Module Lecture_Chaine", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Reads only the tab currently selected, index 0 to 3. Values typed on any other tab and not
    ''' read yet do not reach the model for this run.
    ''' </summary>
    Private Sub BtnCalcul_Click(sender As Object, e As EventArgs) Handles BtnCalcul.Click
        Dim Verif As Boolean = True
        Try

            Select Case Tc1.SelectedIndex
                Case Is = 0
                    Lecture_Onglet_Exutoire(Verif)
                    If Verif = False Then
                        MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Exutoires", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
                Case Is = 1
                    Lecture_Onglet_Reseau(Verif)
                    If Verif = False Then
                        MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Reseau", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
                Case Is = 2
                    Lecture_Car_Reseau(Verif)
                    If Verif = False Then
                        MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Cractéristiques du réseau", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
                Case Is = 3
                    Lecture_PdcCommun(Verif)
                    If Verif = False Then
                        MessageBox.Show("Erreur lors de la lecture des données dans l'onglet Pertes de charges communes", "Module EFS - ECS - Sauvegarde", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return
                    End If
            End Select

            'Découplage des données exutoires car utilisées uniquement dans l'onglet "Exutoire" 
            'pour limiter la redondance de ces données
            With General.Reseau
                ' Clears the outlet lists of section 1, as the save handler does, so the
                ' calculation sees no outlets on it. This step also needs at least one stored
                ' section.
                ._Tuyau.Item(0).Exut_nbType.Clear()
                ._Tuyau.Item(0).Exut_Type.Clear()
                ._Tuyau.Item(0).Exut_Mat.Clear()
            End With
            'Fin du dispositif
            'Lancement calcul
            Fichier_NotedeCalcul = String.Empty
            ' Fichier_NotedeCalcul is emptied just before this call and handed to Plomberie_EF
            ' with Verif. BtnEdit later opens whatever path that variable holds.
            code_calcul.Plomberie_EF(Verif, Fichier_NotedeCalcul)
            ' Success is announced only when Verif stays True; a failed calculation shows nothing
            ' here.
            If Verif Then
                Beep()
                MessageBox.Show("calcul terminé", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur: " & Environment.NewLine & ex.Message & ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Relations entre tronçons de tuyauterie et exutoire"

    Private Sub Verification_Coherence_Geometrique(ByRef Verif As Boolean)
        ' Delegates entirely to Initialisation_Distribution; Verif is not changed here.
        General.Reseau.Initialisation_Distribution()
    End Sub

#End Region

#Region "Chargement, édition et effacement"

    ''' <summary>
    ''' Opens on outlet 1 (blank or stored) and a blank section 1, with the title of the network
    ''' type chosen in the menu.
    ''' </summary>
    Private Sub frmReseau_EF_ECS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Reseau.Modele_Calcul
            Case EF_ECS.Modele_de_Calcul.EauFroide
                Text = "Dimensionnement réseau eau froide sanitaire : [aucun fichier chargé ]"
            Case EF_ECS.Modele_de_Calcul.EauChaude
                Text = "Dimensionnement réseau eau chaude sanitaire : [aucun fichier chargé ]"
        End Select
        LblExut.Text = "1"
        ' Outlet 1 is shown from storage when outlets already exist, otherwise as a blank outlet.
        If Exutoires.Count = 0 Then Affichage_Exutoire_vierge() Else Affichage_Exutoire_NON_vierge(1)
        BtnExutMoins.Hide()
        LblTronçon.Text = "1"
        ' Section 1 is always shown blank, even when sections are stored; the count label below
        ' still reports how many there are.
        Affichage_Tronçon_Vierge(1)
        Affichage_CarReseau()
        Affichage_PdcCommun()
        lblNbExut.Text = "Nombre total d'exutoire(s) renseigné(s): " & Exutoires.Count
        lblnbTronçon.Text = "Nombre de tronçons renseignés: " & Reseau._Tuyau.Count
    End Sub

    ''' <summary>
    ''' Opens the calculation note with the editor chosen in Aff.Editeur. Option 1 uses the built-in
    ''' frmEdit, and 2 starts WordPad with the path in quotes so spaces stay in one argument. Option
    ''' 3 passes the path itself to Process.Start, which opens the file with the program associated
    ''' with its type. Any other value does nothing.
    ''' </summary>
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Try
            'Note de calcul avec quel éditeur?
            Select Case Aff.Editeur
                Case 1
                    Dim ed As New Editeur.frmEdit
                    ed.Affichage_frmEdit(Fichier_NotedeCalcul)
                Case 2
                    Dim p As New ProcessStartInfo("wordpad.exe")
                    p.WindowStyle = ProcessWindowStyle.Normal
                    p.Arguments = """" & Fichier_NotedeCalcul & """"
                    Process.Start(p)
                Case 3
                    Dim p As New ProcessStartInfo("word.exe")
                    p.WindowStyle = ProcessWindowStyle.Normal
                    p.Arguments = Fichier_NotedeCalcul
                    Process.Start(p.Arguments)
            End Select
        Catch ex As Exception
            MessageBox.Show("Impossible d'afficher la note de calcul" & Environment.NewLine & "Exception: " & ex.Message & ex.StackTrace, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the job, keeping the network type, and shows the blank form.
    ''' </summary>
    Private Sub BtnZero_Click(sender As Object, e As EventArgs) Handles BtnZero.Click
        ' The tab switch happens before the reset, in the same order as BtnFichier_Click.
        Tc1.SelectTab(0)
        ' The model type is kept aside while Installation is replaced, then written back. The
        ' blank job therefore keeps its network type and the title chosen in Load.
        Dim Modele As Integer = Reseau.Modele_Calcul
        Reseau = New Installation
        Reseau.Modele_Calcul = Modele
        Exutoires.Clear()
        DgvExut.Rows.Clear()
        Fichier_NotedeCalcul = String.Empty
        ' Running the Load handler again redraws every tab from the emptied model.
        ' Fichier_NotedeCalcul was emptied above, so BtnEdit no longer points at the old note.
        frmReseau_EF_ECS_Load(sender, e)
    End Sub

#End Region

#Region "Aide"

    ''' <summary>
    ''' Each help button sets the shared FichierAide number and then opens a new frmAide, so the
    ''' number is already set when the window is shown.
    ''' </summary>
    Private Sub BtnHlpOnglet_Exutoire_Click(sender As Object, e As EventArgs) Handles BtnHlpOnglet_Exutoire.Click
        Dim frmAide1 As New frmAide
        FichierAide = 14
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpVlimit_Click(sender As Object, e As EventArgs) Handles BtnHlpVlimit.Click
        Dim frmAide1 As New frmAide
        FichierAide = 15
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpTuyauterie_Click(sender As Object, e As EventArgs) Handles BtnHlpTuyauterie.Click
        Dim frmAide1 As New frmAide
        FichierAide = 16
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpDiamImpose_Click(sender As Object, e As EventArgs) Handles BtnHlpDiamImpose.Click
        Dim frmAide1 As New frmAide
        FichierAide = 17
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpDebitImpose_Click(sender As Object, e As EventArgs) Handles BtnHlpDebitImpose.Click
        Dim frmAide1 As New frmAide
        FichierAide = 18
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpLongDevelop_Click(sender As Object, e As EventArgs) Handles BtnHlpLongDevelop.Click
        Dim frmAide1 As New frmAide
        FichierAide = 19
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpHp_Click(sender As Object, e As EventArgs) Handles BtnHlpHp.Click
        Dim frmAide1 As New frmAide
        FichierAide = 20
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpPdcECEF_Click(sender As Object, e As EventArgs) Handles BtnHlpPdcECEF.Click
        Dim frmAide1 As New frmAide
        FichierAide = 1
        frmAide1.Show()
    End Sub
    Private Sub BtnHlpdtu1988CoefCorrecteur_Click(sender As Object, e As EventArgs) Handles BtnHlpdtu1988CoefCorrecteur.Click
        Dim frmAide1 As New frmAide
        FichierAide = 9
        frmAide1.Show()
    End Sub

#End Region

End Class
