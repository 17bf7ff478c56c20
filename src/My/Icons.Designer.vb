Option Strict On
Option Explicit On

Namespace My.Resources

    ' The tool bar and menu images. The original art is missing: every entry is the blank
    ' placeholder Resources\Blank.png.
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Class Icons

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("QuickPad.Icons", GetType(Icons).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property About() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("About", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property AboveAll() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AboveAll", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Calendar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Calendar", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckForUpdates() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CheckForUpdates", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Copy() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copy", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Cut() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cut", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Download() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Download", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Export() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Export", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property FindReplace() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FindReplace", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Font() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Font", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property FullScreenMax() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FullScreenMax", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property InsertSymbol() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("InsertSymbol", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property NewDocument() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewDocument", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property NewWindow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NewWindow", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenDocument() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenDocument", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Options() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Options", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Paste() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Paste", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Print() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Print", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintPreview() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrintPreview", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintSetup() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrintSetup", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveAs() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SaveAs", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveDocument() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SaveDocument", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Search() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property SearchGoogle() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SearchGoogle", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property SelectAll() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SelectAll", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property StartScreen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("StartScreen", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property TalvivexOnline() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TalvivexOnline", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Undo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Undo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Upload() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Upload", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property _Exit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Exit", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property _ReadOnly() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_ReadOnly", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
