''' <summary>
''' Aggregates an outlet's fixtures: for each of sixteen fixture kinds it keeps one template object
''' holding per-unit values, plus an integer count. Callers set the counts and any template values,
''' then call Initialisation, which recomputes the cold flow, hot flow, Y sum and fixture total into
''' the backing fields. These results do not update themselves, so changing a count afterwards
''' leaves them stale until Initialisation runs again. XmlSerializer skips Q_ES, Q_EC, Ø_int, Yind
''' and Nom but writes Mat, App_nb and the templates and counts, so the sums can be rebuilt after
''' loading.
''' </summary>
<Serializable()> Public Class Exutoire

#Region "Propriétés"
    Private _nType As Integer = 1
    Private _Q_ES As Double = 0.0
    Private _Q_EC As Double = 0.0
    Private _mat As Integer = 1
    Private _Ø_int As Double = 0.01
    Private _App_nb As Integer = 1
    Private _Yind As Double = 0.0
    Private _Nom As String = String.Empty

#End Region
#Region "Accesseurs"

    ''' <summary>
    ''' Only Initialisation writes the cold-water sum here, and it stores it straight into the
    ''' field, so this setter's negative check does not apply to it.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Property Q_ES() As Double
        Get
            Return _Q_ES
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _Q_ES = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the hot-water sum from Initialisation; like Q_ES it is skipped by XmlSerializer and
    ''' reads 0 after loading until recomputed.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Property Q_EC() As Double
        Get
            Return _Q_EC
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _Q_EC = Value
        End Set
    End Property

    Property Mat() As Integer
        Get
            Return _mat
        End Get
        Set(ByVal Value As Integer)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _mat = Value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()>
    Property Ø_int() As Double
        Get
            Return _Ø_int
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _Ø_int = Value
        End Set
    End Property

    ''' <summary>
    ''' This value is serialized, yet the next Initialisation overwrites it with the count sum, so a
    ''' value set through this property does not survive that call.
    ''' </summary>
    Property App_nb() As Integer
        Get
            Return _App_nb
        End Get
        Set(ByVal Value As Integer)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _App_nb = Value
        End Set
    End Property

    <Xml.Serialization.XmlIgnore()>
    Property Yind() As Double
        Get
            Return _Yind
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _Yind = Value
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer does not persist the name, so a loaded outlet keeps its String.Empty default
    ''' unless the name is set again.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property Nom As String
        Get
            Return _Nom
        End Get
        Set(value As String)
            _Nom = value
        End Set
    End Property

    'Propriétés des sous composants
#End Region

    ''' <summary>
    ''' Each outlet starts with fresh template instances at their defaults, and all counts start at
    ''' 0, so a new outlet yields zero for every sum. Counts have no range check, and a negative
    ''' count subtracts from the totals.
    ''' </summary>
    Public Property _Baignoire As New Baignoire
    Public Property _Baignoire_Nb As Integer

    Public Property _lavabo As New Lavabo
    Public Property _lavabo_nb As Integer

    Public Property _douche As New Douche
    Public Property _douche_nb As Integer

    Public Property _lavemain As New Lavemain
    Public Property _lavemain_nb As Integer

    Public Property _WC_Reservoir As New WC_Reservoir
    Public Property _WC_Reservoir_nb As Integer

    Public Property _WC_Reservoir_coll As New WC_Reservoir_Coll
    Public Property _WC_Reservoir_coll_nb As Integer

    Public Property _Urinoir As New Urinoir
    Public Property _Urinoir_nb As Integer

    Public Property _Bidet As New Bidet
    Public Property _Bidet_nb As Integer

    Public Property _Lave_Linge As New Lave_Linge
    Public Property _Lave_Linge_nb As Integer

    Public Property _Lave_vaisselle As New Lave_Vaisselle
    Public Property _Lave_vaisselle_nb As Integer

    Public Property _Evier As New Evier
    Public Property _Evier_nb As Integer

    Public Property _Timbre_Office As New Timbre_Office
    Public Property _Timbre_Office_nb As Integer

    Public Property _Bac_a_Laver As New Bac_a_Laver
    Public Property _Bac_a_Laver_nb As Integer

    Public Property _Poste_eau As New Poste_eau
    Public Property _Poste_eau_nb As Integer

    Public Property _lavabo_Coll As New Lavabo_Collectif
    Public Property _lavabo_Coll_nb As Integer

    Public Property _Poste_eau_34 As New Poste_eau_34
    Public Property _Poste_eau_34_nb As Integer

    ''' <summary>
    ''' Each of the four steps only reads counts and templates, so their order is free; the results
    ''' go directly into the fields, bypassing the setters.
    ''' </summary>
    Public Sub Initialisation()
        _Q_ES = Q_Exu_EF()
        _Q_EC = Q_Exu_EC()
        _Yind = Y_indiv()
        _App_nb = Nbre_Appareils()
    End Sub

    ''' <summary>
    ''' For one Baignoire and two Lavabo at their defaults this gives 1*0.33 + 2*0.2 = 0.73 l/s; all
    ''' sixteen kinds are included.
    ''' </summary>
    Private Function Q_Exu_EF() As Double
        Dim Q As Double = 0

        Q = _Baignoire_Nb * _Baignoire.Q_EF + _lavabo_nb * _lavabo.Q_EF + _douche_nb * _douche.Q_EF + _lavemain_nb * _lavemain.Q_EF + _WC_Reservoir_nb * _WC_Reservoir.Q_EF + _Bidet_nb * _Bidet.Q_EF
        Q += _Lave_Linge_nb * _Lave_Linge.Q_EF + _Lave_vaisselle_nb * _Lave_vaisselle.Q_EF + _Evier_nb * _Evier.Q_EF + _WC_Reservoir_coll_nb * _WC_Reservoir_coll.Q_EF + _Urinoir_nb * _Urinoir.Q_EF
        Q += _Timbre_Office_nb * _Timbre_Office.Q_EF + _Bac_a_Laver_nb * _Bac_a_Laver.Q_EF + _Poste_eau_nb * _Poste_eau.Q_EF + _lavabo_Coll_nb * _lavabo_Coll.Q_EF + _Poste_eau_34_nb * _Poste_eau_34.Q_EF
        Return Q
    End Function

    ''' <summary>
    ''' Only thirteen kinds take part here: both WC kinds and Urinoir are left out, and the WC
    ''' template classes have no Q_EC. One Baignoire and two Lavabo still give 0.73 l/s.
    ''' </summary>
    Private Function Q_Exu_EC() As Double
        Dim Q As Double = 0

        Q = _Baignoire_Nb * _Baignoire.Q_EC + _lavabo_nb * _lavabo.Q_EC + _douche_nb * _douche.Q_EC + _lavemain_nb * _lavemain.Q_EC + _Bidet_nb * _Bidet.Q_EC
        Q += _Lave_Linge_nb * _Lave_Linge.Q_EC + _Lave_vaisselle_nb * _Lave_vaisselle.Q_EC + _Evier_nb * _Evier.Q_EC
        Q += _Timbre_Office_nb * _Timbre_Office.Q_EC + _Bac_a_Laver_nb * _Bac_a_Laver.Q_EC + _Poste_eau_nb * _Poste_eau.Q_EC + _lavabo_Coll_nb * _lavabo_Coll.Q_EC + _Poste_eau_34_nb * _Poste_eau_34.Q_EC
        Return Q
    End Function

    ''' <summary>
    ''' The same weighted sum over all sixteen kinds, using Y_app: one Baignoire (3) plus two Lavabo
    ''' (1.5 each) gives 6.
    ''' </summary>
    Private Function Y_indiv() As Double
        Dim Q As Double = 0

        Q = _Baignoire_Nb * _Baignoire.Y_app + _lavabo_nb * _lavabo.Y_app + _douche_nb * _douche.Y_app + _lavemain_nb * _lavemain.Y_app + _WC_Reservoir_nb * _WC_Reservoir.Y_app + _Bidet_nb * _Bidet.Y_app
        Q += _Lave_Linge_nb * _Lave_Linge.Y_app + _Lave_vaisselle_nb * _Lave_vaisselle.Y_app + _Evier_nb * _Evier.Y_app + _WC_Reservoir_coll_nb * _WC_Reservoir_coll.Y_app + _Urinoir_nb * _Urinoir.Y_app
        Q += _Timbre_Office_nb * _Timbre_Office.Y_app + _Bac_a_Laver_nb * _Bac_a_Laver.Y_app + _Poste_eau_nb * _Poste_eau.Y_app + _lavabo_Coll_nb * _lavabo_Coll.Y_app + _Poste_eau_34_nb * _Poste_eau_34.Y_app
        Return Q
    End Function

    ''' <summary>
    ''' A plain sum of the sixteen counts that ignores the templates; the example above gives 3.
    ''' </summary>
    Private Function Nbre_Appareils() As Integer
        Dim Q As Integer = 0

        Q = _Baignoire_Nb + _lavabo_nb + _douche_nb + _lavemain_nb + _WC_Reservoir_nb + _Bidet_nb + _Lave_Linge_nb + _Lave_vaisselle_nb + _Evier_nb + _WC_Reservoir_coll_nb + _Urinoir_nb + _Timbre_Office_nb
        Q += _Bac_a_Laver_nb + _Poste_eau_nb + _lavabo_Coll_nb + _Poste_eau_34_nb
        Return Q
    End Function

End Class
