''' <summary>
''' _Nom , _Øint , _Øext des Tubes cuivre + annexe
''' </summary> 
Public Class Cuivre
 ''' <summary>
 ''' Inner diameters in metres. Each entry shares its index with Øext and Nom, so these lists must
 ''' be edited together to stay aligned. ReadOnly only stops the list from being replaced; callers
 ''' can still change its contents.
 ''' </summary>
 Public ReadOnly Property Øint As List(Of Double) = New List(Of Double) From {0.008, 0.01, 0.012, 0.013, 0.014, 0.016, 0.018, 0.02, 0.023, 0.026, 0.03, 0.034, 0.04, 0.05, 0.051, 0.06, 0.0721, 0.0849, 0.103}
 Public ReadOnly Property Øext As List(Of Double) = New List(Of Double) From {0.01, 0.012, 0.014, 0.015, 0.016, 0.018, 0.02, 0.022, 0.025, 0.028, 0.032, 0.036, 0.042, 0.052, 0.054, 0.064, 0.0761, 0.0889, 0.108}
 ''' <summary>
 ''' Each name is the outer diameter in millimetres by the wall thickness, with a decimal comma. For
 ''' example, index 14 is "54x1,5": 54 − 2×1.5 = 51 mm, which gives Øint 0.051 and Øext 0.054.
 ''' </summary>
 Public ReadOnly Property Nom As List(Of String) = New List(Of String) From {"10x1", "12x1", "14x1", "15x1", "16x1", "18x1", "20x1", "22x1", "25x1", "28x1", "32x1", "36x1", "42x1", "52x1", "54x1,5", "64x2", "76,1x2", "88,9x2", "108x2,5"}
End Class

''' <summary>
''' _Nom , _Øint , _Øext des Tubes acier galvanisés + annexe
''' </summary> 
Public Class AG
 Public ReadOnly Property Øint As List(Of Double) = New List(Of Double) From {0.0132, 0.0167, 0.0223, 0.0279, 0.0366, 0.0425, 0.0539, 0.07, 0.08, 0.1}
 Public ReadOnly Property Øext As List(Of Double) = New List(Of Double) From {0.017, 0.021, 0.027, 0.034, 0.042, 0.049, 0.06, 0.076, 0.09, 0.115}
 ''' <summary>
 ''' The second number is the outer diameter in millimetres and matches Øext (for example, "15/21"
 ''' gives 0.021). The first number does not equal Øint exactly (for "15/21", Øint is 0.0167).
 ''' </summary>
 Public ReadOnly Property Nom As List(Of String) = New List(Of String) From {"12/17", "15/21", "20/27", "26/34", "33/42", "40/49", "50/60", "70/76", "80/90", "100/115"}
End Class

 ''' <summary>
 ''' _Nom , _Øint , _Øext des Tubes PERT + annexe
 ''' </summary> 
Public Class PER
 Public ReadOnly Property Øint As List(Of Double) = New List(Of Double) From {0.0098, 0.013, 0.0162, 0.0204, 0.0262, 0.0326, 0.0408, 0.0514, 0.0614, 0.0736}
 Public ReadOnly Property Øext As List(Of Double) = New List(Of Double) From {0.012, 0.016, 0.02, 0.025, 0.032, 0.04, 0.05, 0.063, 0.075, 0.09}
 ''' <summary>
 ''' These names also give outer diameter by wall thickness. For example, "16x1,5" is 16 − 3 = 13
 ''' mm, which matches Øint 0.013 at the same index.
 ''' </summary>
 Public ReadOnly Property Nom As List(Of String) = New List(Of String) From {"12x1,1", "16x1,5", "20x1,9", "25x2,3", "32x2,9", "40x3,7", "50x4,6", "63x5,8", "75x6,8", "90x8,2"}
End Class

''' <summary>
''' _Nom , _Øint , _Øext des Tubes Multi-couches + annexe
''' </summary> 
Public Class Multi_Couche
 Public ReadOnly Property Øint As List(Of Double) = New List(Of Double) From {0.01, 0.012, 0.016, 0.02, 0.026}
 Public ReadOnly Property Øext As List(Of Double) = New List(Of Double) From {0.014, 0.016, 0.02, 0.026, 0.032}
 ''' <summary>
 ''' For "26x3", the inner diameter is 26 − 6 = 20 mm, which matches Øint 0.02.
 ''' </summary>
 Public ReadOnly Property Nom As List(Of String) = New List(Of String) From {"14x2", "16x2", "20x2", "26x3", "32x3"}
End Class

''' <summary>
''' _Nom , _Øint , _Øext des Tubes pvc cintrable + annexe
''' </summary> 
Public Class PVC_C
 Public ReadOnly Property Øint As List(Of Double) = New List(Of Double) From {0.0124, 0.0154, 0.0194, 0.0248, 0.031, 0.0388}
 Public ReadOnly Property Øext As List(Of Double) = New List(Of Double) From {0.016, 0.02, 0.025, 0.032, 0.04, 0.05}
 ''' <summary>
 ''' Each name gives the inner and outer diameters in millimetres, followed by the DN size. For
 ''' example, "12,4/16" pairs with Øint 0.0124 and Øext 0.016.
 ''' </summary>
 Public ReadOnly Property Nom As List(Of String) = New List(Of String) From {"12,4/16 DN16", "15,4/20  DN20", "19,4/25  DN25", "24,8/32  DN32", "31,0/40  DN40", "38,8/50  DN50"}
End Class

''' <summary>
''' _Nom , _Øint , _Øext des Tubes pvc + annexe
''' </summary> 
Public Class PVC
 Public ReadOnly Property Øint As List(Of Double) = New List(Of Double) From {0.069, 0.074, 0.084, 0.094, 0.1036, 0.1186, 0.133, 0.152, 0.1908, 0.2378, 0.3}
 Public ReadOnly Property Øext As List(Of Double) = New List(Of Double) From {0.075, 0.08, 0.09, 0.1, 0.11, 0.125, 0.14, 0.16, 0.2, 0.25, 0.315}
 ''' <summary>
 ''' For "Ø110x3,2", the inner diameter is 110 − 6.4 = 103.6 mm, which matches Øint 0.1036.
 ''' </summary>
 Public ReadOnly Property Nom As List(Of String) = New List(Of String) From {"Ø75x3", "Ø80x3", "Ø90x3", "Ø100x3", "Ø110x3,2", "Ø125x3,2", "Ø140x3,5", "Ø160x4", "Ø200x4,9", "Ø250x6,2", "Ø315x7,5"}
End Class
