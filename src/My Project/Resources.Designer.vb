Namespace My.Resources
    ' Typed access to My Project/Resources.resx.
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Torchlight_II_Editor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property About() As String
            Get
                Return ResourceManager.GetString("About")
            End Get
        End Property

        Friend ReadOnly Property hash() As Byte()
            Get
                Return CType(ResourceManager.GetObject("hash"), Byte())
            End Get
        End Property

        Friend ReadOnly Property dat2txt() As Byte()
            Get
                Return CType(ResourceManager.GetObject("dat2txt"), Byte())
            End Get
        End Property

        Friend ReadOnly Property txt2dat() As Byte()
            Get
                Return CType(ResourceManager.GetObject("txt2dat"), Byte())
            End Get
        End Property

        Friend ReadOnly Property transtool() As Byte()
            Get
                Return CType(ResourceManager.GetObject("transtool"), Byte())
            End Get
        End Property
    End Module
End Namespace
