' Help window that chooses a help page from the number in General.FichierAide and shows it in
' WebBrowser1 when the form loads. setupBrowser2 maps the numbers 1 to 22 to file names, falls
' back to NoAide.mht for any other value, and builds the path under an Aide folder. DisplayHTMLDoc
' then loads the file, or warns and closes the form if it is missing.
Imports System.IO

Public Class frmAide

    Private Sub frmAide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setupBrowser2()
    End Sub

    Private Sub setupBrowser2()
        WebBrowser1.AllowWebBrowserDrop = False
        Dim Titre As String = "NoAide.mht"

        ' Numbers 11 and 15 open the same page.
        Select Case General.FichierAide
            Case 1
                Titre = "PdcCommun.mht"
            Case 2
                Titre = "VminBoucle.mht"
            Case 3
                Titre = "BoucleOrganeReglage.mht"
            Case 4
                Titre = "EvacuationIndividuelleEU.mht"
            Case 5
                Titre = "EvacuationGroupeEU.mht"
            Case 6
                Titre = "ChuteEU.mht"
            Case 7
                Titre = "EFS_Debit_Probable.mht"
            Case 8
                Titre = "ECS_Debit_Probable.mht"
            Case 9
                Titre = "Coefficient_correcteur.mht"
            Case 10
                Titre = "Isolant_tuyauterie.mht"
            Case 11
                Titre = "VlimiteTronçonIndividuel.mht"
            Case 12
                Titre = "TempMoyenneECS.mht"
            Case 13
                Titre = "VanneCompensatrice.mht"
            Case 14
                Titre = "Onglet_Exutoire.mht"
            Case 15
                Titre = "VlimiteTronçonIndividuel.mht"
            Case 16
                Titre = "TuyauteriesEFS_ECS.mht"
            Case 17
                Titre = "EF_ECS_diamètreInterieur.mht"
            Case 18
                Titre = "EF_ECS_debitImpose.mht"
            Case 19
                Titre = "EF_ECS_LongueurDevelop.mht"
            Case 20
                Titre = "EF_ECS_HauteurPiezo.mht"
            Case 21
                Titre = "EvacuationCollecteurEU.mht"
            Case 22
                Titre = "EvacuationCollecteurAideGenerale.mht"
        End Select

        ' The path depends on the process's current working directory at load time, not on the
        ' executable's folder.
        Dim fi As New FileInfo(Directory.GetCurrentDirectory() & "\Aide\" & Titre)
        DisplayHTMLDoc(fi.FullName)

    End Sub

    Private Sub DisplayHTMLDoc(ByVal path As String)
        If path = String.Empty Then Exit Sub
        ' Only ApplicationException is caught here; other exceptions from Uri or the browser
        ' propagate.
        Try
            If File.Exists(path) Then
                WebBrowser1.Url = New Uri(path)
            Else
                MessageBox.Show("Fichier d'aide: désolé, fichier introuvable à l'adresse suivante: " + Environment.NewLine + path + ".", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
            End If
        Catch ex As ApplicationException
            MessageBox.Show("Fichier d'aide: l'erreur suivante s'est produite:" + ex.Message + ex.StackTrace, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
