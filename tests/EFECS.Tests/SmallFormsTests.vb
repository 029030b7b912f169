''' <summary>
''' Tests two small windows: the control-valve Kv computed from a flow and a pressure drop, and the
''' waste-water collector fed by fixture counts. Each test checks a valid result first, then input
''' that must give no result. That input is either an empty field flagged by the error provider or a
''' single fixture that raises a message and leaves the grid empty.
''' </summary>
Public Class SmallFormsTests
    <Fact>
    Public Sub Control_valve_Kv_from_flow_and_pressure_drop()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmVanneRegulation)(Menu().BtnVanneRegulation)
        f.TxtDebit.Text = "0,5"
        f.TxtPdc.Text = "2"
        Click(f.BtnCalcul)
        Assert.Equal("4,02", f.LblKv.Text)

        f.TxtPdc.Text = ""
        Click(f.BtnCalcul)
        ' An empty pressure drop clears the Kv instead of keeping 4,02.
        Assert.Equal("", f.LblKv.Text)
        Assert.NotEqual("", f.EP1.GetError(f.TxtPdc))
        f.Close()
    End Sub

    <Fact>
    Public Sub Waste_water_collector_free_slope_gives_five_rows_and_its_note()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmEvacEU)(Menu().BtnEvacEU_EV)
        f.TxtLavabo.Text = "3"
        f.TxtBaignoire.Text = "2"
        f.TxtWCdirect.Text = "4"
        ' The grid is read after BtnEdit alone, so Edit must compute the rows as well as open the
        ' viewer.
        Click(f.BtnEdit)
        Assert.Equal(5, f.Dgv1.RowCount)
        Assert.Equal("3,01", f.Dgv1.Item(1, 1).Value)
        Assert.Equal("2,0", f.Dgv1.Item(0, 1).Value)
        ' The bore is accepted anywhere from 93 to 95 rather than as one value.
        Assert.InRange(CInt(f.Dgv1.Item(2, 1).Value), 93, 95)
        Assert.Equal("Ø100x3", f.Dgv1.Item(4, 1).Value)
        Dim viewer = Application.OpenForms.OfType(Of EF_ECS.Editeur.frmEdit)().Single()
        Assert.Contains("Débit probable: 3,01 L/s", viewer.RtbNote.Text)
        viewer.Close()
        ' Unitaire: le débit d'eaux pluviales s'ajoute, en L/s dans la note
        f.RbtnUnitaire.Checked = True
        f.TxtDebitEP.Text = "5"
        Click(f.BtnEdit)
        viewer = Application.OpenForms.OfType(Of EF_ECS.Editeur.frmEdit)().Single()
        viewer.Close()
        Assert.Contains("débit supplémantaire = 5,00 L/s", viewer.RtbNote.Text)
        ' Unitary mode adds 5 L/s of rainwater to the 3,01 L/s probable flow: 3,01 + 5 = 8,01 L/s.
        Assert.Contains("Débit à évacuer = 8,01 L/s", viewer.RtbNote.Text)
        Assert.Empty(Messages)

        ' Un seul appareil: message du calcul, aucun résultat
        f.TxtBaignoire.Text = "0"
        f.TxtWCdirect.Text = "0"
        f.TxtLavabo.Text = "1"
        ' One washbasin with the other counts at 0 makes a total of one fixture.
        Click(f.BtnCalcul)
        Assert.Equal(0, f.Dgv1.RowCount)
        Assert.Contains(Messages, Function(m) m.Contains("nombre total d'appareils <= 1"))
        f.Close()
    End Sub
End Class
