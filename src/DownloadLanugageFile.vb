''' <summary>
''' A Windows form that downloads a list of available languages and fills a combo box with their
''' names. It then downloads the chosen language file into the user's application data folder and
''' makes it the active language in the settings. Load starts a local downloader for the list file,
''' and LanguageListDownloaded parses that file when it arrives. DownloadButton_Click queues the
''' selected URL on the shared _fileDownloader, and either ProgressDone or DownloadFailed then
''' handles the result. Every handler that can fail shows the exception message and stack trace,
''' titled from the active language file when one is in use.
''' </summary>
Public Class DownloadLanugageFile
    ''' <summary>
    ''' Download URLs kept parallel to SelectLanguage.Items, so combo index i maps to URL index i;
    ''' DownloadButton_Click relies on this alignment.
    ''' </summary>
    Private ReadOnly _languageUrls As New ArrayList()
    ''' <summary>
    ''' _languageEntry holds the raw entry being parsed; _languageListFile is the local path of the
    ''' downloaded list, set in Load and read in LanguageListDownloaded.
    ''' </summary>
    Dim _languageEntry, _languageListFile As String
    ''' <summary>
    ''' Kept as a field so ProgressDone can read Files(0).Name after the download, and reused on
    ''' every Download click.
    ''' </summary>
    Private ReadOnly _fileDownloader As New FileDownloader(False)

    Private Sub DownloadLanugageFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SelectLanguage.Items.Clear()
            Dim downloader As New FileDownloader(False)
            downloader.Files.Clear()
            ' Picking and downloading stay disabled until the list arrives, but Cancel stays
            ' enabled so the form can be closed while waiting.
            DownloadButton.Enabled = False
            SelectLanguage.Enabled = False
            CancelButton.Enabled = True
            PictureBox1.Enabled = False
            downloader.Files.Add(New FileDownloader.FileInfo("http://www.downloads.example/QuickPad Languages/Languages.ini"))
            downloader.LocalDirectory = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\DownloadLanguageFiles\"
            ' The full local path is built here because LanguageListDownloaded takes no arguments
            ' and reads the list through this field.
            _languageListFile = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\DownloadLanguageFiles\" & downloader.CurrentFile.Name
            ' The success handler is attached before Start, so the completion event reaches
            ' LanguageListDownloaded.
            AddHandler downloader.FileDownloadSucceeded, AddressOf LanguageListDownloaded
            ' A copy left from an earlier run is deleted first, so the parse only ever sees a
            ' freshly downloaded list.
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\DownloadLanguageFiles\" & downloader.CurrentFile.Name) Then
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\DownloadLanguageFiles\" & downloader.CurrentFile.Name)
            End If
            downloader.Start()
        Catch ex As Exception
            ' The error title comes from Messages/ErrorMessageTitle in the active language file
            ' when one is in use; otherwise the fixed title "ERROR!" is used.
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle"))
            Else
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub

    Sub LanguageListDownloaded()
        Try
            ' Both lists are cleared together so their indexes stay aligned.
            SelectLanguage.Items.Clear()
            _languageUrls.Clear()
            Dim entries() As String
            ' Each returned entry is a key=value line from the Languages section.
            entries = ReadIni.GetAllKeysInIniFileSection("Languages", _languageListFile)
            For i = 0 To entries.Length - 1
                _languageEntry = entries(i)
                ' For example, "German=de.ini" adds "German" to the combo box and "de.ini" to
                ' _languageUrls.
                Dim nameAndUrl() As String = Split(_languageEntry, "=")
                SelectLanguage.Items.Add(nameAndUrl(0))
                _languageUrls.Add(nameAndUrl(1))
            Next
            ' Preselecting the first entry gives DownloadButton_Click a valid index; if the
            ' section is empty, this line raises, the Catch reports it, and the controls stay
            ' disabled.
            SelectLanguage.SelectedIndex = 0
            DownloadButton.Enabled = True
            SelectLanguage.Enabled = True
            CancelButton.Enabled = True
            PictureBox1.Enabled = True
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle"))
            Else
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub

    Public Sub ProgressDone(ByVal sender As Object, ByVal e As EventArgs)
        Try
            CancelButton.Enabled = True
            DownloadButton.Enabled = True
            SelectLanguage.Enabled = True
            ' The location setting changes only if the downloaded file is present in
            ' LanguageFiles.
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\" & _fileDownloader.Files(0).Name) Then
                My.MySettings.Default.LanguageFileLocation = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\" & _fileDownloader.Files(0).Name
            End If
            My.MySettings.Default.UseLanguageFile = True
            ' The settings are saved and reloaded before the file is applied, so the persisted
            ' values are the ones in effect.
            My.MySettings.Default.Save()
            My.MySettings.Default.Reload()
            ' The new file is applied to the program through LoadLanguage before the form closes.
            LoadLanguage.LoadLanguageFile(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\" & _fileDownloader.Files(0).Name)
            Call Me.Close()
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle"))
            Else
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub DownloadButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadButton.Click
        Try
            ' Only the chosen file is queued, so Files(0) in ProgressDone refers to it.
            _fileDownloader.Files.Clear()
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\") Then
                ' Emptying LanguageFiles leaves only the newly chosen language in that folder.
                My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            _fileDownloader.Files.Add(New FileDownloader.FileInfo(_languageUrls(SelectLanguage.SelectedIndex).ToString()))
            ' Removing before adding keeps repeated clicks from attaching ProgressDone more than
            ' once, because RemoveHandler does nothing when the handler is not attached.
            RemoveHandler _fileDownloader.FileDownloadSucceeded, AddressOf ProgressDone
            AddHandler _fileDownloader.FileDownloadSucceeded, AddressOf ProgressDone
            ' The same remove-then-add pattern keeps DownloadFailed attached exactly once.
            RemoveHandler _fileDownloader.FileDownloadFailed, AddressOf DownloadFailed
            AddHandler _fileDownloader.FileDownloadFailed, AddressOf DownloadFailed
            _fileDownloader.LocalDirectory = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\"
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\") Then
                My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            ' If the downloader cannot start, nothing is queued and the controls remain enabled.
            If _fileDownloader.CanStart = True Then

                If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\") Then
                    My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\QuickPad\LanguageFiles\", FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                _fileDownloader.Start()
                ' Everything, including Cancel, stays disabled during the download until
                ' ProgressDone or DownloadFailed re-enables it.
                DownloadButton.Enabled = False
                SelectLanguage.Enabled = False
                CancelButton.Enabled = False
            End If
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle"))
            Else
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The downloader has shown the error; the language can be chosen and downloaded again.
    ''' </summary>
    Sub DownloadFailed(ByVal sender As Object, ByVal e As EventArgs)
        DownloadButton.Enabled = True
        SelectLanguage.Enabled = True
        CancelButton.Enabled = True
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Try
            ' Closing from inside the Try means any error raised while the form shuts down is
            ' reported by the same message box.
            Call Me.Close()
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle"))
            Else
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox3.Click
        Try
            ' This image acts as a second Cancel button, so both close through CancelButton_Click.
            CancelButton.PerformClick()
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle"))
            Else
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        Try
            ' PerformClick only raises Click while DownloadButton is enabled, so this image
            ' follows the same enabled state as the button.
            Call DownloadButton.PerformClick()
        Catch ex As Exception
            If My.MySettings.Default.UseLanguageFile = True Then
                INIControl.INIControl.SelectINI(My.MySettings.Default.LanguageFileLocation)
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, INIControl.INIControl.ReadINI("Messages", "ErrorMessageTitle"))
            Else
                MsgBox(ex.Message & vbNewLine & ex.StackTrace, vbExclamation, "ERROR!")
            End If
        End Try
    End Sub

End Class
