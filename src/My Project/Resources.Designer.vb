Namespace My.Resources

    ''' <summary>
    ''' Images du projet, lues dans Resources.resx (fichiers PNG du dossier Resources).
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("EF_ECS.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Image(ByVal name As String) As Global.System.Drawing.Bitmap
            Return New Global.System.Drawing.Bitmap(New Global.System.IO.MemoryStream(CType(ResourceManager.GetObject(name), Byte())))
        End Function

        Friend ReadOnly Property valider() As Global.System.Drawing.Bitmap
            Get
                Return Image("valider")
            End Get
        End Property

        Friend ReadOnly Property ARW02LT1() As Global.System.Drawing.Bitmap
            Get
                Return Image("ARW02LT1")
            End Get
        End Property

        Friend ReadOnly Property ARW02RT1() As Global.System.Drawing.Bitmap
            Get
                Return Image("ARW02RT1")
            End Get
        End Property

        Friend ReadOnly Property MISC181() As Global.System.Drawing.Bitmap
            Get
                Return Image("MISC181")
            End Get
        End Property

        Friend ReadOnly Property MISC191() As Global.System.Drawing.Bitmap
            Get
                Return Image("MISC191")
            End Get
        End Property

    End Module

End Namespace
