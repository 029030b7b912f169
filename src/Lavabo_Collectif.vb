''' <summary>
''' Keeps four Double figures with small defaults, each accessible through a property that validates
''' on write. A negative assignment throws ArgumentException and the backing field is left as it
''' was.
''' </summary>
<Serializable()>
Public Class Lavabo_Collectif

    ''' <summary>
    ''' The backing field for Q_EF is named _Q_EF1, not _Q_EF; under binary serialization the field
    ''' name, not the property name, identifies the stored value, so renaming it changes how saved
    ''' objects load.
    ''' </summary>
    Private _Q_EF1 As Double = 0.05 '0.05 l/s
    Public Property Q_EF() As Double
        Get
            Return Me._Q_EF1
        End Get
        Set(ByVal value As Double)
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Q_EF1 = value
        End Set
    End Property
    Private _Q_EC As Double = 0.05 '0.05 l/s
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
    ''' <summary>
    ''' _Y_App is capitalized differently from its property Y_app; both names are referenced only
    ''' inside this class.
    ''' </summary>
    Private _Y_App As Double = 1 '1 l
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
