''' <summary>
''' Tests the hot-water loop window. Loop_ enters a fixed loop through the supply tab, the return
''' tab, the common losses and the sizing tab. The tests then compare calculation notes, save and
''' reload files, clear the network and delete sections. Supply and Back each fill one section,
''' followed by a plus click that stores it and moves on to a new blank one. Results are checked
''' both in the form's controls and in the shared EF_ECS.General.Reseau, whose _Tuyau and _TuyauR
''' lists hold the stored supply and return sections. A note computed twice, or after saving,
''' clearing and loading, must be identical.
''' </summary>
Public Class LoopTests
    ''' <summary>La boucle de l'exemple: 3 tronçons aller, 2 tronçons retour, pertes communes;
    ''' avec deux colonnes, le tronçon 3 part du 1 et le retour 3 le suit</summary>
    Private Function Loop_(Optional twoColumns As Boolean = False) As EF_ECS.frmEcs_Boucle
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmEcs_Boucle)(Menu().BtnBclEC)
        ' The first section has no upstream, so an empty amont leaves TxtTrAmont as the form sets
        ' it.
        Supply(f, "", "10", "0,1", "10")
        Click(f.BtnTrPlus)
        Supply(f, "1", "10", "0", "8")
        Click(f.BtnTrPlus)
        Supply(f, If(twoColumns, "1", "2"), "5", "0", "6")
        Click(f.BtnTrPlus)
        ' Tab 1 is the return side, where each Back call is stored by BtnBclPlus.
        f.Tc1.SelectedIndex = 1
        Back(f, "", "", "10", "5")
        Click(f.BtnBclPlus)
        Back(f, "1", If(twoColumns, "2", "3"), "15", "5")
        Click(f.BtnBclPlus)
        If twoColumns Then
            Back(f, "1", "3", "10", "5")
            Click(f.BtnBclPlus)
        End If
        f.Tc1.SelectedIndex = 2
        f.TxtPdcVanne.Text = "0,5" : f.TxtPrepECS.Text = "1" : f.TxtClap.Text = "0,5"
        f.TxtDtECS.Text = "1" : f.TxtHMVC.Text = "0,3" : f.TxtHMVrd.Text = "0,7"
        ' Loop_ returns the form with tab 3 selected and every earlier field valid.
        f.Tc1.SelectedIndex = 3
        Return f
    End Function

    Private Sub Supply(f As EF_ECS.frmEcs_Boucle, amont As String, l As String, pdc As String, pth As String)
        If amont <> "" Then f.TxtTrAmont.Text = amont
        f.TxtL.Text = l : f.TxtPdcLocal.Text = pdc
        f.CbMatière.SelectedIndex = 0 : f.CbTuyauterie.Text = "22x1"
        ' The per-section value typed in TxtPth is what the note's heat-loss totals are built
        ' from, multiplied by the length.
        f.RbtnPthDirectRes.Checked = True : f.TxtPth.Text = pth
    End Sub

    Private Sub Back(f As EF_ECS.frmEcs_Boucle, aval As String, distrib As String, l As String, pth As String)
        ' In a single-line If, all colon-joined statements belong to the Then part, so TxtDistrib
        ' is set only when aval is not empty.
        If aval <> "" Then f.TxtNumAvalR.Text = aval : f.TxtDistrib.Text = distrib
        f.TxtLR.Text = l : f.TxtPdcR.Text = "0"
        f.CbMatièreR.SelectedIndex = 0 : f.CbTuyauterieR.Text = "16x1"
        f.RbtnPthDirectResR.Checked = True : f.TxtPthR.Text = pth
    End Sub

    <Fact>
    Public Sub Hot_water_loop_note_same_twice_saved_cleared_loaded_and_shown()
        Dim f = Loop_()
        Dim note = CalculNote(f.BtnCalcul)
        ' Tabs are removed so that the cells of one note row can be matched as a single run of
        ' characters.
        Assert.Contains("1Cuivre22x110,000,1000,00,0000,0100,0", note.Replace(vbTab, ""))
        ' 335,0 W is the sum of length × heat loss over every section. Supply gives 10×10 + 10×8 +
        ' 5×6 = 210 W and return gives 10×5 + 15×5 = 125 W.
        Assert.Contains("Pertes thermiques totales du réseau: 335,0 W.", note)
        Assert.Contains("157,76257,76357,76", note.Replace(vbTab, ""))
        Assert.Contains("Hauteur Manométrique Totale HMT  (mCE)3,16", note.Replace(vbTab, ""))
        Assert.Contains("300 mmCE." & vbLf & "  Soit une vanne de réglage avec un Kv le plus proche possible de 0,33", note)
        ' A second calculation must give the same note, so nothing accumulates between runs.
        Assert.Equal(note, CalculNote(f.BtnCalcul))

        ' FileAnswer is the path handed to the file dialog. Set to Nothing below, the load is
        ' cancelled.
        FileAnswer = Path.Combine(Environment.CurrentDirectory, "data", "boucle.txt")
        Click(f.BtnSauvegarde) ' sur les tronçons vierges qui suivent les derniers
        Dim saved = FileAnswer
        FileAnswer = Nothing
        Click(f.BtnFichier) ' annulé: rien n'est effacé
        ' The blank section after each last one is not stored, so 3 supply and 2 return sections
        ' remain.
        Assert.Equal({3, 2}, {EF_ECS.General.Reseau._Tuyau.Count, EF_ECS.General.Reseau._TuyauR.Count})
        ' Case vide: le premier message reste
        f.Tc1.SelectedIndex = 2
        f.TxtDtECS.Text = ""
        Click(f.BtnCalcul)
        Assert.Equal("le champ n'a pas été renseigné!!", f.EP1.GetError(f.TxtDtECS))
        f.Tc1.SelectedIndex = 3
        ' The empty field blocks leaving tab 2, so the index stays at 2.
        Assert.Equal(2, f.Tc1.SelectedIndex)
        f.TxtDtECS.Text = "1"
        ' Perte de charge de la vanne, puis vitesse minimale « autre » laissées vides: pas de calcul
        Messages.Clear()
        f.TxtPdcVanne.Text = ""
        Click(f.BtnCalcul)
        Assert.Contains(Messages, Function(m) m.Contains("Pertes de charges communes"))
        f.TxtPdcVanne.Text = "0,5"
        f.Tc1.SelectedIndex = 3
        f.RbtnVminAutre.Checked = True
        Click(f.BtnCalcul)
        Assert.Contains(Messages, Function(m) m.Contains("Critères de dimensionnement"))
        f.RbtnVminReco.Checked = True
        Messages.Clear()
        ' Retour depuis les tronçons vierges, sans lecture; Fichier fait du tronçon aller 2
        f.Tc1.SelectedIndex = 1
        ' Two plus clicks pass the last stored return to blank ones. The minus comes back to
        ' section 2 without reading a blank section.
        Click(f.BtnBclPlus) : Click(f.BtnBclPlus) : Click(f.BtnBclMoins)
        Assert.Equal("2", f.LblTronçonR.Text)
        f.Tc1.SelectedIndex = 0
        Click(f.BtnTrPlus) : Click(f.BtnTrPlus) : Click(f.BtnTrPlus) : Click(f.BtnTrMoins)
        Assert.Equal("3", f.LblTronçon.Text)
        Click(f.BtnTrMoins)
        ' Stepping back from blank sections must raise no message beginning with Aucun.
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Aucun"))
        FileAnswer = saved
        Click(f.BtnFichier)
        ' Loading brings the display back to section 1.
        Assert.Equal("1", f.LblTronçon.Text)
        Assert.Equal(note, CalculNote(f.BtnCalcul))
        Click(f.BtnZero)
        Assert.Empty(EF_ECS.General.Reseau._Tuyau)
        Click(f.BtnFichier)
        ' The window title carries the loaded file name.
        Assert.Equal("Dimensionnement réseau boucle eau chaude sanitaire : boucle.txt", f.Text)
        Assert.Equal(note, CalculNote(f.BtnCalcul))
        Click(f.BtnEdit)
        Dim viewer = Application.OpenForms.OfType(Of EF_ECS.Editeur.frmEdit)().Single()
        Assert.Contains("335,0 W", viewer.RtbNote.Text)
        viewer.Close()
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Erreur"))
        f.Close()
    End Sub
    <Fact>
    Public Sub Second_column_heat_loss_is_counted_on_its_own_sections()
        Dim f = Loop_(twoColumns:=True)
        Dim note = CalculNote(f.BtnCalcul).Replace(vbTab, "")
        ' Each column counts only its own pair of sections. Column 1 gives 10×8 + 15×5 = 155 W and
        ' column 2 gives 5×6 + 10×5 = 80 W.
        Assert.Contains("A/R colonne 12 - 2155,0", note)
        Assert.Contains("A/R colonne 23 - 380,0", note)
        f.Close()
    End Sub

    <Fact>
    Public Sub Deleting_the_first_section_of_either_side()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmEcs_Boucle)(Menu().BtnBclEC)
        Supply(f, "", "10", "0", "10")
        Click(f.BtnTrPlus)
        Click(f.BtnSupprTrECS) ' le tronçon 2, vierge
        Click(f.BtnSupprTrECS) ' le tronçon 1, le seul
        ' Deleting the only section leaves the display on section 1 with nothing stored, and the
        ' next entry is stored again as section 1.
        Assert.Equal("1", f.LblTronçon.Text)
        Assert.Empty(EF_ECS.General.Reseau._Tuyau)
        Supply(f, "", "10", "0", "10")
        Click(f.BtnTrPlus)
        Assert.Equal("2", f.LblTronçon.Text)

        f.Tc1.SelectedIndex = 1
        Back(f, "", "", "10", "5")
        Click(f.BtnBclPlus)
        ' Same sequence on the return side: first the blank section 2 is deleted, then the only
        ' stored one.
        Click(f.BtnSupprTrBECS)
        Click(f.BtnSupprTrBECS)
        Assert.Equal("1", f.LblTronçonR.Text)
        Assert.Empty(EF_ECS.General.Reseau._TuyauR)
        Back(f, "", "", "10", "5")
        Click(f.BtnBclPlus)
        Assert.Equal("2", f.LblTronçonR.Text)
        Assert.Empty(Messages)
        f.Close()
    End Sub
End Class
