Namespace My.Resources
    ''' <summary>
    ''' The images the forms use, from My Project/Resources.resx (blank placeholders).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private _ResourceManager As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If _ResourceManager Is Nothing Then _ResourceManager = New Global.System.Resources.ResourceManager("MelmeRia.Resources", GetType(Resources).Assembly)
                Return _ResourceManager
            End Get
        End Property

        Friend ReadOnly Property AccessRights() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AccessRights"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AddNew() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AddNew"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Application() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Application"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Attachment() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Attachment"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CSVExport() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CSVExport"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Calculator() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Calculator"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ChatIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ChatIcon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ClassCode() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ClassCode"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copy"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DatabaseScript() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DatabaseScript"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Excel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExitIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ExitIcon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Find() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Find"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GUIDs() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GUIDs"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property IDCard() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("IDCard"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Messenger() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Messenger"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NavigateDown() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NavigateDown"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NavigateUp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NavigateUp"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Print"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Query() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Query"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Question() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Question"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Receipt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Receipt"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Remove() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Remove"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ReportDesigner() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ReportDesigner"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ReturnIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ReturnIcon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SelectIcon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SelectIcon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SerialNumber() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SerialNumber"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Skin02() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Skin02"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Update() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Update"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UserAdd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("UserAdd"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UserRights() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("UserRights"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VisualStudio() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VisualStudio"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WZFIND() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WZFIND"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WZSAVE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("WZSAVE"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Warning() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Warning"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _ENUM() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Enum"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property email() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("email"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property note() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("note"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property package() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("package"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
