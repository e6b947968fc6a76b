Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("BeziqueVIII.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property NT() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NT"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back3"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back4() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back4"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back5() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back5"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Back6() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Back6"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tref() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tref"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property diamond() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("diamond"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property heart() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("heart"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property spade() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("spade"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnNewGame() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnNewGame"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnOptions() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnOptions"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnExit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnExit"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BtnHelp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BtnHelp"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DJ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DJ"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SQ() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SQ"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Shuffle() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Shuffle")
            End Get
        End Property

        Friend ReadOnly Property CardSlide() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("CardSlide")
            End Get
        End Property

        Friend ReadOnly Property CardDown() As Global.System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("CardDown")
            End Get
        End Property
    End Module
End Namespace
