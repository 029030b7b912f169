''' <summary>
''' Holds the per-unit values Exutoire reads for a Baignoire: cold and hot flow, inner diameter and
''' a Y_app weight. Exutoire multiplies each value by its Baignoire count, so one unit with the
''' defaults adds 0.33 l/s to both flow sums and 3 to the Y sum.
''' </summary>
Public Class Baignoire
#Region "Propriétés"
    ''' <summary>
    ''' These defaults hold until a setter replaces them; each new Exutoire creates its own
    ''' Baignoire, so editing one instance does not affect another.
    ''' </summary>
    Private _Q_EF As Double = 0.33   'l/s
    Private _Q_EC As Double = 0.33   'l/s
    Private _Ø_int As Double = 13   'mm
    Private _Y_app As Double = 3  'QE de chute ou QE de surface
#End Region
#Region "Accesseurs"

    Property Q_EF() As Double
        Get
            Return _Q_EF
        End Get
        Set(ByVal Value As Double)
            ' A negative value throws ArgumentException before the field is written, so the
            ' previous value stays; zero is accepted.
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _Q_EF = Value
        End Set
    End Property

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

    Property Y_app() As Double
        Get
            Return _Y_app
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _Y_app = Value
        End Set
    End Property
#End Region

End Class
