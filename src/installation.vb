''' <summary>
''' Objet Installation
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class Installation
#Region "Déclaration des variables"
    Private _Modele_Calcul As Integer = 1
    Private _Ycoef As Double = 1
    Private _Pr_ES As Double = 10
    Private _VlimIndiv As Double = 2
    Private _Têt_Colon_Nbre As Integer = 0
    Private _Collecteur_NbreD As Integer = 0
    Private _Collecteur_NbreR As Integer = 0
    Private _PrEntree As Double = 0
    Private _PdcVanne As Double = 0
    Private _PdcClapet As Double = 0
    Private _PdcCompteur As Double = 0
    Private _PdcDisconnecteur As Double = 0
    Private _PdcFiltre As Double = 0
    Private _PdcReduc As Double = 0
    Private _PdcPrepECS As Double = 0
    Private _Qbcl_min As Double = 0.022222222222222223
    Private _Vmin As Double = 0.2
    Private _Type_dT As Integer = 2
    Private _TprodECS As Double = 60
    Private _dTBoucle As Double = 5
    Private _Type_Org As Integer = 2
    Private _Position_Org As Integer = 1

    'Les objets permettent de faire le lien entre les colonnes et les collecteurs
    Private _Collecteur_Ex As New Dictionary(Of Integer, Integer) 'premier reste 1 le deuxieme dif
    ''' <summary>
    ''' The keys are collector numbers. The values are 1-based pipe ids: the origin pipe in
    ''' Collecteur_Or, the end pipe in Collecteur_Ex.
    ''' </summary>
    Private _Collecteur_Or As New Dictionary(Of Integer, Integer) 'premier reste 1 le deuxieme dif
    ''' <summary>
    ''' These are the return-network counterparts, filled by affectation_tronçon_collecteur_Retour.
    ''' </summary>
    Private _Collecteur_Ex_R As New Dictionary(Of Integer, Integer)
    Private _Collecteur_Or_R As New Dictionary(Of Integer, Integer)

    ''' <summary>
    ''' This is subtracted from TprodECS to give the water temperature used in Perte_Thermique.
    ''' </summary>
    Private _ΔT_ECS As Double = 1

    ''' <summary>Habillage réseau figé à 0.2m²K/W</summary>
    Private _HMVC As Double
    ''' <summary>Habillage réseau rayonné</summary>
    Private _HMVrd As Double

    ''' <summary>
    ''' Keyed by collector number. Like the collector maps, it is excluded from XML.
    ''' </summary>
    Private _Pdc_Tot As New Dictionary(Of Integer, Double) 'Permet de stocker les pertes de charges totales pour chaque collecteurs
    Private _Pdc_Col As New Dictionary(Of Integer, Double) 'Permet de stocker les pertes de charges de la colonne la plus défavorisée pour chaque collecteur
#End Region

#Region "Sérialisation"
    ''' <summary>
    ''' Permet à la liste d'être sérialisée 
    ''' </summary>
    ''' <value></value>
    ''' <returns>List(Of Exutoire)</returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlArray(ElementName:="_Exutoire"),
    System.Xml.Serialization.XmlArrayItem("_Exutoire", GetType(Exutoire))>
    Public Property _Exutoire As New List(Of Exutoire)


    ''' <summary>
    ''' Pipe lists are saved as XML arrays. Links, column numbers and collectors are rebuilt by the
    ''' Initialisation methods after loading.
    ''' </summary>
    <System.Xml.Serialization.XmlArray(ElementName:="_Tuyau"),
    System.Xml.Serialization.XmlArrayItem("_Tuyau", GetType(Tuyau))>
    Public Property _Tuyau As New List(Of Tuyau)


    <System.Xml.Serialization.XmlArray(ElementName:="_TuyauR"),
    System.Xml.Serialization.XmlArrayItem("_TuyauR", GetType(Tuyau))>
    Public Property _TuyauR As New List(Of Tuyau)
#End Region

#Region "Propriétés"
    ''' <summary>
    ''' Valeur au format entière du modèle de calcul retenu
    ''' 1 : détaillé
    ''' 2 : forfaitaire exhaustif
    ''' 3 : forfaitaire après pondération (CH)
    ''' </summary>
    ''' <value>1 ou 2</value>
    ''' <returns>1 ou 2</returns>
    ''' <remarks></remarks>
    Public Property Modele_Calcul As Integer
        Get
            ' The setter accepts any Integer. No range check ties it to the model codes listed
            ' above.
            Return _Modele_Calcul
        End Get
        Set(value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Modele_Calcul = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur de l'Y correctif pour les pertes thermiques par linéaires
    ''' Ou valeur directe des pertes thermiques totales en Watt (CH)
    ''' </summary>
    ''' <value></value>
    ''' <returns>Double (Sans unité)</returns>
    ''' <remarks></remarks>
    Public Property Ycoef As Double
        Get
            Return _Ycoef
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Ycoef = value
        End Set
    End Property

    ''' <summary>
    ''' Permet de définir la valeur des pertes de charge propres aux échangeurs secondaires (spécifique à un type de construction, trouvé dans le DTU)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Pr_ES As Double
        Get
            Return _Pr_ES
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Pr_ES = value
        End Set
    End Property

    ''' <summary>
    ''' Valeur de la vitesse limite admissible en tube individuel
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>La valeur limite en collecteur est fixe à 1.50m/s</remarks>
    Public Property VlimIndiv As Double
        Get
            Return _VlimIndiv
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _VlimIndiv = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public Property Têt_Colon_Nbre As Integer
        Get
            Return _Têt_Colon_Nbre
        End Get
        Set(value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Têt_Colon_Nbre = value
        End Set
    End Property

    ''' <summary>
    ''' This is not saved. It is reset to 1 at the start of affectation_tronçon_collecteur and grows
    ''' by one per new collector.
    ''' </summary>
    <Xml.Serialization.XmlIgnore>
    Public Property Collecteur_D_Nbre As Integer
        Get
            Return _Collecteur_NbreD
        End Get
        Set(value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Collecteur_NbreD = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public Property Collecteur_R_Nbre As Integer
        Get
            Return _Collecteur_NbreR
        End Get
        Set(value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Collecteur_NbreR = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public Property Collecteur_Ex As Dictionary(Of Integer, Integer)
        Get
            Return _Collecteur_Ex
        End Get
        Set(value As Dictionary(Of Integer, Integer))
            _Collecteur_Ex = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public Property Collecteur_Or As Dictionary(Of Integer, Integer)
        Get
            Return _Collecteur_Or
        End Get
        Set(value As Dictionary(Of Integer, Integer))
            _Collecteur_Or = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public Property Collecteur_Ex_R As Dictionary(Of Integer, Integer)
        Get
            Return _Collecteur_Ex_R
        End Get
        Set(value As Dictionary(Of Integer, Integer))
            _Collecteur_Ex_R = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public Property Collecteur_Or_R As Dictionary(Of Integer, Integer)
        Get
            Return _Collecteur_Or_R
        End Get
        Set(value As Dictionary(Of Integer, Integer))
            _Collecteur_Or_R = value
        End Set
    End Property

    ''' <summary>
    ''' Permet de définir la valeur des pertes de charge propres du départ au niveau d'un surpresseur d'entrée
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrEntree As Double
        Get
            Return _PrEntree
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _PrEntree = value
        End Set
    End Property

    Public Property PdcVanne As Double
        Get
            Return _PdcVanne
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _PdcVanne = value
        End Set
    End Property

    Public Property PdcClapet As Double
        Get
            Return _PdcClapet
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _PdcClapet = value
        End Set
    End Property

    Public Property PdcCompteur As Double
        Get
            Return _PdcCompteur
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _PdcCompteur = value
        End Set
    End Property

    Public Property PdcDisconnecteur As Double
        Get
            Return _PdcDisconnecteur
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _PdcDisconnecteur = value
        End Set
    End Property

    Public Property PdcFiltre As Double
        Get
            Return _PdcFiltre
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _PdcFiltre = value
        End Set
    End Property

    Public Property PdcReduc As Double
        Get
            Return _PdcReduc
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _PdcReduc = value
        End Set
    End Property

    Public Property PdcPrepECS As Double
        Get
            Return _PdcPrepECS
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _PdcPrepECS = value
        End Set
    End Property

    Public Property Qbcl_min As Double
        Get
            Return _Qbcl_min
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            ' Zero is allowed. Only negative values are rejected.
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _Qbcl_min = value
        End Set
    End Property

    ''' <summary>
    ''' Permet le choix par l'utilisateur des vitesses minimales admissibles grâce au tableau de valeur récapitulatif
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Vmin As Double
        Get
            Return _Vmin
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _Vmin = value
        End Set
    End Property

    ''' <summary>
    ''' Permet de définir le type d'organe d'équilibrage qui doit être pris en compte dans le projet
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Type_Org As Integer
        Get
            Return _Type_Org
        End Get
        Set(value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Type_Org = value
        End Set
    End Property

    Public Property Position_Org As Integer
        Get
            Return _Position_Org
        End Get
        Set(value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Position_Org = value
        End Set
    End Property

    Public Property Type_dT As Integer
        Get
            Return _Type_dT
        End Get
        Set(value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Type_dT = value
        End Set
    End Property

    Public Property TprodECS As Double
        Get
            Return _TprodECS
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _TprodECS = value
        End Set
    End Property

    Public Property dTBoucle As Double
        Get
            Return _dTBoucle
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _dTBoucle = value
        End Set
    End Property

    Public Property ΔT_ECS As Double
        Get
            Return _ΔT_ECS
        End Get
        Set(value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _ΔT_ECS = value
        End Set
    End Property

    Public Property HMVC As Double
        Get
            Return _HMVC
        End Get
        Set(value As Double)
            _HMVC = value
        End Set
    End Property

    Public Property HMVrd As Double
        Get
            Return _HMVrd
        End Get
        Set(value As Double)
            _HMVrd = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public Property Pdc_Tot As Dictionary(Of Integer, Double)
        Get
            Return _Pdc_Tot
        End Get
        Set(value As Dictionary(Of Integer, Double))
            _Pdc_Tot = value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore>
    Public Property Pdc_Col As Dictionary(Of Integer, Double)
        Get
            Return _Pdc_Col
        End Get
        Set(value As Dictionary(Of Integer, Double))
            _Pdc_Col = value
        End Set
    End Property
#End Region

#Region "Subs et fonctions lancement"
    ''' <summary>
    ''' Lance le processus de création des informations concernant une installation de distribution
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Initialisation_Distribution()
        ' Each step reads what the previous one wrote. Heads need Tronçon_Aval, column numbering
        ' needs Tete_Colonne, and the collector walk treats i_colonne = 0 as "part of a
        ' collector".
        Reinitialisation_Calcul()
        Definition_Tronçon_Aval()
        Tête_de_colonne()
        affectation_tronçon_colonne()
        affectation_tronçon_collecteur()
    End Sub

    ''' <summary>
    ''' Efface ce qu'un calcul précédent a déduit ou cumulé sur les tronçons et les collecteurs,
    ''' pour que chaque calcul reparte des seules données saisies
    ''' </summary>
    Private Sub Reinitialisation_Calcul()
        For Each Tuyau As Tuyau In _Tuyau
            Tuyau.Tronçon_Aval.Clear()
            Tuyau.Tete_Colonne = False
            Tuyau.i_colonne = 0
            Tuyau.collecteur = 0
            Tuyau.Appareils_Nbre = 0
            Tuyau.Qbrut = 0
            Tuyau.Yind = 0
        Next
        For Each Tuyau As Tuyau In _TuyauR
            Tuyau.Tronçon_Amont.Clear()
            Tuyau.Tete_Colonne = False
            Tuyau.i_colonne = 0
            Tuyau.collecteur = 0
        Next
        Collecteur_Ex.Clear()
        Collecteur_Or.Clear()
        Collecteur_Ex_R.Clear()
        Collecteur_Or_R.Clear()
        Pdc_Tot.Clear()
        Pdc_Col.Clear()
    End Sub

    ''' <summary>
    ''' Définit les tronçons aval du réseau de distribution
    ''' </summary>
    Private Sub Definition_Tronçon_Aval()
        ' The first pipe is made the root by forcing its single upstream entry to 0. Pipe ids are
        ' 1-based list positions, so 0 always means "no pipe". The list must not be empty.
        Reseau._Tuyau(0).Tronçon_Amont.Clear()
        Reseau._Tuyau(0).Tronçon_Amont.Add(0)

        For Each Tuyau As Tuyau In _Tuyau
            For Each Autre_Tuyau As Tuyau In _Tuyau
                If Tuyau Is Autre_Tuyau Then
                Else
                    ' Only the first upstream entry counts, so each pipe has one parent. Children
                    ' are appended to lists that Reinitialisation_Calcul has emptied. Id = IndexOf + 1; for example, the pipe
                    ' at position 4 is id 5.
                    If Reseau._Tuyau.IndexOf(Tuyau) + 1 = Autre_Tuyau.Tronçon_Amont(0) Then Tuyau.Tronçon_Aval.Add(Reseau._Tuyau.IndexOf(Autre_Tuyau) + 1)
                End If
            Next
        Next

    End Sub

    Private Sub Tête_de_colonne()
        Dim count As Integer = 0

        For Each item As Tuyau In _Tuyau
            ' Any pipe with no downstream pipe is a column head.
            If item.Tronçon_Aval.Count = 0 Then
                item.Tete_Colonne = True
                count += 1
            Else
                item.Tete_Colonne = False
            End If
        Next

        ' This count bounds the column loop in Colonne_Retour_BECS.
        Reseau._Têt_Colon_Nbre = count

    End Sub

    Private Sub affectation_tronçon_colonne()

        Dim Tampon As Integer = 0
        Dim _i As Integer
        Dim Localisation_Tampon As New Tuyau
        For Each Tuyau_Nbre As Tuyau In _Tuyau
            'teste pour chaque tuyau s'il s'agit d'une tête de colonne
            'Si le tuyau est une tête de colonne, alors on raye la colonne de 1 à n 
            If Tuyau_Nbre.Tete_Colonne = True Then
                'rejoindre puis rayer la colonne jusqu'à l'amont du premier tronçon
                Tampon += 1
                ' Columns are numbered 1..n in the list order of their heads, not by position in
                ' the network.
                Tuyau_Nbre.i_colonne = Tampon
                _i = Tuyau_Nbre.Tronçon_Amont(0)
                ' The walk climbs from the head's parent and stamps the column number on each pipe
                ' that has exactly one child. It stops at the first junction (more than one child)
                ' or when the upstream id reaches 0. Pipes above a junction keep i_colonne = 0 and
                ' are left to the collector pass.
                Do Until _i = 0
                    'nomme le tronçon amont
                    If Reseau._Tuyau(_i - 1).Tronçon_Aval.Count = 1 Then
                        'effectue  le raycolonne seulement dans le cas où le tronçon ne possède qu'un fils
                        'le tronçon ne possède qu'un fils on rayse donc en modifiant son i_colonne
                        'et on l'incrémente au tronçon amont pour la ligne de code suivante
                        Reseau._Tuyau(_i - 1).i_colonne = Tampon
                        _i = Reseau._Tuyau(_i - 1).Tronçon_Amont(0)
                        If _i = 0 Then
                            'nous somme arrivés à la fin si l'amont est 0
                            Exit Do
                        End If
                    Else
                        'nous arrivons dans une zône de jonction, il faut donc arrêter le raycolonne
                        Exit Do
                    End If
                Loop
            End If
        Next


    End Sub

    Private Sub affectation_tronçon_collecteur()
        Dim Compteur_Collecteur As Integer = 1
        Dim Tampon_Actuel As Integer = 1
        ' Both arrays are indexed by collector number, and slot 0 is unused. Slot 1 starts at pipe
        ' 1 because the walk begins at the root.
        Dim Collecteur_Suivant() As Integer = {0, 1}
        Dim Collecteur_Termine() As Boolean = {False, False}
        Dim Amelioration As Boolean = False

        Dim _i As Integer
        Dim index_aval As Integer
        Dim compteur_aval As Integer
        Dim Tampon_Aval As Integer

        _Tuyau(0).collecteur = Compteur_Collecteur
        ' The dictionary indexer adds the key or replaces it, so setting key 1 again does not
        ' throw.
        Collecteur_Or(1) = 1

        _i = 1
        ' Collector 1 always exists, even in a network with no junction.
        Reseau.Collecteur_D_Nbre = Compteur_Collecteur

        Do 'Réitérer l'opération tant que tous les collecteurs ne sont pas finis

            Do
                'initialise la boucle
                compteur_aval = 0
                index_aval = 0
                ' This keeps the collector being walked, so the end can be recorded against it
                ' once no child continues.
                Tampon_Actuel = _Tuyau(_i - 1).collecteur
                'Tronçon suivant dans un collecteur
                For i = 1 To _Tuyau(_i - 1).Tronçon_Aval.Count
                    'regarde si un des tronçon aval + assigner différent de 0 à Id_Aval
                    Tampon_Aval = _Tuyau(_i - 1).Tronçon_Aval(i - 1)
                    ' A child is eligible only if no column and no collector has claimed it.
                    ' Column pipes end a collector rather than extend it.
                    If _Tuyau(Tampon_Aval - 1).i_colonne = 0 And _Tuyau(Tampon_Aval - 1).collecteur = 0 Then 'i_colonne = 0 -> le tronçon n'est pas encore traité, et est compris dans un collecteur
                        compteur_aval += 1
                        'si un des tronçon est ferme (_i_colonne <> 0) alors un collecteur est ferme
                        'si plusieurs tronçon sont ouvert en collecteur n+ alors on change Rien -> Creer de nouveaux collecteur

                        If compteur_aval > 1 Then 'dans ce cas la il s'agit d'une jonction de collecteur il faut donc en ouvrir un nouveau
                            ' The first eligible child continues the current collector. Each
                            ' further eligible child at the same junction opens a new collector,
                            ' and that child is its origin.
                            Compteur_Collecteur = Compteur_Collecteur + 1
                            Reseau.Collecteur_D_Nbre += 1
                            'Ajouter dans l'objet Collecteur_Or le numéro de nouveau collecteur et le tronçon de départ
                            Collecteur_Or(Reseau.Collecteur_D_Nbre) = Tampon_Aval
                            'Affecter au tronçon le nouveau numéro de collecteur
                            _Tuyau(Tampon_Aval - 1).collecteur = Reseau.Collecteur_D_Nbre
                            'on incrémente même si la dimension la plus grande correspond à la dimension +1, 1er tronçon commençant à "1"
                            'on incache le nouveau collecteur dans un tableau 2 en se servant du tuyau de colonne
                            ReDim Preserve Collecteur_Suivant(Reseau.Collecteur_D_Nbre)
                            ' ReDim Preserve uses an inclusive upper bound. Sizing to
                            ' Collecteur_D_Nbre makes the new number a valid index while keeping
                            ' earlier entries.
                            ReDim Preserve Collecteur_Termine(Reseau.Collecteur_D_Nbre)
                            Collecteur_Suivant(Reseau.Collecteur_D_Nbre) = Tampon_Aval
                            Collecteur_Termine(Reseau.Collecteur_D_Nbre) = False
                        Else
                            'on continue sans modifier Compteur_Collecteur
                            'on affecte l'id du collecteur actuel
                            _Tuyau(Tampon_Aval - 1).collecteur = Reseau._Tuyau(_i - 1).collecteur
                            'On stocke l'amont actuel pour le calcul du suivant (dans ce cas identique à Tampon_Amont
                            index_aval = _Tuyau(_i - 1).Tronçon_Aval(i - 1)
                        End If
                    Else
                        '-1 => la norme voudrait que dans ce cas un nouveau collecteur est nécessaire
                    End If
                Next


                ' An index of 0 means no child continued, so pipe _i is the last pipe of this
                ' collector.
                If index_aval = 0 Then
                    'dans ce cas un collecteur est terminé on change donc de colonne pour récupérer un collecteur
                    Collecteur_Ex(Tampon_Actuel) = _i 'Id_Tronçon fin du collecteur Actuel
                    ' Outer termination depends on every slot 1..Collecteur_D_Nbre becoming True.
                    Collecteur_Termine(Tampon_Actuel) = True
                    Exit Do
                Else
                    _i = index_aval
                End If


                'même système que Vérif mais en conservant uniquement un valeur par collecteur
            Loop

            ' This branch is taken when the collector just closed is the latest one
            ' Compteur_Collecteur points at. It then looks for any collector still open.
            If Tampon_Actuel = Compteur_Collecteur Then
                _i = 0
                'Le collecteur 1 à été refermé, cela est la preuve qu'un collecteur au milieu du réseau est terminé
                'Nous cherchons donc les non termine 
                'ensuite on afecte -> _i = Collecteur_Suivant(j)'
                For j = 1 To Collecteur_D_Nbre
                    'Prendre la premier tronçon du dernier collecteur non rayé et le prendre en réference
                    If Collecteur_Termine(j) = False Then
                        ' Later matches overwrite earlier ones, so the walk resumes at the start
                        ' pipe of the highest-numbered unfinished collector.
                        _i = Collecteur_Suivant(j)
                    End If
                Next
                'nous arrivons dans ce cas la lorsque tous les collecteurs sont terminés
                If _i = 0 Then
                    ' This is the only exit from the outer loop. It is reached when no collector
                    ' in 1..Collecteur_D_Nbre is unfinished.
                    Amelioration = True
                End If
            Else
                'nous avons encore des colonnes à parcourir il faut donc augmenter notre boucle
                _i = Collecteur_Suivant(Compteur_Collecteur)
                'Il faut trouver si nous sommes dans le cas d'une jonction ou d'une terminaison
                compteur_aval = 0
                'Tronçon suivant dans un collecteur
                For i = 1 To _Tuyau(_i - 1).Tronçon_Aval.Count
                    'regarde si un des tronçon aval + assigner différent de 0 à Id_Aval
                    Tampon_Aval = _Tuyau(_i - 1).Tronçon_Aval(i - 1)
                    ' Unlike the test in the inner loop, this test also accepts children that
                    ' already carry a different collector number.
                    If _Tuyau(Tampon_Aval - 1).i_colonne = 0 And _Tuyau(Tampon_Aval - 1).collecteur <> Compteur_Collecteur Then
                        compteur_aval += 1
                        'si un des tronçon est ferme (_i_colonne <> 0) alors un collecteur est ferme
                        'si plusieurs tronçon sont ouvert en collecteur n+ alors on change Rien -> Creer de nouveaux collecteur

                        If _Tuyau(Tampon_Aval - 1).collecteur = 0 And compteur_aval = 1 Then
                            'dans ce cas c'est le premier collecteur donc il se fait tout seul
                            _Tuyau(Tampon_Aval - 1).collecteur = _Tuyau(_i - 1).collecteur
                        ElseIf _Tuyau(Tampon_Aval - 1).collecteur = 0 And compteur_aval > 1 Then
                            ' A second eligible child here opens a new collector and records its
                            ' origin pipe.
                            Reseau.Collecteur_D_Nbre += 1
                            Collecteur_Or(Reseau.Collecteur_D_Nbre) = Tampon_Aval
                            _Tuyau(Tampon_Aval - 1).collecteur = Reseau.Collecteur_D_Nbre
                            ReDim Preserve Collecteur_Suivant(Reseau.Collecteur_D_Nbre)
                            ReDim Preserve Collecteur_Termine(Reseau.Collecteur_D_Nbre)
                            Collecteur_Suivant(Reseau.Collecteur_D_Nbre) = Tampon_Aval
                            Collecteur_Termine(Reseau.Collecteur_D_Nbre) = False
                        Else
                            'dans le cas où il devrait déjà avoir un collecteur d'affecter(généralement une erreur) -> si collecteur affecté <> compteur_collecteur
                        End If
                        'lancer la vérif à partir du tronçon aval pour la boucle suivante
                        'et incrémenter le numero de collecteur actuel pour la boucle suivante
                        _i = Tampon_Aval
                        ' After the loop, the walk moves to the last qualifying child and adopts
                        ' that child's collector.
                        Compteur_Collecteur = _Tuyau(Tampon_Aval - 1).collecteur
                    End If
                Next

            End If

        Loop Until Amelioration = True

    End Sub
    ''' <summary>
    ''' Lance le processus de création des informations concernant une installation de retour de boucle
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Initialisation_Retour_Boucle()
        ' This must run after Initialisation_Distribution. Colonne_Retour_BECS reads
        ' Têt_Colon_Nbre together with i_colonne and Tete_Colonne on the supply pipes.
        Definition_Tronçon_Amont()
        Colonne_Retour_BECS()
        affectation_tronçon_collecteur_Retour()
    End Sub

    Private Sub Definition_Tronçon_Amont()
        ' This is the mirror of the supply side: the first return pipe's downstream is forced to
        ' 0, which makes it the root. Roles swap, so here Tronçon_Aval is the single parent link
        ' and Tronçon_Amont collects the children.
        Reseau._TuyauR(0).Tronçon_Aval.Clear()
        Reseau._TuyauR(0).Tronçon_Aval.Add(0)

        For Each Tuyau As Tuyau In _TuyauR
            For Each Autre_Tuyau As Tuyau In _TuyauR
                If Tuyau Is Autre_Tuyau Then
                Else
                    ' Only the first downstream entry is read. The ids are 1-based positions in
                    ' _TuyauR.
                    If Reseau._TuyauR.IndexOf(Tuyau) + 1 = Autre_Tuyau.Tronçon_Aval(0) Then Tuyau.Tronçon_Amont.Add(Reseau._TuyauR.IndexOf(Autre_Tuyau) + 1)
                End If
            Next
        Next

    End Sub

    Private Sub Colonne_Retour_BECS()
        'créer une copie de reseau eau froide, et de ses têtes de colonne , pour avoir sa localisation
        Dim z As Integer
        Dim Id_Tronçon_TC As Integer 'Localisation de la tête de colonne dans VMC
        Dim Tuyau_TC As New Tuyau
        Dim Tuyau_TCR As New Tuyau

        For z = 1 To Têt_Colon_Nbre

            For Each Tuyau_TC In Reseau._Tuyau
                If Tuyau_TC.i_colonne = z And Tuyau_TC.Tete_Colonne = True Then
                    ' IndexOf is 0-based, so the comparison below adds 1 to match the 1-based
                    ' Tronçon_Distrib.
                    Id_Tronçon_TC = _Tuyau.IndexOf(Tuyau_TC)
                    Exit For
                End If
            Next

            For Each Tuyau_TCR In Reseau._TuyauR
                ' The first return pipe linked to column z's supply head takes number z. Later
                ' pipes with the same link are ignored.
                If Tuyau_TCR.Tronçon_Distrib = Id_Tronçon_TC + 1 Then
                    Tuyau_TCR.i_colonne = z
                    Exit For
                End If
            Next
            'la tête est localisée
        Next

        For Each Tuyau_TCR In _TuyauR
            If Tuyau_TCR.i_colonne <> 0 Then
                ' Nothing assigned to an Integer is 0, so this test catches the root's downstream
                ' value of 0.
                Id_Tronçon_TC = Tuyau_TCR.Tronçon_Aval(0)
                ' Exit For ends the scan of all remaining return pipes, not just this one.
                If Id_Tronçon_TC = Nothing Then Exit For
                'Première vérification de la colonne => le tuyau est une tête de colonne
                'Si la tête de colonne à plus d'un tuyau amont on ne doit pas rayer
                'Raya de l'amont jusqu'à l'obstacle ou la fin
                Do Until _TuyauR(Id_Tronçon_TC - 1).Tronçon_Amont.Count <> 1
                    'nomme le tronçon amont
                    _TuyauR(Id_Tronçon_TC - 1).i_colonne = Tuyau_TCR.i_colonne
                    Id_Tronçon_TC = _TuyauR(Id_Tronçon_TC - 1).Tronçon_Aval(0)
                    If Id_Tronçon_TC = Nothing Then Exit Do
                Loop
            End If
        Next

    End Sub

    Private Sub affectation_tronçon_collecteur_Retour()
        Dim Compteur_Collecteur As Integer = 1
        Dim Tampon_Actuel As Integer = 1
        Dim Collecteur_Suivant() As Integer = {0, 1}
        Dim Collecteur_Termine() As Boolean = {False, False}
        Dim Amelioration As Boolean = False

        Dim _i As Integer
        Dim index_aval As Integer
        Dim compteur_aval As Integer
        Dim Tampon_Aval As Integer

        _TuyauR(0).collecteur = Compteur_Collecteur
        ' Same rules as the supply walk, with Tronçon_Amont playing the role of Tronçon_Aval. The
        ' results go into the _R dictionaries and Collecteur_R_Nbre.
        Collecteur_Or_R(1) = 1
        _i = 1
        Reseau.Collecteur_R_Nbre = Compteur_Collecteur

        Do 'Réitérer l'opération tant que tous les collecteurs ne sont pas finis

            Do
                'initialise la boucle
                compteur_aval = 0
                index_aval = 0
                Tampon_Actuel = _TuyauR(_i - 1).collecteur
                'Tronçon suivant dans un collecteur
                For i = 1 To _TuyauR(_i - 1).Tronçon_Amont.Count
                    'regarde si un des tronçon aval + assigner différent de 0 à Id_Aval
                    Tampon_Aval = _TuyauR(_i - 1).Tronçon_Amont(i - 1)
                    ' Eligible means no column and no return collector has claimed the pipe.
                    If _TuyauR(Tampon_Aval - 1).i_colonne = 0 And _TuyauR(Tampon_Aval - 1).collecteur = 0 Then 'i_colonne = 0 -> le tronçon n'est pas encore traité, et est compris dans un collecteur
                        compteur_aval += 1
                        'si un des tronçon est ferme (_i_colonne <> 0) alors un collecteur est ferme
                        'si plusieurs tronçon sont ouvert en collecteur n+ alors on change Rien -> Creer de nouveaux collecteur

                        If compteur_aval > 1 Then 'dans ce cas la il s'agit d'une jonction de collecteur il faut donc en ouvrir un nouveau
                            Compteur_Collecteur = Compteur_Collecteur + 1
                            Reseau.Collecteur_R_Nbre += 1
                            'Ajouter dans l'objet Collecteur_Or le numéro de nouveau collecteur et le tronçon de départ
                            Collecteur_Or_R(Reseau.Collecteur_R_Nbre) = Tampon_Aval
                            'Affecter au tronçon le nouveau numéro de collecteur
                            _TuyauR(Tampon_Aval - 1).collecteur = Reseau.Collecteur_R_Nbre
                            'on incrémente même si la dimension la plus grande correspond à la dimension +1, 1er tronçon commençant à "1"
                            'on incache le nouveau collecteur dans un tableau 2 en se servant du tuyau de colonne
                            ReDim Preserve Collecteur_Suivant(Reseau.Collecteur_R_Nbre)
                            ' Sized to Collecteur_R_Nbre so the new collector number is a valid
                            ' index.
                            ReDim Preserve Collecteur_Termine(Reseau.Collecteur_R_Nbre)
                            Collecteur_Suivant(Reseau.Collecteur_R_Nbre) = Tampon_Aval
                            Collecteur_Termine(Reseau.Collecteur_R_Nbre) = False
                        Else
                            'on continue sans modifier Compteur_Collecteur
                            'on affecte l'id du collecteur actuel
                            _TuyauR(Tampon_Aval - 1).collecteur = Reseau._TuyauR(_i - 1).collecteur
                            'On stocke l'amont actuel pour le calcul du suivant (dans ce cas identique à Tampon_Amont
                            index_aval = _TuyauR(_i - 1).Tronçon_Amont(i - 1)
                        End If
                    Else
                        '-1 => la norme voudrait que dans ce cas un nouveau collecteur est nécessaire
                    End If
                Next


                If index_aval = 0 Then
                    'dans ce cas un collecteur est terminé on change donc de colonne pour récupérer un collecteur
                    Collecteur_Ex_R(Tampon_Actuel) = _i 'Id_Tronçon fin du collecteur Actuel
                    Collecteur_Termine(Tampon_Actuel) = True
                    Exit Do
                Else
                    _i = index_aval
                End If


                'même sytème que Vérif mais en conservant uniquement un valeur par collecteur
            Loop
            If Tampon_Actuel = Compteur_Collecteur Then
                _i = 0
                'Le collecteur 1 à été refermé, cela est la preuve qu'un collecteur au milieu du réseau est terminé
                'Nous cherchons donc les non termine 
                'ensuite on afecte -> _i = Collecteur_Suivant(j)'
                For j = 1 To Reseau.Collecteur_R_Nbre
                    'Prendre la premier tronçon du dernier collecteur non rayé et le prendre en réference
                    If Collecteur_Termine(j) = False Then
                        ' The highest-numbered unfinished return collector wins, as on the supply
                        ' side.
                        _i = Collecteur_Suivant(j)
                    End If
                Next
                'nous arrivons dans ce cas la lorsque tous les collecteurs sont terminés
                If _i = 0 Then
                    Amelioration = True
                End If
            Else
                'nous avons encore des colonnes à parcourir il faut donc augmenter notre boucle
                _i = Collecteur_Suivant(Compteur_Collecteur)
                'Il faut trouver si nous sommes dans le cas d'une jonction ou d'une terminaison
                compteur_aval = 0
                'Tronçon suivant dans un collecteur
                For i = 1 To Reseau._TuyauR(_i - 1).Tronçon_Amont.Count
                    'regarde si un des tronçon aval + assigner différent de 0 à Id_Aval
                    Tampon_Aval = _TuyauR(_i - 1).Tronçon_Amont(i - 1)
                    ' This test also accepts upstream pipes already assigned to another collector.
                    If _TuyauR(Tampon_Aval - 1).i_colonne = 0 And _TuyauR(Tampon_Aval - 1).collecteur <> Compteur_Collecteur Then
                        compteur_aval += 1
                        'si un des tronçon est ferme (_i_colonne <> 0) alors un collecteur est ferme
                        'si plusieurs tronçon sont ouvert en collecteur n+ alors on change Rien -> Creer de nouveaux collecteur

                        If _TuyauR(Tampon_Aval - 1).collecteur = 0 And compteur_aval = 1 Then
                            'dans ce cas c'est le premier collecteur donc il se fait tout seul
                            _TuyauR(Tampon_Aval - 1).collecteur = _TuyauR(_i - 1).collecteur
                        ElseIf _TuyauR(Tampon_Aval - 1).collecteur = 0 And compteur_aval > 1 Then
                            Reseau.Collecteur_R_Nbre += 1
                            Collecteur_Or_R(Reseau.Collecteur_R_Nbre) = Tampon_Aval
                            _TuyauR(Tampon_Aval - 1).collecteur = Reseau.Collecteur_R_Nbre
                            ReDim Preserve Collecteur_Suivant(Reseau.Collecteur_R_Nbre)
                            ReDim Preserve Collecteur_Termine(Reseau.Collecteur_R_Nbre)
                            Collecteur_Suivant(Reseau.Collecteur_R_Nbre) = Tampon_Aval
                            Collecteur_Termine(Reseau.Collecteur_R_Nbre) = False
                        Else
                            'dans le cas où il devrait déjà avoir un collecteur d'affecter(généralement une erreur) -> si collecteur affecté <> compteur_collecteur
                        End If
                        'lancer la vérif à partir du tronçon aval pour la boucle suivante
                        'et incrémenter le numero de collecteur actuel pour la boucle suivante
                        _i = Tampon_Aval
                        Compteur_Collecteur = _TuyauR(Tampon_Aval - 1).collecteur
                    End If
                Next
            End If

        Loop Until Amelioration = True

    End Sub

    ''' <summary>
    ''' Permet de calculer la perte thermique de chaque tronçon de tuyau du projet 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Perte_Thermique()
        Dim den_ext, R_ext, λ As Double
        ' eps is fixed. With eps = 0.2, 2538 × 0.2^0.8 ≈ 700.5, so alpha ≈ 700.5 / Øint^0.2.
        Dim eps As Double = 0.2 'valeur figée
        Dim alpha As Double

        For Each item As Tuyau In _Tuyau
            With item
                ' When Pth_Val_Directe is set, the stored Pth is kept as entered and the formula
                ' is skipped.
                If Not .Pth_Val_Directe Then
                    'retrouver le Deux_Ext du tuyau pour calculer θ_ext
                    den_ext = D_Ext(.Øint, .Mat)
                    'Calcul du coeff de convection interne
                    alpha = 2538 * eps ^ 0.8 / .Øint ^ 0.2
                    'calculer la conductance thermique (d':ext)
                    Select Case den_ext
                        ' Case order matters. Values ≤ 0.017 get 12.8, values > 0.027 get 11.6,
                        ' and everything in (0.017, 0.027] falls to 11.9.
                        Case Is <= 0.017
                            λ = 12.8
                        Case Is > 0.027
                            λ = 11.6
                        Case Else
                            λ = 11.9
                    End Select
                    ' Attention la formule ci-dessous ne concerne que des tuyaux cintrés dans le cas d'habillage réseau
                    R_ext = 1 / (alpha) + den_ext / (2 * .Isol_λ) * Math.Log((den_ext + 2 * .Isol_ep) / den_ext) + den_ext / (λ * (den_ext + 2 * .Isol_ep))
                    ' The sum is a series of thermal resistances referred to the outer diameter:
                    ' internal film, insulation layer (log term) and outer surface. Inverting it
                    ' gives the conductance. With Isol_ep = 0 the log term is ln(1) = 0 and the
                    ' last term becomes 1/λ. Isol_λ must be non-zero even then, or the Double
                    ' result becomes NaN.
                    R_ext = 1 / R_ext
                    ' Loss per unit length = U × π × d_ext × (TprodECS − ΔT_ECS − Isol_T). Example
                    ' for a bare pipe: Øint 0.02 gives alpha ≈ 1532. D_Ext 0.022 gives λ 11.9, R ≈
                    ' 0.000653 + 0.0840 = 0.0847 and U ≈ 11.8. With Isol_T = 20: 11.8 × π × 0.022
                    ' × (60 − 1 − 20) ≈ 31.8.
                    .Pth = R_ext * Math.PI * den_ext * (Reseau.TprodECS - Reseau.ΔT_ECS - .Isol_T)
                End If
            End With
        Next
        ' The return loop repeats the supply formula term for term. A change to one must be made
        ' to the other.
        For Each item As Tuyau In _TuyauR
            With item
                If Not .Pth_Val_Directe Then
                    'retrouver le Deux_Ext du tuyau pour calculer θ_ext
                    den_ext = D_Ext(.Øint, .Mat)
                    'Calcul du coeff de convection interne
                    alpha = 2538 * eps ^ 0.8 / .Øint ^ 0.2
                    'calculer la conductance thermique (d':ext)
                    Select Case den_ext
                        Case Is <= 0.017
                            λ = 12.8
                        Case Is > 0.027
                            λ = 11.6
                        Case Else
                            λ = 11.9
                    End Select
                    ' Attention la formule ci-dessous ne concerne que des tuyaux cintrés dans le cas d'habillage réseau
                    R_ext = 1 / (alpha) + den_ext / (2 * .Isol_λ) * Math.Log((den_ext + 2 * .Isol_ep) / den_ext) + den_ext / (λ * (den_ext + 2 * .Isol_ep))
                    R_ext = 1 / R_ext
                    .Pth = R_ext * Math.PI * den_ext * (Reseau.TprodECS - Reseau.ΔT_ECS - .Isol_T)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Renvoi le diamètre extérieur à partir du diamètre intérieur et de la matière du tube
    ''' </summary>
    ''' <param name="Diam">Diametre intérieur en double</param>
    ''' <param name="Matiere_Tube">Matiere en entier voir enum</param>
    ''' <returns>Diamètre extérieur</returns>
    ''' <remarks></remarks>
    Private Function D_Ext(Diam As Double, Matiere_Tube As Integer) As Double
        Dim Diametre_Exterieur As Double = 0
        Dim i As Integer
        ' Material codes 4 and 5 both use the Multi_Couche table. Any other code leaves the result
        ' at 0, and a 0 diameter makes the loss formula divide by zero.
        Select Case Matiere_Tube
            Case Mat_Tuy.Cuivre 'Objet Cuivre
                With New Cuivre
                    i = .Øext.Count
                    ' The scan runs from the last table entry down. It stops at the highest index
                    ' whose Øint ≤ Diam. If the table is ascending, that is the nearest size not
                    ' above Diam.
                    Do
                        i = i - 1
                        ' If Diam is below every entry, the scan falls back to index 0, the first
                        ' size in the table.
                        If i < 0 Then
                            i = 0
                            Exit Do
                        End If
                    Loop Until .Øint(i) <= Diam
                    ' Øint and Øext must be parallel tables of the same length, because the index
                    ' found in Øint selects Øext.
                    Diametre_Exterieur = .Øext(i)
                End With
            Case Mat_Tuy.Acier_Galvanisé 'Objet AG
                With New AG
                    i = .Øext.Count
                    Do
                        i = i - 1
                        If i < 0 Then
                            i = 0
                            Exit Do
                        End If
                    Loop Until .Øint(i) <= Diam
                    Diametre_Exterieur = .Øext(i)
                End With
            Case Mat_Tuy.PER 'Objet PER
                With New PER
                    i = .Øext.Count
                    Do
                        i = i - 1
                        If i < 0 Then
                            i = 0
                            Exit Do
                        End If
                    Loop Until .Øint(i) <= Diam
                    Diametre_Exterieur = .Øext(i)
                End With
            Case Mat_Tuy.Multi_Couche 'Objet Multi Couche 1
                With New Multi_Couche
                    i = .Øext.Count
                    Do
                        i = i - 1
                        If i < 0 Then
                            i = 0
                            Exit Do
                        End If
                    Loop Until .Øint(i) <= Diam
                    Diametre_Exterieur = .Øext(i)
                End With
            Case Mat_Tuy.PVC_Chloré 'Objet Multi Couche 2
                With New Multi_Couche
                    i = .Øext.Count
                    Do
                        i = i - 1
                        If i < 0 Then
                            i = 0
                            Exit Do
                        End If
                    Loop Until .Øint(i) <= Diam
                    Diametre_Exterieur = .Øext(i)
                End With
        End Select
        Return Diametre_Exterieur

    End Function
#End Region


End Class
