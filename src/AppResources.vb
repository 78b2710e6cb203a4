''' <summary>
''' The program's images and icons. The image files are not in the source, so each one is a blank
''' placeholder of its size.
''' </summary>
Friend Module AppResources

    Private Function Blank(ByVal size As Integer) As Bitmap
        Return New Bitmap(size, size)
    End Function

    Friend Function CoolbarzMini() As Bitmap
        Return Blank(16)
    End Function

    Friend Function CoolbarzLarge() As Bitmap
        Return Blank(32)
    End Function

    ''' <summary>
    ''' The window icon.
    ''' </summary>
    Friend Function WindowIcon() As Icon
        Return Icon.FromHandle(Blank(32).GetHicon())
    End Function

    ''' <summary>
    ''' The tray icon's image.
    ''' </summary>
    Friend ReadOnly Property TrayImage As Bitmap
        Get
            Return Blank(16)
        End Get
    End Property

    Friend ReadOnly Property DefaultIcon As Bitmap
        Get
            Return Blank(16)
        End Get
    End Property

    Friend ReadOnly Property arrow_double_down_sm As Bitmap
        Get
            Return Blank(16)
        End Get
    End Property

    Friend ReadOnly Property arrow_double_up_sm As Bitmap
        Get
            Return Blank(16)
        End Get
    End Property

    Friend ReadOnly Property arrow_down_sm As Bitmap
        Get
            Return Blank(16)
        End Get
    End Property

    Friend ReadOnly Property arrow_up_sm As Bitmap
        Get
            Return Blank(16)
        End Get
    End Property

    Friend ReadOnly Property cross_sm As Bitmap
        Get
            Return Blank(16)
        End Get
    End Property

    Friend ReadOnly Property information_sm As Bitmap
        Get
            Return Blank(16)
        End Get
    End Property

End Module
