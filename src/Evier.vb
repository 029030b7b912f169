''' <summary>
''' Stores four fixture figures as Doubles with defaults, read and written through properties. The
''' setters share one rule: any value below zero throws ArgumentException and the old value stays,
''' so negative input never reaches the fields through these setters.
''' </summary>
<Serializable()>
Public Class Evier

    Private _Q_EF As Double = 0.2 '0.2 l/s de 0 à 4 kW
    Public Property Q_EF() As Double
        Get
            Return Me._Q_EF
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            ' Because the test is strictly less than zero, an input of 0 is accepted and stored,
            ' which zeroes that figure.
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Q_EF = value
        End Set
    End Property
    Private _Q_EC As Double = 0.2 '0.2 l/s de 0 à 4 kW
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
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Ø_int = value
        End Set
    End Property
    ''' <summary>
    ''' Y_app starts at 2.5, the same default as in Bac_a_Laver and Timbre_Office.
    ''' </summary>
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
