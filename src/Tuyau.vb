''' <summary>
''' Holds the input data and computed results for one pipe section as a set of properties, most of
''' them backed by private fields that start at fixed defaults. Setters check numeric ranges and
''' throw ArgumentException with a French message, so a rejected value leaves the stored one
''' unchanged. The class has no logic of its own: flags such as Øimposée or Qimposée sit beside
''' their values without any link enforced here, and the lists of connected sections and outlets
''' start empty. The class is marked Serializable and every property here can be both read and
''' written, so it can be saved and reloaded. When it is read back through XML serialization, values
''' pass through these setters, so out-of-range data fails there too.
''' </summary>
<System.Serializable> Public Class Tuyau

#Region " Propriétés "

    ''' <summary>Données imposées</summary>
    Dim _Øimposée As Boolean = False
    ''' <summary>
    ''' Independent of Øimp: setting this flag does not change the stored value, and Øimp keeps
    ''' whatever was last assigned.
    ''' </summary>
    Public Property Øimposée As Boolean
        Get
            Return _Øimposée
        End Get
        Set(ByVal value As Boolean)
            _Øimposée = value
        End Set
    End Property
    Dim _Øimp As Double = 0
    ''' <summary>
    ''' No range check here, so zero and negative values are accepted.
    ''' </summary>
    Public Property Øimp As Double
        Get
            Return _Øimp
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Øimp = value
        End Set
    End Property

    Dim _Qimposée As Boolean = False
    ''' <summary>
    ''' Like Øimposée, this flag is stored on its own and does not reset or change Qimp.
    ''' </summary>
    Public Property Qimposée As Boolean
        Get
            Return _Qimposée
        End Get
        Set(ByVal value As Boolean)
            _Qimposée = value
        End Set
    End Property
    Dim _Qimp As Double = 0
    ''' <summary>
    ''' Like Øimp, accepts any value, negatives included.
    ''' </summary>
    Public Property Qimp As Double
        Get
            Return _Qimp
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Qimp = value
        End Set
    End Property
    Dim _mat As Integer = 1 'Aluminium
    ''' <summary>
    ''' Defaults to 1, and the setter accepts any integer, so nothing here restricts it to a known
    ''' material code.
    ''' </summary>
    Public Property Mat As Integer
        Get
            Return _mat
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _mat = value
        End Set
    End Property
    Dim _L As Double = 0.1
    ''' <summary>
    ''' Zero is allowed, and only negatives are rejected. NaN compares false against zero, so it
    ''' passes this check and is stored.
    ''' </summary>
    Public Property L As Double
        Get
            Return _L
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur ne peut pas être négative.")
            _L = value
        End Set
    End Property
    Dim _Hp As Double = 0.1
    ''' <summary>
    ''' Unlike L, this accepts negative values, so a negative Hp can be stored.
    ''' </summary>
    Public Property Hp As Double
        Get
            Return _Hp
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Hp = value
        End Set
    End Property

    ''' <summary>Pertes de charges des singularités</summary>
    Dim _PdcLoc As Double = 0
    ''' <summary>
    ''' Zero means no added loss. A negative value throws and leaves the previous value in place.
    ''' </summary>
    Public Property PdcLoc As Double
        Get
            Return _PdcLoc
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur doit être nulle ou positive.")
            _PdcLoc = Value
        End Set
    End Property

    Dim _Exutoire As Boolean = False
    ''' <summary>
    ''' Stored separately from the Exut_ lists below. Nothing here clears or fills them when this
    ''' flag changes, and nothing keeps those three lists the same length.
    ''' </summary>
    Public Property Exutoire As Boolean
        Get
            Return _Exutoire
        End Get
        Set(ByVal value As Boolean)
            _Exutoire = value
        End Set
    End Property

    ''' <summary>Indique les types d'exutoires raccordés</summary>
    Public Property Exut_Type As List(Of Integer) = New List(Of Integer)
    ''' <summary>Indique le nombre d'exutoires de même type raccordés</summary>
    Public Property Exut_nbType As List(Of Integer) = New List(Of Integer)
    ''' <summary>Indique la matière de ces exutoires raccordés</summary>
    Public Property Exut_Mat As List(Of Integer) = New List(Of Integer)

    Dim _Tete_Colonne As Boolean = False
    ''' <summary>
    ''' Plain flag with no validation and a default of False.
    ''' </summary>
    Public Property Tete_Colonne As Boolean
        Get
            Return _Tete_Colonne
        End Get
        Set(ByVal value As Boolean)
            _Tete_Colonne = value
        End Set
    End Property

    ''' <summary>
    ''' Both lists start empty rather than Nothing, so callers can Add at once. The public setter
    ''' can still replace either list, including with Nothing.
    ''' </summary>
    Public Property Tronçon_Amont As List(Of Integer) = New List(Of Integer)
    Public Property Tronçon_Aval As List(Of Integer) = New List(Of Integer)

    ''' <summary>Se base sur le premier tronçon rencontré</summary>
    Dim _Tronçon_Distrib As Integer = 0
    ''' <summary>
    ''' Defaults to 0 and accepts any integer, negatives included. No check ties it to the entries
    ''' in Tronçon_Amont or Tronçon_Aval.
    ''' </summary>
    Public Property Tronçon_Distrib As Integer
        Get
            Return _Tronçon_Distrib
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Tronçon_Distrib = value
        End Set
    End Property

    Dim _i_colonne As Integer = 0
    Public Property i_colonne As Integer
        Get
            Return _i_colonne
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            ' No range check, so any integer, including a negative one, is stored as given.
            _i_colonne = value
        End Set
    End Property

    Dim _i_collecteur As Integer = 0
    ''' <summary>
    ''' The property name differs from its field. XML serialization writes it as collecteur, while
    ''' field-based serialization under the Serializable attribute stores _i_collecteur.
    ''' </summary>
    Public Property collecteur As Integer
        Get
            Return _i_collecteur
        End Get
        Set(ByVal value As Integer)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _i_collecteur = value
        End Set
    End Property

    Dim _Appareils_Nbre As Integer = 0
    ''' <summary>
    ''' The count must be zero or more, and a negative count throws.
    ''' </summary>
    Public Property Appareils_Nbre As Integer
        Get
            Return _Appareils_Nbre
        End Get
        Set(ByVal Value As Integer)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur ne peut pas être négative.")
            _Appareils_Nbre = Value
        End Set
    End Property

    Dim _Qbrut As Double = 0
    ''' <summary>
    ''' Qbrut, Qprob and Qbcl follow the same rule: zero is accepted and negatives throw. Each is
    ''' stored on its own, and this class never derives one from another.
    ''' </summary>
    Public Property Qbrut As Double
        Get
            Return _Qbrut
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur ne peut pas être négative.")
            _Qbrut = Value
        End Set
    End Property

    Dim _Qprob As Double = 0
    Public Property Qprob As Double
        Get
            Return _Qprob
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur ne peut pas être négative.")
            _Qprob = Value
        End Set
    End Property

    Dim _Qbcl As Double = 0
    Public Property Qbcl As Double
        Get
            Return _Qbcl
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur ne peut pas être négative.")
            _Qbcl = Value
        End Set
    End Property

    ''' <summary>Valeur calculée par la méthode du cas de base</summary>
    Dim _Øint As Double = 0
    ''' <summary>
    ''' No sign check, unlike the flow values above, so a negative result can be stored.
    ''' </summary>
    Public Property Øint As Double
        Get
            Return _Øint
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Øint = Value
        End Set
    End Property

    Dim _Nom As String = String.Empty
    ''' <summary>
    ''' Starts as String.Empty, but the setter stores Nothing as given, so readers cannot rely on a
    ''' non-null name.
    ''' </summary>
    Public Property Nom As String
        Get
            Return _Nom
        End Get
        Set(ByVal Value As String)
            _Nom = Value
        End Set
    End Property

    ''' <summary>Coefficient de frottement</summary>
    Dim _Yind As Double = 0
    ''' <summary>
    ''' XmlIgnore keeps this value out of XML output, so after an XML round trip it is back to its
    ''' field default of 0. Field-based serialization under the Serializable attribute still
    ''' includes _Yind.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> Public Property Yind As Double
        Get
            Return _Yind
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _Yind = value
        End Set
    End Property
    Dim _Vlimit As Double = 1.5
    ''' <summary>
    ''' Strict check: zero is rejected as well as negatives, so a stored limit is above zero. The
    ''' one exception is NaN, which fails the comparison and is kept.
    ''' </summary>
    Public Property Vlimit As Double
        Get
            Return _Vlimit
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value <= 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _Vlimit = value
        End Set
    End Property

    ''' <summary>Epaisseur avec isolant</summary>
    Dim _Isol_ep As Double = 0.00001
    ''' <summary>
    ''' Starts at 0.00001 rather than 0, yet the setter accepts 0, so a zero thickness only arises
    ''' by explicit assignment.
    ''' </summary>
    Public Property Isol_ep As Double
        Get
            Return _Isol_ep
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _Isol_ep = Value
        End Set
    End Property
    ''' <summary>Coefficient de conduction thermique de l'isolant</summary>
    Dim _Isol_λ As Double = 0.00001
    ''' <summary>
    ''' Same small nonzero default as Isol_ep and the same rule: zero is allowed and negatives are
    ''' rejected.
    ''' </summary>
    Public Property Isol_λ As Double
        Get
            Return _Isol_λ
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _Isol_λ = Value
        End Set
    End Property
    ''' <summary>Température espace intermédiaire</summary>
    Dim _Isol_T As Double = 0.00001
    ''' <summary>
    ''' Unlike the other two insulation values, this one has no sign check, so negatives are
    ''' accepted.
    ''' </summary>
    Public Property Isol_T As Double
        Get
            Return _Isol_T
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            _Isol_T = Value
        End Set
    End Property

    ''' <summary>Puissance thermique échangée par le tuyau (sans convection supplémentaire)</summary>
    Dim _Pth As Double = 0
    Public Property Pth As Double
        Get
            Return _Pth
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            ' Despite the message text, zero is accepted, and only negative values throw.
            _Pth = Value
        End Set
    End Property
    Dim _PthCumul As Double = 0
    ''' <summary>
    ''' Held apart from Pth. This class never adds Pth into it, so it changes only when assigned
    ''' directly.
    ''' </summary>
    Public Property PthCumul As Double
        Get
            Return _PthCumul
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            _PthCumul = Value
        End Set
    End Property
    ''' <summary>
    ''' Auto-property without validation that defaults to False. Nothing here links it to Pth or
    ''' PthCumul.
    ''' </summary>
    Public Property Pth_Val_Directe As Boolean

#End Region

End Class
