''' <summary>
''' Describes one appliance by four Double values kept in private fields with defaults and exposed
''' through guarded properties. Reading a property returns the field unchanged; writing one checks
''' the sign first and throws ArgumentException for anything below zero, so a failed assignment has
''' no side effect.
''' </summary>
<Serializable()>
Public Class Lave_Linge

    Private _Q_EF As Double = 0.2 '0.2 l/s de 0 à 6 kW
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
    ''' <summary>
    ''' Q_EC defaults to the same 0.2 as Q_EF, but the two are independent fields, so changing one
    ''' leaves the other at its own value.
    ''' </summary>
    Private _Q_EC As Double = 0.2 '0.2 l/s de 0 à 2,5 kW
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
    Private _Ø_int As Double = 10 '10 mm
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
    Private _Y_app As Double = 1 '1 l
    Public Property Y_app() As Double
        Get
            Return Me._Y_app
        End Get
        Set(ByVal value As Double)
            ' Example: Y_app = 1.5 stores 1.5, while Y_app = -1 throws and Y_app still returns 1.
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Y_app = value
        End Set
    End Property

End Class
