Public Class MenuTests
    <Fact>
    Public Sub Every_menu_button_opens_its_window()
        NewRunFolder()
        Dim m = Menu()
        Open(Of EF_ECS.frmReseau_EF_ECS)(m.BtnDimEF).Close()
        Open(Of EF_ECS.frmReseau_EF_ECS)(m.BtnDimEC).Close()
        Open(Of EF_ECS.frmEcs_Boucle)(m.BtnBclEC).Close()
        Open(Of EF_ECS.frmConfig)(m.BtnConfig).Close()
        Open(Of EF_ECS.frmSplash)(m.BtnApropos).Close()
        Open(Of EF_ECS.frmConversion)(m.BtnConversion).Close()
        Open(Of EF_ECS.frmVanneRegulation)(m.BtnVanneRegulation).Close()
        Open(Of EF_ECS.frmDebitProbable)(m.BtnDebProba).Close()
        Open(Of EF_ECS.frmEvacEP)(m.BtnEvacEP).Close()
        Open(Of EF_ECS.frmEvacEU)(m.BtnEvacEU_EV).Close()
        Open(Of EF_ECS.frmDebitVitesse)(m.BtnDebitVitesse).Close()
        Open(Of EF_ECS.frmProdECS)(m.BtnProdECS).Close()
        Open(Of EF_ECS.frmLoiMelange)(m.BtnLoiMelange).Close()
        Assert.Empty(Messages)
    End Sub
End Class
