''' <summary>
''' Drives the standalone calculator windows reached from the main menu (settings, pressure
''' conversion, mixing law, hot-water production power, flow table and probable flow) and the help
''' buttons. Each test fills controls, clicks, and asserts on labels, grids, error-provider texts
''' and collected messages. Each test starts with NewRunFolder and reaches its form through Menu().
''' The settings test can therefore save, reset the shared General state and read the values back
''' the way a new start would. Where a test tries empty or invalid input, that input must flag the
''' field instead of producing a result. Two private helpers walk the control tree downward and
''' upward for the help test.
''' </summary>
Public Class CalculatorTests
    <Fact>
    Public Sub Settings_saved_are_read_back_at_the_next_start()
        ' dir is kept to build the expected path of the note folder checked after the restart.
        Dim dir = NewRunFolder()
        Dim f = Open(Of EF_ECS.frmConfig)(Menu().BtnConfig)
        Assert.Equal("Lavabo collectif", f.Dgv1.Item(0, f.Dgv1.RowCount - 1).Value)
        ' The copper list is read on TabPage3 after choosing RbtnCuivre. Its last size, 108x2,5,
        ' is also the last row of the flow table at 1 m/s.
        f.TabControl1.SelectedTab = f.TabPage3
        f.RbtnCuivre.Checked = True
        Assert.Equal("108x2,5", f.Dgv2.Item(0, f.Dgv2.RowCount - 1).Value)
        f.TxtRedacteur.Text = "Jean Dupont"
        f.TxtChantier.Text = "Ecole Jules Ferry"
        f.RbtnEFPrAutre.Checked = True
        ' The pressure typed as 2,5 comes back in Pr_ES as 25, the same factor of ten the
        ' conversion test expects from 2,5.
        f.TxtPrEFS.Text = "2,5"
        f.TxtVlimIndiv.Text = "1,8"
        Click(f.BtnSauvegarde)
        f.Close()

        ' Resetting the shared General variables and the network object before calling Menu again
        ' acts like a restart, so the asserted values can only come from what BtnSauvegarde wrote.
        EF_ECS.General.Variables_generales()
        EF_ECS.General.Reseau = New EF_ECS.Installation
        Menu()
        Assert.Equal("Jean Dupont", EF_ECS.General.Aff.Redacteur)
        Assert.Equal("Ecole Jules Ferry", EF_ECS.General.Aff.Chantier)
        ' Both paths have slashes turned into backslashes, so the comparison holds whichever
        ' separator each side uses.
        Assert.Equal(Path.Combine(dir, "Note_de_calcul").Replace("/", "\"), EF_ECS.General.Aff.msgResult.Replace("/", "\"))
        Assert.Equal(25.0, EF_ECS.General.Reseau.Pr_ES)
        Dim again = Open(Of EF_ECS.frmConfig)(Menu().BtnConfig)
        ' The 1,8 typed earlier is shown back with two decimals.
        Assert.Equal("1,80", again.TxtVlimIndiv.Text)
        again.Close()
    End Sub

    <Fact>
    Public Sub Pressure_conversion_and_empty_entry()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmConversion)(Menu().BtnConversion)
        f.TxtPression.Text = "2,5"
        f.cbPr1.SelectedIndex = 1
        Click(f.BtnCalcul)
        Assert.Equal("25,000", f.lblmCE.Text)
        Assert.Equal("245,25", f.lblKPa.Text)
        ' Emptying the field must put a message on the error provider instead of a result.
        f.TxtPression.Text = ""
        Click(f.BtnCalcul)
        Assert.NotEqual("", f.EP1.GetError(f.TxtPression))
        f.Close()
    End Sub

    <Fact>
    Public Sub Mixing_law_and_empty_entry()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmLoiMelange)(Menu().BtnLoiMelange)
        f.RbtnEMTemp.Checked = True
        ' Worked example: 0,2 L/s at 60 °C and 0,3 L/s at 10 °C mix into 0,5 L/s at (0,2×60 +
        ' 0,3×10) / 0,5 = 30 °C.
        f.txtECdebit.Text = "0,2" : f.txtECtemp.Text = "60"
        f.txtEFdebit.Text = "0,3" : f.txtEFtemp.Text = "10"
        Click(f.BtnTb4Calcul)
        Assert.Contains("0,50L/s", f.lblResult.Text)
        Assert.Contains("30,00°C", f.lblResult.Text)
        f.txtEFtemp.Text = ""
        Click(f.BtnTb4Calcul)
        ' With a temperature missing, the result label is hidden rather than left showing the
        ' previous 30 °C.
        Assert.False(f.lblResult.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub Hot_water_production_power_and_empty_entry()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmProdECS)(Menu().BtnProdECS)
        f.TxtEF.Text = "10" : f.txtTprod.Text = "60" : f.txtQ.Text = "3569" : f.TxtSurprod.Text = "1"
        Click(f.BtnCalcul)
        Assert.Contains("207,5 kW", f.LblResult.Text)
        ' The label is cleared by hand, so the next assertion proves that an empty flow writes no
        ' new result.
        f.LblResult.Text = ""
        f.txtQ.Text = ""
        Click(f.BtnCalcul)
        Assert.Equal("", f.LblResult.Text)
        Assert.NotEqual("", f.EP1.GetError(f.txtQ))
        f.Close()
    End Sub

    <Fact>
    Public Sub Flow_table_at_one_metre_per_second_lists_every_copper_size()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmDebitVitesse)(Menu().BtnDebitVitesse)
        f.RbtnDebit.Checked = True
        f.TxtVitesse.Text = "1"
        Click(f.BtnCalcul)
        ' The flow is the bore area times the velocity. For 12x1, the bore is 10 mm, so π × 0,005²
        ' m² × 1 m/s ≈ 0,0785 L/s, shown as 0,08.
        Assert.Equal("12x1", f.Dgv1.Item(0, 0).Value)
        Assert.Equal("0,08", f.Dgv1.Item(1, 0).Value)
        Assert.Equal("108x2,5", f.Dgv1.Item(0, f.Dgv1.RowCount - 1).Value)
        ' Row 14 is the fifteenth size: π × 0,03² m² × 1 m/s ≈ 0,002827 m³/s, which is 2,83 L/s.
        Assert.Equal({"64x2", "2,83"}, {f.Dgv1.Item(0, 14).Value, f.Dgv1.Item(1, 14).Value}) ' 60 mm intérieur
        ' A non-numeric speed flags the field and must not clear the table built by the previous
        ' calculation.
        f.TxtVitesse.Text = "x"
        Click(f.BtnCalcul)
        Assert.NotEqual("", f.EP1.GetError(f.TxtVitesse))
        Assert.Equal("0,08", f.Dgv1.Item(1, 0).Value) ' la table reste
        f.Close()
    End Sub

    <Fact>
    Public Sub Probable_flow_small_group_gives_a_diameter_unless_forced()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmDebitProbable)(Menu().BtnDebProba)
        f.NudLavemain.Value = 3
        f.NudRob1_2.Value = 2
        Click(f.BtnCalcul)
        Assert.Contains("Y = 5,50", f.LblDebEFPond.Text)
        Assert.Equal("15,0", f.LblDiamEF.Text)
        ' Checking ChkbDebProbEF switches the label to the collective-part wording and fills the
        ' weighted flow below it.
        f.ChkbDebProbEF.Checked = True
        Click(f.BtnCalcul)
        Assert.Contains("partie collective", f.LblDebEFPond.Text)
        Assert.Equal("0,38", f.lblDebitEFSPond.Text)
        ' Y entre 13 et 14: le diamètre croît de 20 à 21 mm
        f.ChkbDebProbEF.Checked = False
        f.NudRob1_2.Value = 6
        Click(f.BtnCalcul)
        ' 20,5 lies inside the 20 to 21 mm step, so the diameter is not rounded to either bound.
        Assert.Equal("20,5", f.LblDiamEF.Text)
        ' Ecole sans coefficient: message, pas de débit nul
        f.RbtnCoefEcole.Checked = True
        Click(f.BtnCalcul)
        Assert.Contains(Messages, Function(m) m.Contains("Coefficient de correction invalide"))
        f.Close()
    End Sub

    <Fact>
    Public Sub Every_help_button_finds_its_page_in_the_extracted_folder()
        ' dir is used at the end to count the extracted help pages.
        Dim dir = NewRunFolder()
        Dim m = Menu()
        Dim buttons As New List(Of Button)
        Dim reseau = Open(Of EF_ECS.frmReseau_EF_ECS)(m.BtnDimEF)
        reseau.Cb1App.SelectedIndex = 0 ' un exutoire valide pour pouvoir changer d'onglet
        reseau.CbExutMat.SelectedIndex = 1
        Dim forms As New List(Of Form) From {
            Open(Of EF_ECS.frmConfig)(m.BtnConfig), Open(Of EF_ECS.frmDebitProbable)(m.BtnDebProba),
            Open(Of EF_ECS.frmEcs_Boucle)(m.BtnBclEC), reseau, Open(Of EF_ECS.frmEvacEU)(m.BtnEvacEU_EV)}
        For Each f In forms
            ' Only buttons whose name starts with BtnHlp count, gathered from every level of each
            ' form's control tree.
            buttons.AddRange(AllControls(f).OfType(Of Button).Where(Function(b) b.Name.StartsWith("BtnHlp")))
        Next
        buttons.RemoveAll(Function(b) b.Name = "BtnHlpCoefCorrecteur") ' sous BtnHlpdtu1988CoefCorrecteur
        ' After the removal, exactly 21 help buttons remain across the five forms, so adding or
        ' renaming one changes this count.
        Assert.Equal(21, buttons.Count)
        For Each b In buttons
            ' AllParents yields the nearest container first, so nested tab pages are selected from
            ' the inside out. Each enclosing TabControl then shows the button's own page before
            ' the button is clicked.
            Dim tabs = AllParents(b).OfType(Of TabPage)()
            For Each t In tabs
                CType(t.Parent, TabControl).SelectedTab = t
            Next
            Dim aide = Open(Of EF_ECS.frmAide)(b)
            ' Page introuvable: message et fermeture de la fenêtre d'aide
            Assert.False(aide.IsDisposed, b.Name)
            Assert.Empty(Messages)
            aide.Close()
        Next
        ' The help folder is expected to hold 22 .mht pages, one more than the buttons checked.
        Assert.Equal(22, Directory.GetFiles(Path.Combine(dir, "Aide"), "*.mht").Length)
        forms.ForEach(Sub(f) f.Close())
    End Sub

    Private Function AllControls(c As Control) As IEnumerable(Of Control)
        ' Depth-first pre-order: each child is followed by all of its own descendants, recursing
        ' until a control has no children.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Iterator Function AllParents(c As Control) As IEnumerable(Of Control)
        ' Walks up through Parent to the top-level control, yielding each ancestor but not c
        ' itself.
        While c.Parent IsNot Nothing
            c = c.Parent
            Yield c
        End While
    End Function
End Class
