''' <summary>
''' Holds three Double figures, Q_EF, Ø_int and Y_app, with defaults and guarded setters; unlike the
''' other classes here that have Q_EF, it has no Q_EC property. Each setter throws ArgumentException
''' for a value below zero and otherwise stores it.
''' </summary>
<Serializable()>
Public Class Urinoir


    Private _Q_EF As Double = 0.15 '0.15 l/s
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
    ''' <summary>
    ''' Y_app starts at 0.5, the smallest Y_app default in this document; the backing field is
    ''' spelled _Y_App.
    ''' </summary>
    Private _Y_App As Double = 0.5 '0.5 l
    Public Property Y_app() As Double
        Get
            Return Me._Y_App
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Y_App = value
        End Set
    End Property
End Class
