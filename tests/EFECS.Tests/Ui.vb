Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Aides des tests: dossier d'exécution neuf, fermeture des boîtes de message (leur texte est
''' gardé dans Messages) et clics sur les boutons des formulaires.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Réponse donnée aux boîtes de message</summary>
    Public Answer As DialogResult = DialogResult.Yes
    ''' <summary>Chemin saisi dans les boîtes d'ouverture et d'enregistrement de fichier (Nothing: Annuler)</summary>
    Public FileAnswer As String
    Private Const NonPublic = BindingFlags.Instance Or BindingFlags.NonPublic
    Private WithEvents Closer As System.Windows.Forms.Timer

    ''' <summary>Dossier d'exécution neuf avec Aide.zip et Images, comme à côté du programme</summary>
    Public Function NewRunFolder() As String
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        Dim dir As String = Path.Combine(Path.GetTempPath(), "efecs_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim bin As String = Path.Combine(Path.GetDirectoryName(GetType(Ui).Assembly.Location), "..", "..", "..", "..", "..", "src", "bin", "Debug", "net48")
        If File.Exists(Path.Combine(bin, "Aide.zip")) Then File.Copy(Path.Combine(bin, "Aide.zip"), Path.Combine(dir, "Aide.zip"))
        If Directory.Exists(Path.Combine(bin, "Images")) Then
            Directory.CreateDirectory(Path.Combine(dir, "Images"))
            For Each f In Directory.GetFiles(Path.Combine(bin, "Images"))
                File.Copy(f, Path.Combine(dir, "Images", Path.GetFileName(f)))
            Next
        End If
        Environment.CurrentDirectory = dir
        ' Etat global d'un programme qui démarre
        EF_ECS.General.Reseau = New EF_ECS.Installation
        EF_ECS.General.Aff = New EF_ECS.clsAffaire
        EF_ECS.General.Exutoires.Clear()
        Messages.Clear()
        Answer = DialogResult.Yes
        FileAnswer = Nothing
        If Closer Is Nothing Then
            Closer = New System.Windows.Forms.Timer With {.Interval = 50}
            Closer.Start()
        End If
        Return dir
    End Function

    Private Sub Closer_Tick(sender As Object, e As EventArgs) Handles Closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "DialogForm" Then ' boîte d'ouverture ou d'enregistrement: FileAnswer est saisi et validé
                Dim dialog = f.GetType().GetField("owner", NonPublic).GetValue(f)
                CType(GetType(FileDialog).GetField("fileNameComboBox", NonPublic).GetValue(dialog), ComboBox).Text = FileAnswer
                GetType(FileDialog).GetMethod(If(FileAnswer Is Nothing, "OnClickCancelButton", "OnClickOpenSaveButton"), NonPublic).Invoke(dialog, {Nothing, EventArgs.Empty})
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                Dim texts = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
                    Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) CStr(fi.GetValue(f)))
                Messages.Add(String.Join(" | ", texts))
                f.DialogResult = Answer
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Le menu, nouvelle instance par défaut comme au démarrage du programme</summary>
    Public Function Menu() As EF_ECS.frmMenu
        EF_ECS.My.MyProject.Forms.frmMenu = Nothing
        Dim m = EF_ECS.My.MyProject.Forms.frmMenu
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    ''' <summary>Clic sur un bouton, puis renvoie la dernière fenêtre ouverte de type T</summary>
    Public Function Open(Of T As Form)(button As Button) As T
        Click(button)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Clic sur Calcul, puis texte de la note écrite, sans sa ligne de date</summary>
    Public Function CalculNote(button As Button) As String
        For Each old In Directory.GetFiles("Note_de_calcul", "*.rtf")
            File.Delete(old)
        Next
        Click(button)
        Using box As New RichTextBox()
            box.LoadFile(Directory.GetFiles("Note_de_calcul", "*.rtf").Single(), RichTextBoxStreamType.RichText)
            Return String.Join(vbLf, box.Text.Split({vbLf}, StringSplitOptions.None).Where(Function(l) Not l.StartsWith("Note de calcul du")))
        End Using
    End Function

    Public Sub Click(button As Button)
        button.PerformClick()
        Application.DoEvents()
    End Sub
End Module
