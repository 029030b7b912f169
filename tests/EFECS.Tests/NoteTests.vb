''' <summary>
''' Checks that the probable-flow calculation writes one RTF note whose characters are all plain
''' ASCII. The accented French text must still come back intact through a RichTextBox and in the
''' viewer opened by BtnEFEdit.
''' </summary>
Public Class NoteTests
    <Fact>
    Public Sub Probable_flow_note_is_rtf_with_values_and_accents_shown_in_the_viewer()
        NewRunFolder()
        Dim f = Open(Of EF_ECS.frmDebitProbable)(Menu().BtnDebProba)
        f.NudBaignoire.Value = 10
        Click(f.BtnCalcul)
        ' Ten baths give a raw flow of 3,30 L/s, which is 0,33 each.
        Assert.Equal("3,30", f.lblDebitEFS.Text)
        Assert.Equal("0,88", f.lblDebitEFSPond.Text)
        Dim note = Directory.GetFiles("Note_de_calcul", "*.rtf").Single()
        Dim rtf = File.ReadAllText(note)
        Assert.StartsWith("{\rtf1", rtf)
        ' Every character is below 128, so accents are stored as RTF escapes, which LoadFile turns
        ' back into é and è.
        Assert.True(rtf.All(Function(c) AscW(c) < 128))
        Using box As New RichTextBox()
            box.LoadFile(note, RichTextBoxStreamType.RichText)
            Assert.Contains("Débit brut: 3,30 L/s", box.Text)
            Assert.Contains("Rappel des hypothèses", box.Text)
        End Using

        Dim viewer = Open(Of EF_ECS.Editeur.frmEdit)(f.BtnEFEdit)
        Assert.Contains("Débit brut: 3,30 L/s", viewer.RtbNote.Text)
        viewer.Close()
        f.Close()
        Assert.Empty(Messages)
    End Sub
End Class
