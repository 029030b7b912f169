''' <summary>
''' Carries four Double settings with defaults, each behind a property whose setter refuses negative
''' numbers by throwing ArgumentException with a French message. Nothing is computed here; the
''' properties simply store and return their backing fields, so any consumer reads the defaults
''' until a setter overrides them.
''' </summary>
<Serializable()>
Public Class Bidet

    ''' <summary>
    ''' With Serializable, the private field names form part of binary-serialized data, so renaming
    ''' them affects how stored objects are read back.
    ''' </summary>
    Private _Q_EF As Double = 0.2 '0.2 l/s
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
    Private _Q_EC As Double = 0.2 '0.2 l/s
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
    ''' <summary>
    ''' Ø_int returns the default of 10 until a non-negative value is assigned; assigning -10 throws
    ''' and the field keeps 10.
    ''' </summary>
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
            If Not IsNumeric(value) Then Throw New ArgumentException("La valeur n'est pas numérique.")
            If value < 0 Then Throw New ArgumentException("La valeur doit être positive.")
            Me._Y_app = value
        End Set
    End Property
End Class
