''' <summary>Type de réseau dimensionné (Reseau.Modele_Calcul)</summary>
Public Enum Modele_de_Calcul
    EauFroide = 1
    EauChaude = 2
End Enum

''' <summary>Action de General.SerializeData: 1 sauvegarde le réseau, les exutoires et l'affaire</summary>
Public Enum ActionThread
    Sauvegarde = 1
End Enum

''' <summary>Matière des tuyauteries (Tuyau.Mat)</summary>
Public Enum Mat_Tuy
    Cuivre = 1
    Acier_Galvanisé = 2
    PER = 3
    Multi_Couche = 4
    PVC_Chloré = 5
End Enum
