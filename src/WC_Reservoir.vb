''' <summary>
''' Per-unit values for a WC_Reservoir: a cold flow, an inner diameter and a Y_app weight, with no
''' hot-water property. Exutoire therefore counts it in its cold flow, Y sum and fixture total but
''' leaves it out of the hot sum, so two units add 0.24 l/s cold and 1 to Y.
''' </summary>
<Serializable()> Public Class WC_Reservoir

#Region "Propriétés"
    Private _Q_EF As Double = 0.12  'l/s
    Private _Ø_int As Double = 10  'mm
    Private _Y_App As Double = 0.5  'seault
#End Region
#Region "Accesseurs"

    Property Q_EF() As Double
        Get
            Return _Q_EF
        End Get
        Set(ByVal Value As Double)
            ' A negative value throws ArgumentException before the field changes; zero is kept.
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
