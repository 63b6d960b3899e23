Namespace My.Resources

    ''' <summary>The program's images, read from Resources.resx.</summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("LightingConsole.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function Image(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property A() As Global.System.Drawing.Bitmap
            Get
                Return Image("A")
            End Get
        End Property

        Friend ReadOnly Property B() As Global.System.Drawing.Bitmap
            Get
                Return Image("B")
            End Get
        End Property

        Friend ReadOnly Property bubblesDn_x() As Global.System.Drawing.Bitmap
            Get
                Return Image("bubblesDn_x")
            End Get
        End Property

        Friend ReadOnly Property dwnArrow() As Global.System.Drawing.Bitmap
            Get
                Return Image("dwnArrow")
            End Get
        End Property

        Friend ReadOnly Property fade_corner() As Global.System.Drawing.Bitmap
            Get
                Return Image("fade_corner")
            End Get
        End Property

        Friend ReadOnly Property LftArrow() As Global.System.Drawing.Bitmap
            Get
                Return Image("LftArrow")
            End Get
        End Property

        Friend ReadOnly Property LightBoogie() As Global.System.Drawing.Bitmap
            Get
                Return Image("LightBoogie")
            End Get
        End Property

        Friend ReadOnly Property RtArrow() As Global.System.Drawing.Bitmap
            Get
                Return Image("RtArrow")
            End Get
        End Property

        Friend ReadOnly Property scissors() As Global.System.Drawing.Bitmap
            Get
                Return Image("scissors")
            End Get
        End Property

        Friend ReadOnly Property splash() As Global.System.Drawing.Bitmap
            Get
                Return Image("splash")
            End Get
        End Property
    End Module

End Namespace
