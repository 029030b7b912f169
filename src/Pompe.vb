''' <summary>
''' Serializable class whose only state is the private Double _PthCumul, which starts at zero.
''' </summary>
<Serializable()>
Public Class Pompe

    '=========================================================================================================
    Private _PthCumul As Double = 0
    '=========================================================================================================
End Class
