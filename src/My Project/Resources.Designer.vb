Namespace My.Resources

    ''' <summary>
    ''' The program's resources in Resources.resx: led, the image laid over the LED text.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("LEDNews.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property led() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("led"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
