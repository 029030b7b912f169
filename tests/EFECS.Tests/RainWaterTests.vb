''' <summary>
''' Tests the rainwater window tab by tab: gutters, downpipes on tiled or waterproofed roofs,
''' grouped downpipes and collectors. Form opens a fresh window from the menu. AssertNoteShown
''' clicks a tab's Edit button, checks that the single open viewer's note holds the expected value,
''' and closes it. Each test fills one tab, checks the sizes and flows in labels or the grid, and
''' ends with no collected message.
''' </summary>
Public Class RainWaterTests
    Private Function Form() As EF_ECS.frmEvacEP
        NewRunFolder()
        Return Open(Of EF_ECS.frmEvacEP)(Menu().BtnEvacEP)
    End Function

    ''' <summary>Editer ouvre dans la visionneuse une note qui existe</summary>
    Private Sub AssertNoteShown(button As Button, text As String)
        Click(button)
        ' Single fails when no viewer or more than one is open, so each Edit must open exactly
        ' one.
        Dim viewer = Application.OpenForms.OfType(Of EF_ECS.Editeur.frmEdit)().Single()
        Assert.Contains(text, viewer.RtbNote.Text)
        viewer.Close()
    End Sub

    <Fact>
    Public Sub Gutter_from_plan_then_gross_area_with_roof_slope()
        Dim f = Form()
        ' The gutter label starts empty before any calculation.
        Assert.Equal("", f.LblTb1Circulaire.Text)
        f.RbtnTb1SurfPlan.Checked = True
        f.TxtTb1SurfPlan.Text = "100"
        f.ChkbTb1Circulaire.Checked = True : f.ChkbTb1Rectangulaire.Checked = True : f.ChkbTb1Triangulaire.Checked = True
        f.RbtnTb1ValLibre.Checked = True
        Click(f.BtnTb1Calcul)
        ' One calculation fills all three gutter shapes because all three boxes are checked.
        Assert.Equal({"91", "100", "109", "300,1"}, {f.LblTb1Circulaire.Text, f.LblTb1Rectangulaire.Text, f.LblTb1Triangulaire.Text, f.LblTb1debit.Text})
        f.RbtnTb1SurfBrute.Checked = True
        f.TxtTb1SurfBrute.Text = "100"
        f.TxtTb1PenteToiture.Text = "30"
        Click(f.BtnTb1Calcul)
        ' A gross area with a 30 roof slope changes the flow from 300,1 to 287,4 and shrinks each
        ' gutter.
        Assert.Equal({"88", "97", "106", "287,4"}, {f.LblTb1Circulaire.Text, f.LblTb1Rectangulaire.Text, f.LblTb1Triangulaire.Text, f.LblTb1debit.Text})
        AssertNoteShown(f.BtnTb1Edit, "287,4")
        Assert.Empty(Messages)
        f.Close()
    End Sub

    <Fact>
    Public Sub Downpipes_on_tiled_and_waterproofed_roofs()
        Dim f = Form()
        f.TabControl1.SelectedTab = f.TabPage2
        f.RbtnTb2SurfPlan.Checked = True
        f.TxtTb2SurfPlan.Text = "320"
        f.RbtnTb21Moignon.Checked = True
        Click(f.BtnTb21Calcul)
        Assert.Equal("210", f.LblTb21DiamEP.Text)
        AssertNoteShown(f.BtnTb21Editer, "210 mm")

        f.TabControl2.SelectedTab = f.TabPage6
        f.RbtnTb22Maçonnerie.Checked = True
        f.RbtnTb22Conique.Checked = True
        Click(f.BtnTb22Calcul)
        Assert.Equal("170", f.LblTb22DiamEP.Text)
        AssertNoteShown(f.BtnTb22Editer, "170 mm")
        Assert.Empty(Messages)
        f.Close()
    End Sub

    <Fact>
    Public Sub Grouped_downpipes_without_waterproofing()
        Dim f = Form()
        f.TabControl1.SelectedTab = f.TabPage3
        f.RbtnTb3SurfPlan.Checked = True
        f.TxtTb3SurfPlan.Text = "100"
        f.RbtnTb3RvtSansEtanch.Checked = True
        Click(f.BtnTb3Calcul)
        Assert.Equal("84", f.LblTb3EP.Text)
        Assert.Equal("300,0", f.LblTb3Debit.Text)
        AssertNoteShown(f.BtnTb3Edit, "84")
        Assert.Empty(Messages)
        f.Close()
    End Sub

    <Fact>
    Public Sub Collector_free_then_imposed_slope_and_a_flow_beyond_the_largest_tube()
        Dim f = Form()
        f.TabControl1.SelectedTab = f.TabPage4
        f.RbtnTb4DebitCalcule.Checked = True
        f.RbtnTb4SurfPlan.Checked = True
        f.TxtTb4SurfPlan.Text = "100"
        f.RbtnTb4ValLibre.Checked = True
        Click(f.BtnTb4Calcul)
        ' rows is a lazy query over the grid, evaluated again each time it is enumerated. After
        ' the next calculation, rows.Last() therefore reads the new grid.
        Dim rows = Enumerable.Range(0, f.Dgv1.RowCount).Select(Function(i) f.Dgv1.Item(2, i).Value & " " & f.Dgv1.Item(4, i).Value)
        ' The free slope yields five rows, each pairing grid cell 2 with cell 4.
        Assert.Equal({"104 Ø125x3,2", "92 Ø100x3", "86 Ø100x3", "83 Ø90x3", "79 Ø90x3"}, rows)
        AssertNoteShown(f.BtnTb4Edit, "Ø125x3,2")
        f.TxtTb4SurfPlan.Text = "85"
        Click(f.BtnTb4Calcul)
        ' 75 mm is more than the 74 mm bore of Ø80x3, so Ø90x3 is kept.
        Assert.Equal("75 Ø90x3", rows.Last()) ' Ø80x3: 74 mm intérieur
        f.TxtTb4SurfPlan.Text = "100"

        f.RbtnTb4PenteImpose.Checked = True
        f.TxtTb4PenteConduit.Text = "2"
        Click(f.BtnTb4Calcul)
        ' An imposed slope leaves a single row instead of five.
        Assert.Equal(1, f.Dgv1.RowCount)
        Assert.Equal("92 Ø100x3", f.Dgv1.Item(2, 0).Value & " " & f.Dgv1.Item(4, 0).Value)

        f.RbtnTb4DebitConnu.Checked = True
        f.TxtTb4debit.Text = "9000"
        Click(f.BtnTb4Calcul)
        ' A known flow of 9000 is beyond the largest tube, so the cell reads "> Ø315x7,5" instead
        ' of a size.
        Assert.Equal("> Ø315x7,5", f.Dgv1.Item(4, 0).Value)
        Assert.Empty(Messages)
        f.Close()
    End Sub
End Class
