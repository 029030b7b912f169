''' <summary>
''' Same shape as WC_Reservoir (cold flow, inner diameter and Y_app, with no hot flow), but its
''' default Y_app is 1.0 rather than 0.5. Exutoire weights these values by its own count, so three
''' units add 0.36 l/s to the cold sum, 3 to the Y sum and nothing to the hot sum.
''' </summary>
<Serializable()> Public Class WC_Reservoir_Coll

#Region "Propriétés"
    Private _Q_EF As Double = 0.12  'l/s
    Private _Ø_int As Double = 10  'mm
    Private _Y_App As Double = 1.0  'seault
#End Region
#Region "Accesseurs"

    Property Q_EF() As Double
        Get
            Return _Q_EF
        End Get
        Set(ByVal Value As Double)
            If Not IsNumeric(Value) Then Throw New System.ArgumentException("La valeur n'est pas numérique.")
            If Value < 0 Then Throw New System.ArgumentException("La valeur doit être positive.")
            _Q_EF = Value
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

    ''' <summary>
    ''' A negative value throws ArgumentException and the old value stays; zero is accepted.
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
