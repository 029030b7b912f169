Public Class NetworkTests
    ''' <summary>Le réseau de l'exemple: 2 exutoires, 3 tronçons en cuivre, pertes communes</summary>
    Private Function Network(button As Func(Of EF_ECS.frmMenu, Button)) As EF_ECS.frmReseau_EF_ECS
        NewRunFolder()
        Dim m = Menu()
        Dim f = Open(Of EF_ECS.frmReseau_EF_ECS)(button(m))
        f.Cb1App.SelectedIndex = 2 ' douche
        Click(f.Btn1Plus)
        f.Cb2App.SelectedIndex = 4 ' lavabo
        f.CbExutMat.SelectedIndex = 1
        Click(f.BtnExutPlus)
        f.Cb1App.SelectedIndex = 3 ' évier
        f.Tc1.SelectedIndex = 1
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
            f.DgvExut.Rows.Add(exutoire, nombre, "Tube en cuivre")
        End If
    End Sub

    <Fact>
    Public Sub Cold_water_network_note()
        Dim f = Network(Function(m) m.BtnDimEF)
        Click(f.BtnCalcul)
        Dim note = NoteText()
        Console.WriteLine(note)
        Assert.Contains("eau froide", note)
        f.Close()
    End Sub
End Class
