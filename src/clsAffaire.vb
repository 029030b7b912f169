''' <summary>
''' Données de l'affaire: chantier, rédacteur, fichier chargé, répertoires des données et des notes
''' de calcul, et choix de l'éditeur des notes. Sauvegardée avec le réseau (General.SerializeData).
''' </summary>
<Serializable()> Public Class clsAffaire
    Public Chantier As String
    Public Redacteur As String
    Public FileName As String
    Public msgData As String
    Public msgResult As String
    Public i_data As Integer
    Public i_result As Integer
    Public Editeur As Integer
End Class
