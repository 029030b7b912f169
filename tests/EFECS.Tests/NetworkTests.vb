''' <summary>
''' Tests the cold- and hot-water network window, which is built from outlets, sections and common
''' losses. Network enters a fixed example through whichever menu button the caller picks, so one
''' builder serves both BtnDimEF and BtnDimEC. Section fills one section and can attach one outlet
''' row to it. The tests compare note rows with tabs removed, save and load files, clear, and delete
''' the first outlet or section. They also build branching networks whose collectors and per-section
''' flows must appear in the note. Stored values are read from the shared EF_ECS.General.Exutoires
''' and Reseau._Tuyau.
''' </summary>
Public Class NetworkTests
    ''' <summary>Le réseau de l'exemple: 2 exutoires, 3 tronçons en cuivre, pertes communes</summary>
    Private Function Network(button As Func(Of EF_ECS.frmMenu, Button)) As EF_ECS.frmReseau_EF_ECS
        NewRunFolder()
        Dim m = Menu()
        Dim f = Open(Of EF_ECS.frmReseau_EF_ECS)(button(m))
        ' Outlet 1 gets a shower and, after Btn1Plus, a washbasin. BtnExutPlus stores it and moves
        ' to outlet 2, which gets a sink.
        f.Cb1App.SelectedIndex = 2 ' douche
        Click(f.Btn1Plus)
        f.Cb2App.SelectedIndex = 4 ' lavabo
        f.CbExutMat.SelectedIndex = 1
        Click(f.BtnExutPlus)
        f.Cb1App.SelectedIndex = 3 ' évier
        f.Tc1.SelectedIndex = 1
        ' Section 1 is the root. Sections 2 and 3 both branch from it, carrying three of outlet 1
        ' and two of outlet 2.
        Section(f, "", "10", "0")
        Click(f.BtnTrPlus)
        Section(f, "1", "5", "3", "Exutoire n°1", "3")
        Click(f.BtnTrPlus)
        Section(f, "1", "8", "6", "Exutoire n°2", "2")
        Click(f.BtnTrPlus)
        f.Tc1.SelectedIndex = 2
        f.Tc1.SelectedIndex = 3
        f.TxtPdcVanne.Text = "0,5"
        f.TxtCompteur.Text = "1"
        f.TxtPrEntree.Text = "30"
        Return f
    End Function

    Private Sub Section(f As EF_ECS.frmReseau_EF_ECS, amont As String, l As String, hp As String, Optional exutoire As String = Nothing, Optional nombre As String = Nothing)
        If amont <> "" Then f.TxtTrAmont.Text = amont
        f.TxtL.Text = l : f.TxtHp.Text = hp : f.TxtPdcLocal.Text = "0"
        f.CbVlim.SelectedIndex = 0
        f.CbMatière.SelectedIndex = 0
        If exutoire IsNot Nothing Then
            f.RbtnInstal_Indiv_Plusieurs.Checked = True
            ' Rows.Clear keeps the grid's entry row, so after Add the grid holds one outlet row
            ' plus that entry row.
            f.DgvExut.Rows.Clear()
            f.DgvExut.Rows.Add(exutoire, nombre, "Tube en cuivre")
        End If
    End Sub

    <Fact>
    Public Sub Cold_water_network_note_is_the_same_at_each_calculation_and_shown_by_Editer()
        Dim f = Network(Function(m) m.BtnDimEF)
        Dim note = CalculNote(f.BtnCalcul)
        Assert.Contains("eau froide", note)
        Assert.Contains("- coefficient simultanéité = 3,50", note)
        Assert.Contains("- débit brut total: 0,400 L/s.", note)
        ' The expected strings are the cells of one table row run together once the tabs are
        ' removed.
        Assert.Contains("2S.O.161,203,5000,431,6918,020x1", note.Replace(vbTab, ""))
        Assert.Contains("1 - 081,606,0000,481,9018,020x1", note.Replace(vbTab, ""))
        Assert.EndsWith("-1,88NS", note.Replace(vbTab, "").TrimEnd())
        Assert.Equal(note, CalculNote(f.BtnCalcul))
        Click(f.BtnEdit)
        Dim viewer = Application.OpenForms.OfType(Of EF_ECS.Editeur.frmEdit)().Single()
        Assert.Contains("eau froide", viewer.RtbNote.Text)
        viewer.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub Hot_water_network_saved_cleared_and_loaded_gives_the_same_note()
        Dim f = Network(Function(m) m.BtnDimEC)
        Dim note = CalculNote(f.BtnCalcul)
        Assert.Contains("eau chaude", note)
        ' The cancelled load leaves calculation model 2, reached through BtnDimEC, and both
        ' outlets in place.
        Click(f.BtnFichier) ' annulé: rien n'est effacé
        Assert.Equal(2, EF_ECS.General.Reseau.Modele_Calcul)
        Assert.Equal(2, EF_ECS.General.Exutoires.Count)
        f.Tc1.SelectedIndex = 1
        Click(f.BtnTrPlus) : Click(f.BtnTrPlus) : Click(f.BtnTrPlus) ' jusqu'au tronçon vierge après le dernier
        FileAnswer = Path.Combine(Environment.CurrentDirectory, "data", "projet.txt")
        Click(f.BtnSauvegarde)
        ' Retour depuis le tronçon puis l'exutoire vierges, sans lecture; Fichier fait de l'exutoire 2 et du tronçon 2
        Click(f.BtnTrMoins) : Assert.Equal("3", f.LblTronçon.Text)
        Click(f.BtnTrMoins)
        f.Tc1.SelectedIndex = 0
        ' The two plus clicks pass outlet 2 to a blank outlet 3, and the minus returns to outlet
        ' 2. The counts checked below show nothing new was stored.
        Click(f.BtnExutPlus) : Click(f.BtnExutPlus) : Click(f.BtnExutMoins)
        Assert.Equal("2", f.LblExut.Text)
        Assert.Equal(3, EF_ECS.General.Reseau._Tuyau.Count)
        Assert.Equal(2, EF_ECS.General.Exutoires.Count)
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Aucun"))
        Click(f.BtnFichier)
        ' After loading, the display returns to outlet 1 and section 1, whose length 10 is shown
        ' with two decimals. The minus button is hidden on the first outlet.
        Assert.Equal({"1", "1", "10,00"}, {f.LblExut.Text, f.LblTronçon.Text, f.TxtL.Text})
        Assert.False(f.BtnExutMoins.Visible)
        Assert.Equal(note, CalculNote(f.BtnCalcul))
        Click(f.BtnZero)
        Assert.Empty(EF_ECS.General.Exutoires)
        ' With nothing loaded, the title shows the bracketed placeholder instead of a file name.
        Assert.Equal("Dimensionnement réseau eau chaude sanitaire : [aucun fichier chargé ]", f.Text)
        Click(f.BtnFichier)
        Assert.Equal("Dimensionnement réseau eau chaude sanitaire : projet.txt", f.Text)
        Assert.Equal(note, CalculNote(f.BtnCalcul))
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Erreur"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Stored_outlets_and_sections_keep_every_edited_value()
        Dim f = Network(Function(m) m.BtnDimEF)
        f.Tc1.SelectedIndex = 0
        ' The changed fixture is stored when tab 0 is left, and the test expects it in
        ' Exutoires(0).
        f.Cb1App.SelectedIndex = 13 ' poste d'eau
        f.Tc1.SelectedIndex = 2
        Assert.Equal(1, EF_ECS.General.Exutoires(0)._Poste_eau_nb)

        f.RbtnCoefEcole.Checked = True
        f.Tc1.SelectedIndex = 1 ' coefficient vide: on reste sur l'onglet
        Assert.Equal(2, f.Tc1.SelectedIndex)
        ' With RbtnCoefEcole chosen, the coefficient comes from TxtCoefCorrectAutre. Once it holds
        ' 2, leaving the tab stores Ycoef = 2.
        f.TxtCoefCorrectAutre.Text = "2"
        f.Tc1.SelectedIndex = 1
        Assert.Equal(2.0, EF_ECS.General.Reseau.Ycoef)

        ' A value typed before TrPlus is stored on the section being left (index 0). One typed
        ' before TrMoins is stored on section 2 (index 1), so neither move loses an edit.
        f.TxtPdcLocal.Text = "0,5"
        Click(f.BtnTrPlus)
        Assert.Equal(0.5, EF_ECS.General.Reseau._Tuyau(0).PdcLoc)
        f.TxtPdcLocal.Text = "0,2"
        Click(f.BtnTrMoins)
        Assert.Equal(0.2, EF_ECS.General.Reseau._Tuyau(1).PdcLoc)
        ' Section 2 keeps the outlet type 1 given in Network.
        Assert.Equal({1}, EF_ECS.General.Reseau._Tuyau(1).Exut_Type)
        f.Close()
    End Sub

    <Fact>
    Public Sub Deleting_the_first_outlet_or_section_and_small_networks()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmReseau_EF_ECS)(Menu().BtnDimEF)
        f.Cb1App.SelectedIndex = 3
        f.CbExutMat.SelectedIndex = 1
        Click(f.BtnExutPlus)
        Click(f.BtnSuppExutoire) ' l'exutoire 2, vierge
        Click(f.BtnSuppExutoire) ' l'exutoire 1, le seul
        Assert.Equal("1", f.LblExut.Text)
        Assert.Empty(EF_ECS.General.Exutoires)
        f.Cb1App.SelectedIndex = 3
        Click(f.BtnExutPlus)
        Assert.Equal("2", f.LblExut.Text)
        ' Deleting the blank outlet 2 leaves one stored sink for the sections below.
        Click(f.BtnSuppExutoire)

        f.Tc1.SelectedIndex = 1
        Section(f, "", "10", "0")
        Click(f.BtnTrPlus)
        Click(f.BtnSupprTronçon)
        Click(f.BtnSupprTronçon)
        Assert.Equal("1", f.LblTronçon.Text)
        Assert.Empty(EF_ECS.General.Reseau._Tuyau)
        Section(f, "", "10", "0")
        Click(f.BtnTrPlus)
        Assert.Equal("2", f.LblTronçon.Text)

        ' Un seul tronçon, puis deux tronçons en série: aucune branche
        Click(f.BtnSupprTronçon)
        ' A lone section appears as 1 - 0, with 0 as its upstream number.
        Assert.Contains("1 - 0", CalculNote(f.BtnCalcul).Replace(vbTab, ""))
        Click(f.BtnTrPlus)
        Section(f, "1", "5", "3", "Exutoire n°1", "1")
        Assert.Contains("Exutoire de type n°1", CalculNote(f.BtnCalcul))
        ' Double-clic sur la ligne de saisie: rien n'est supprimé
        f.DgvExut.ClearSelection()
        ' Row 1 is the grid's entry row, after the one outlet row that Section added.
        f.DgvExut.Rows(1).Selected = True
        ' OnDoubleClick is protected on Control, so it is called through reflection to raise
        ' DoubleClick as a user would.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DgvExut, {EventArgs.Empty})
        Assert.Equal(2, f.DgvExut.Rows.Count)
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Erreur"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Section_1_of_a_network_with_no_branch_counts_each_fixture_once_and_a_removed_row_none()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmReseau_EF_ECS)(Menu().BtnDimEF)
        f.Cb1App.SelectedIndex = 3 ' évier
        Click(f.Btn1Plus)
        ' A bathtub chosen in the second combo and then removed with Btn2Moins must not reach the
        ' note.
        f.Cb2App.SelectedIndex = 0 ' baignoire, retirée par "−"
        Click(f.Btn2Moins)
        f.CbExutMat.SelectedIndex = 1
        f.Tc1.SelectedIndex = 1
        Section(f, "", "10", "0")
        Click(f.BtnTrPlus)
        Section(f, "1", "5", "3", "Exutoire n°1", "2")
        Dim note = CalculNote(f.BtnCalcul)
        Assert.DoesNotContain("baignoire", note)
        note = note.Replace(vbTab, "")
        ' Petits tronçons: Q prob = Q brut, Y = 1
        Assert.Contains("2S.O.120,401,000NANA", note)
        Assert.Contains("12020,401,0000,40", note)
        Assert.Contains("1 - 020,401,0000,40", note)
        Assert.Contains("10,40014x1", note)
        Click(f.BtnTrPlus)
        ' A third sink on section 3, below section 2, raises sections 2 and 1 to 0,60 L/s and the
        ' tube from 14x1 to 18x1.
        Section(f, "2", "4", "3", "Exutoire n°1", "1")
        note = CalculNote(f.BtnCalcul).Replace(vbTab, "")
        Assert.Contains("12030,601,0000,60", note)
        Assert.Contains("1 - 030,601,0000,60", note)
        Assert.Contains("10,60018x1", note)
        f.Close()
    End Sub

    <Fact>
    Public Sub Branch_collector_that_splits_again_opens_a_third_collector()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmReseau_EF_ECS)(Menu().BtnDimEF)
        f.Cb1App.SelectedIndex = 3 ' évier
        f.CbExutMat.SelectedIndex = 1
        f.Tc1.SelectedIndex = 1
        ' 1 se partage en 2 et 3, 3 en 6 et 7, 6 en 8 et 9, 9 en 12 et 13: le collecteur 2 en ouvre un troisième
        Dim amonts = {"", "1", "1", "2", "2", "3", "3", "6", "6", "7", "7", "9", "9"}
        For n = 1 To amonts.Length
            If {1, 2, 3, 6, 7, 9}.Contains(n) Then Section(f, amonts(n - 1), "5", "0") Else Section(f, amonts(n - 1), "5", "0", "Exutoire n°1", "1")
            Click(f.BtnTrPlus)
        Next
        Dim note = CalculNote(f.BtnCalcul)
        Assert.Contains("Collecteur 3", note)
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Erreur"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Collector_pipe_with_one_fixture_takes_the_diameter_of_its_own_outlet()
        ' 1 se partage en 2 et 3, 3 en 4 et 5, 4 en 6 et 7: le collecteur va de 4 à 1. La colonne 2
        ' porte une baignoire (13 mm); un évier (12 mm) est sur la sortie 4, puis sur le tronçon 3
        For Each tronçon In {4, 3}
            NewRunFolder()
            Dim f = Open(Of EF_ECS.frmReseau_EF_ECS)(Menu().BtnDimEF)
            f.Cb1App.SelectedIndex = 3 ' évier
            f.CbExutMat.SelectedIndex = 1
            Click(f.BtnExutPlus)
            f.Cb1App.SelectedIndex = 0 ' baignoire
            f.CbExutMat.SelectedIndex = 1
            f.Tc1.SelectedIndex = 1
            Dim amonts = {"", "1", "1", "3", "3", "4", "4"}
            For n = 1 To amonts.Length
                If n = 2 Then
                    Section(f, amonts(n - 1), "5", "0", "Exutoire n°2", "1")
                ElseIf n = tronçon Then
                    Section(f, amonts(n - 1), "5", "0", "Exutoire n°1", "1")
                Else
                    Section(f, amonts(n - 1), "5", "0")
                End If
                Click(f.BtnTrPlus)
            Next
            ' Whether the sink sits on leaf 4 or on collector pipe 3, its row must show the same
            ' flow and the 14x1 tube.
            Assert.Contains(tronçon & " - " & amonts(tronçon - 1) & "10,201,0000,201,7712,014x1", CalculNote(f.BtnCalcul).Replace(vbTab, ""))
            f.Close()
        Next
    End Sub
End Class
