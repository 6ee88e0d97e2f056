Namespace My.Resources

    ''' <summary>
    ''' ScreenDoc's own images, read from Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ScreenDoc.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Computer_File_008() As Bitmap
            Get
                Return ResourceManager.GetObject("Computer_File_008")
            End Get
        End Property

        Friend ReadOnly Property icon_info() As Bitmap
            Get
                Return ResourceManager.GetObject("icon_info")
            End Get
        End Property

        Friend ReadOnly Property icon_settings() As Bitmap
            Get
                Return ResourceManager.GetObject("icon_settings")
            End Get
        End Property

        Friend ReadOnly Property interface_browser() As Bitmap
            Get
                Return ResourceManager.GetObject("interface_browser")
            End Get
        End Property

        Friend ReadOnly Property page_edit() As Bitmap
            Get
                Return ResourceManager.GetObject("page_edit")
            End Get
        End Property

        Friend ReadOnly Property stop_16() As Bitmap
            Get
                Return ResourceManager.GetObject("stop_16")
            End Get
        End Property
    End Module
End Namespace
