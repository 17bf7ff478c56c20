''' <summary>
''' Downloads a list of files into LocalDirectory on a background thread, one after another, and
''' raises FileDownloadSucceeded for each on the thread that called Start, so handlers may touch
''' controls. A failed download is reported in a message box on that thread, ends the run and
''' raises FileDownloadFailed there.
''' </summary>
Public Class FileDownloader

    Public Class FileInfo
        Public ReadOnly Property Path As String
        ''' <summary>The file name of the address, for example "Languages.ini".</summary>
        Public ReadOnly Property Name As String

        Public Sub New(ByVal path As String)
            Me.Path = path
            Name = path.Substring(path.LastIndexOf("/"c) + 1)
        End Sub
    End Class

    Public Event FileDownloadSucceeded(ByVal sender As Object, ByVal e As EventArgs)
    Public Event FileDownloadFailed(ByVal sender As Object, ByVal e As EventArgs)

    Public ReadOnly Property Files As New List(Of FileInfo)
    Public Property LocalDirectory As String = ""

    Private _current As Integer
    Private _busy As Boolean

    ''' <param name="supportsProgress">Kept for the callers; this downloader reports no progress.</param>
    Public Sub New(ByVal supportsProgress As Boolean)
    End Sub

    Public ReadOnly Property CurrentFile As FileInfo
        Get
            Return Files(_current)
        End Get
    End Property

    Public ReadOnly Property CanStart As Boolean
        Get
            Return Not _busy AndAlso Files.Count > 0
        End Get
    End Property

    Public Sub Start()
        If Not CanStart Then Return
        _busy = True
        _current = 0
        Dim caller As Threading.SynchronizationContext = If(Threading.SynchronizationContext.Current, New Threading.SynchronizationContext())
        Dim worker As New Threading.Thread(Sub() Download(caller)) With {.IsBackground = True}
        worker.Start()
    End Sub

    Private Sub Download(ByVal caller As Threading.SynchronizationContext)
        Try
            IO.Directory.CreateDirectory(LocalDirectory)
            Using client As New Net.WebClient()
                For index As Integer = 0 To Files.Count - 1
                    _current = index
                    client.DownloadFile(Files(index).Path, IO.Path.Combine(LocalDirectory, Files(index).Name))
                    caller.Send(Sub() RaiseEvent FileDownloadSucceeded(Me, EventArgs.Empty), Nothing)
                Next
            End Using
        Catch ex As Exception
            _busy = False
            caller.Send(Sub() Form1.ErrorMessage(ex), Nothing)
            caller.Send(Sub() RaiseEvent FileDownloadFailed(Me, EventArgs.Empty), Nothing)
        Finally
            _busy = False
        End Try
    End Sub
End Class
