Namespace My.Resources

    ''' <summary>
    ''' The files the program writes beside the exe and the card pictures, from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("qCheck.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>The default qCheck.ini.</summary>
        Friend ReadOnly Property qCheck1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("qCheck1"), Byte())
            End Get
        End Property

        ''' <summary>The empty qCheck.DB: its header line alone.</summary>
        Friend ReadOnly Property qCheck2() As Byte()
            Get
                Return CType(ResourceManager.GetObject("qCheck2"), Byte())
            End Get
        End Property

        Friend ReadOnly Property VISA() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VISA"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MC() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MC"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Amex() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Amex"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Discover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Discover"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Microsoft_ReportViewer_WinForms() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Microsoft_ReportViewer_WinForms"), Byte())
            End Get
        End Property

        Friend ReadOnly Property Microsoft_ReportViewer_WinForms1() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Microsoft_ReportViewer_WinForms1"), Byte())
            End Get
        End Property

        Friend ReadOnly Property Microsoft_ReportViewer_ProcessingObjectModel() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Microsoft_ReportViewer_ProcessingObjectModel"), Byte())
            End Get
        End Property

        Friend ReadOnly Property Microsoft_ReportViewer_DataVisualization() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Microsoft_ReportViewer_DataVisualization"), Byte())
            End Get
        End Property

        Friend ReadOnly Property Microsoft_ReportViewer_Common() As Byte()
            Get
                Return CType(ResourceManager.GetObject("Microsoft_ReportViewer_Common"), Byte())
            End Get
        End Property
    End Module
End Namespace
