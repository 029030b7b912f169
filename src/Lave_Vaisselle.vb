''' <summary>
''' Groups four Double figures for an appliance, each with a default and a property whose setter
''' rejects negative numbers by throwing ArgumentException. The class performs no calculation; it
''' only keeps values for other code to read, and the Serializable attribute lets an instance be
''' saved together with its private fields.
''' </summary>
<Serializable()>
Public Class Lave_Vaisselle

    ''' <summary>
    ''' 0.1 is the starting value for both Q_EF and Q_EC in this class, lower than the 0.2 used by
    ''' Lave_Linge.
    ''' </summary>
    Private _Q_EF As Double = 0.1 '0,1 l/s de 0 à 10 kW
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
    Private _Q_EC As Double = 0.1 '0,1 l/s de 0 à 10 kW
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
            ' The guard runs before any assignment, so an exception leaves _Ø_int at its earlier
            ' value.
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
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Y_app = value
        End Set
    End Property

End Class
