''' <summary>
''' Checks the first start. Without Aide.zip the menu reports it. With the file back, the next start
''' creates the data and note folders, extracts the help and writes an ini that Lecture_fichier_Ini
''' reads with ok set.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Menu_creates_folders_and_settings_file_read_back_at_next_start()
        Dim dir = NewRunFolder()
        ' Sans Aide.zip: un message, et l'aide est extraite au démarrage suivant
        Dim zip = Path.Combine(dir, "Aide.zip")
        ' The zip is renamed rather than deleted, so it can be restored for the second start.
        File.Move(zip, zip & ".bak")
        Menu()
        Assert.Contains(Messages, Function(m) m.Contains("Aide.zip"))
        File.Move(zip & ".bak", zip)
        Messages.Clear()
        Menu()
        Assert.True(Directory.Exists(Path.Combine(dir, "data")))
        Assert.True(Directory.Exists(Path.Combine(dir, "Note_de_calcul")))
        Assert.NotEmpty(Directory.GetFiles(Path.Combine(dir, "Aide")))
        Dim ini = Path.Combine(dir, "cfg_EF_ECS.ini")
        Assert.True(File.Exists(ini))
        Dim ok As Boolean
        ' ok is expected to come back True from the read.
        EF_ECS.General.Lecture_fichier_Ini(ini, ok)
        Assert.True(ok)
        Assert.Empty(Messages)
    End Sub
End Class
