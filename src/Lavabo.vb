''' <summary>
''' Per-unit values for a Lavabo, read by Exutoire: cold and hot flow of 0.2 l/s each by default, an
''' inner diameter and a Y_app weight. Exutoire multiplies them by its Lavabo count, so two units
''' add 0.4 l/s to each flow total and 3 to the Y sum.
''' </summary>
<Serializable()> Public Class Lavabo
#Region "Propriétés"
    Private _Q_EF As Double = 0.20     'l/s
    Private _Q_EC As Double = 0.2   'l/s
    Private _Ø_int As Double = 10  'mm
    Private _Y_App As Double = 1.5   'seault
#End Region
#Region "Accesseurs"

    Property Q_EF() As Double
        Get
            Return _Q_EF
        End Get
        Set(ByVal Value As Double)
            ' A negative input raises ArgumentException before assignment and keeps the old value;
            ' 0 is allowed.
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

    ''' <summary>
    ''' None of Exutoire's sums read the diameter.
    ''' </summary>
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
    ''' Exutoire.Y_indiv reads this value weighted by the Lavabo count.
    ''' </summary>
    Property Y_app() As Double
        Get
            Return _Y_App
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _Y_App = Value
        End Set
    End Property
#End Region
End Class
