''' <summary>
''' Holds four Double figures with defaults behind read/write properties, each setter rejecting
''' input below zero with ArgumentException. Instances are marked Serializable, so their private
''' fields travel with the object when it is serialized.
''' </summary>
<Serializable()>
Public Class Poste_eau

    ''' <summary>
    ''' Q_EF and Q_EC both start at 0.33, matching the defaults in Bac_a_Laver.
    ''' </summary>
    Private _Q_EF As Double = 0.33 '0.33 l/s
    Public Property Q_EF() As Double
        Get
            Return Me._Q_EF
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Q_EF = value
        End Set
    End Property
    Private _Q_EC As Double = 0.33 '0.33 l/s
    Public Property Q_EC() As Double
        Get
            Return Me._Q_EC
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Q_EC = value
        End Set
    End Property
    Private _Ø_int As Double = 12 '12 mm
    Public Property Ø_int() As Double
        Get
            Return Me._Ø_int
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            ' A negative Ø_int such as -12 throws and the field keeps 12; 0 is allowed and stored.
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Ø_int = value
        End Set
    End Property
    ''' <summary>
    ''' Y_app defaults to 2, between the 2.5 of Bac_a_Laver and the 1 of Bidet.
    ''' </summary>
    Private _Y_app As Double = 2 '2 l
    Public Property Y_app() As Double
        Get
            Return Me._Y_app
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Y_app = value
        End Set
    End Property

End Class
