''' <summary>
''' Holds four adjustable numeric figures for one fixture, each a Double with a default set at
''' construction and exposed through a read/write property. Every setter applies the same guard:
''' negative input raises ArgumentException and leaves the stored value untouched, while zero and
''' positive values are stored as given. The Serializable attribute lets the object be serialized
''' together with its private fields.
''' </summary>
<Serializable()>
Public Class Bac_a_Laver

    Private _Q_EF As Double = 0.33 '0,33 l/s
    Public Property Q_EF() As Double
        Get
            Return Me._Q_EF
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            ' A value such as -0.1 throws here before the assignment below, so the field keeps its
            ' previous value; 0 passes and is stored.
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Q_EF = value
        End Set
    End Property
    Private _Q_EC As Double = 0.33 '0,33 l/s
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
    Private _Ø_int As Double = 13 '13 mm
    Public Property Ø_int() As Double
        Get
            Return Me._Ø_int
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Ø_int = value
        End Set
    End Property
    Private _Y_app As Double = 2.5 '2,5 l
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
