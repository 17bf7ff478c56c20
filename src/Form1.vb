<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Container for designer-created components; it can stay Nothing, which is why Dispose checks
    ''' it before disposing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A String field starts as Nothing until something assigns it, so any code that reads it must
    ''' handle a null reference as well as an empty string.
    ''' </summary>
    Private _stringToPrint As String
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these menu items; assigning a new item to one of
    ''' these fields moves the attached handlers from the old object to the new one, so replacing an
    ''' item keeps its click handling.
    ''' </summary>
    Friend WithEvents FindMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeDateMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WordWrapMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadPastebin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators only divide menu groups visually. Their numbered names do not follow menu order,
    ''' so the order in the menu comes from how items are added, not from these names.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadOnlyMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StayAboveAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FullScreenMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SnipsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunAsScriptMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsertCharacterMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchGoogleMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchCustomMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickPadSettingsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DownloadMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TalvivexOnlineMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckforupdatesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewWindowMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RunAsQuickPadMenu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Public fields of value type, so callers get and set copies, and changing a member of the
    ''' returned Point does not change the field; both start at zero until assigned.
    ''' </summary>
    Public WindowLocation As System.Drawing.Point
    Public WindowSize As System.Drawing.Size
    ''' <summary>
    ''' Dim at class level makes these private. Until they are written they hold Point.Empty,
    ''' Size.Empty and False, so applying them early would mean position (0,0) and size 0x0.
    ''' </summary>
    Dim _restoreLocation As System.Drawing.Point
    Dim _restoreSize As System.Drawing.Size
    Dim _restoreMaximized As Boolean

    ''' <summary>
    ''' The debugger steps over this method by default instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still releases its window handle and child
        ' controls even when disposing the component container throws.
        Try
            ' Components are disposed only on an explicit Dispose call. When disposing is False
            ' the call comes from finalization, and other managed objects must not be touched
            ' then. The container stays Nothing when the form holds no components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class receives the same disposing flag, so it can tell an explicit Dispose
            ' call from finalization.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
