Imports System.IO

''' <summary>
''' Déclaration de la classe du formulaire de démarrage   
''' </summary>
''' <remarks></remarks>
Public Class frmMenu
    ''' <summary>
    ''' Variable qui permet de faire un affichage dans le formulaire loiMelange
    ''' </summary>
    ''' <remarks></remarks>
    Public Affichage As Integer

    ''' <summary>
    ''' Evènement déclanché à la fermeture de la fenêtre. 
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub frmMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing is raised for every way of closing the menu, including the title-bar cross,
        ' so this confirmation is always asked; any answer other than Yes keeps the application
        ' open.
        Dim Reponse As Integer = MsgBox("Voulez-vous quitter l'application ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Calculette Plomberie")
        If Reponse = vbYes Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Evènement déclanché à l'ouverture du formulaire
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Anything not handled by the inner blocks ends here: the message includes the stack
        ' trace, and the menu still opens with whatever settings were loaded so far.
        Try
            'Déclaration des variables
            Dim NomFichier As String = String.Empty
            ' Starts True; after Lecture_fichier_Ini, a False value is taken as a failed read and
            ' the default configuration is reapplied.
            Dim AffichMessErr As Boolean = True
            'Vérification de la présence des répertoires necessaires au fonctionnement du logiciel
            If Not My.Computer.FileSystem.DirectoryExists(Directory.GetCurrentDirectory() & "\data") Then
                ' Paths are built from the current working directory, not the executable folder,
                ' so starting the program from another directory creates these folders there.
                My.Computer.FileSystem.CreateDirectory(Directory.GetCurrentDirectory() & "\data")
            End If
            If Not My.Computer.FileSystem.DirectoryExists(Directory.GetCurrentDirectory() & "\Note_de_calcul") Then
                My.Computer.FileSystem.CreateDirectory(Directory.GetCurrentDirectory() & "\Note_de_calcul")
            End If

            'test s'il faut créer le répertoire de l'aide
            If Not My.Computer.FileSystem.DirectoryExists(Directory.GetCurrentDirectory() & "\Aide") Then 'desarchivage du fichier Aide
                ' Extraction errors are caught here so a missing or damaged Aide.zip only warns
                ' and does not stop loading of the configuration.
                Try
                    Dim aide As String = Directory.GetCurrentDirectory() & "\Aide.zip"
                    ' The folder is created before extraction and removed again if extraction
                    ' fails, so a later start retries the extraction.
                    My.Computer.FileSystem.CreateDirectory(Directory.GetCurrentDirectory() & "\Aide")
                    Dim direct As String = Directory.GetCurrentDirectory() & "\Aide"
                    ' Aide.zip is expected next to the other working folders in the current
                    ' directory; this call throws if the archive is missing or if an extracted
                    ' file already exists.
                    System.IO.Compression.ZipFile.ExtractToDirectory(aide, direct)
                Catch ex As Exception
                    Try
                        If My.Computer.FileSystem.DirectoryExists(Directory.GetCurrentDirectory() & "\Aide") Then
                            My.Computer.FileSystem.DeleteDirectory(Directory.GetCurrentDirectory() & "\Aide", FileIO.DeleteDirectoryOption.DeleteAllContents)
                        End If
                    Catch
                    End Try
                    MessageBox.Show("Problème de décompression du fichier Aide.zip" & Environment.NewLine &
                                   "Exception: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            End If

            'Chargement du fichier de configue
            NomFichier = Directory.GetCurrentDirectory() & "\cfg_EF_ECS.ini"

            'Vérifier si le fichier de configuration existe
            If Not File.Exists(NomFichier) Then
                'Appel à la procédure de réinitialisation d'une configuration par défaut
                Variables_generales()
                'génération du fichier de configuration par défaut
                frmConfig.Ecriture_fichier_Cfg_Ini(NomFichier)
            Else
                Try
                    ' Defaults are applied first, before the file is read over them.
                    Variables_generales()
                    ' Lecture du fichier.
                    Lecture_fichier_Ini(NomFichier, AffichMessErr)
                    ' A failed read can leave the settings partly loaded, so the whole default
                    ' configuration is reapplied.
                    If Not AffichMessErr Then
                        Variables_generales()
                        MessageBox.Show("Appel à la configuration par défaut", "Module démarrage", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Catch exc As Exception
                    MessageBox.Show("Erreur lors du chargement du logiciel:" & Environment.NewLine &
                                    "Exception: " & exc.Message, "Module général", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Same fallback as a failed read: defaults are restored so the tools still
                    ' start with a complete configuration.
                    Variables_generales()
                    MessageBox.Show("Appel à la configuration par défaut", "Module démarrage", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            End If

        Catch exception As Exception
            ' Shown as an error and not rethrown, so the menu remains usable.
            MessageBox.Show("Erreur lors de la lecture du fichier de configuration: " & Environment.NewLine &
                                    exception.Message & Environment.NewLine & exception.StackTrace, "Calculette plomberie",
                                      MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    ''' <summary>
    ''' lancement du calcul des dimentions du réseau eau chaude sanitaire
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnDimEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDimEC.Click
        Dim A As New frmReseau_EF_ECS()
        ' Set before Show, which raises the opened form's Load event.
        Affichage = 1
        ' The same form serves both networks; 2 selects hot water here and 1 selects cold water in
        ' BtnDimEF_Click, and it must be set before Show.
        Reseau.Modele_Calcul = Modele_de_Calcul.EauChaude
        A.Show()
        ' Only clears the local reference; the shown form stays open and usable.
        A = Nothing
    End Sub

    ''' <summary>
    ''' lancement du calcul des dimentions du réseau eau froide sanitaire
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnDimEF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDimEF.Click
        Dim A As New frmReseau_EF_ECS()
        Affichage = 1
        ' 1 selects the cold water calculation in the shared network form; set before Show, as in
        ' BtnDimEC_Click.
        Reseau.Modele_Calcul = Modele_de_Calcul.EauFroide
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' lancement du calcul des dimentions de la boucle eau chaude sanitaire
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnBclEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBclEC.Click
        Dim A As New frmEcs_Boucle()
        Affichage = 1
        ' The loop carries hot water, as in BtnDimEC_Click.
        Reseau.Modele_Calcul = Modele_de_Calcul.EauChaude
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Accès au formulaire de configuration par défaut
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConfig.Click
        Dim A As New frmConfig
        Affichage = 1
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Accès au formulaire du splash
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnApropos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnApropos.Click
        ' Each click opens a new, independent instance of the form; earlier ones stay open.
        Dim A As New frmSplash()
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Accès au formulaire sur la conversion des unitées de pression
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnConversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConversion.Click
        Dim A As New frmConversion()
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Accès au formulaire du calcul du coefficient Kv des vannes de régulation
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnVanneRegulation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVanneRegulation.Click
        Dim A As New frmVanneRegulation()
        Affichage = 1
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Accès au formulaire sur les débits probables sanitaire normale et chauffe-eau 
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnDebProba_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDebProba.Click
        Dim A As New frmDebitProbable()
        Affichage = 1
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Accès au formulaire sur le dimensionneemtn des évacuations des eaux pluviales 
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnEvacEP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEvacEP.Click
        Dim A As New frmEvacEP()
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Accès au formulaire sur le dimensionneemtn des évacuations des eaux usées et des eaux vannes 
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnEvacEU_EV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEvacEU_EV.Click
        Dim A As New frmEvacEU()
        A.Show()
        A = Nothing
    End Sub


    ''' <summary>
    ''' Accès au formulaire sur la calculette débit vitesse 
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnDebitVitesse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDebitVitesse.Click
        Dim A As New frmDebitVitesse()
        A.Show()
        A = Nothing
    End Sub

    ''' <summary>
    ''' Accès au formulaire sur le calcul de la production ECS
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnProdECS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProdECS.Click
        Dim A As New frmProdECS()
        ' Affichage is set to 1 before every tool form is shown, so its value does not tell which
        ' button was clicked.
        Affichage = 1
        A.Show()
    End Sub

    ''' <summary>
    ''' Accès au formulaire sur le calcul der la loi des mélanges 
    ''' </summary>
    ''' <param name="sender">object llibre dans le framework</param>
    ''' <param name="e">Paramètres événmentiels selon le framework</param>
    ''' <remarks></remarks>
    Private Sub BtnLoiMelange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoiMelange.Click
        Dim A As New frmLoiMelange()
        Affichage = 1
        A.Show()
    End Sub
End Class
