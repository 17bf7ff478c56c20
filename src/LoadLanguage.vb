Imports INIControl.INIControl
''' <summary>
''' Copies strings from an INI language file onto the controls of the editor's forms and can reset
''' the saved settings. Every change goes to the My.Forms default instances.
''' </summary>
Public Class LoadLanguage
    ''' <summary>
    ''' Applies the language file to every form, but only when UseLanguageFile is True. With no
    ''' argument it reads the saved LanguageFileLocation; with a path it reads that file instead. A
    ''' missing file in either case shows a warning and turns the language file off, unless the
    ''' saved file still exists. Both branches and ReloadLanguage repeat the same control list, so a
    ''' newly translated control needs a line in all three.
    ''' </summary>
    Public Shared Sub LoadLanguageFile(Optional ByVal LoadFile As String = "")
        ' Any exception ends the load and goes on to the caller, which shows it. A load that fails
        ' partway leaves the controls before the failure translated and the rest as they were.
        Try
            ' When the flag is False nothing is touched, and every control keeps whatever text it
            ' last had.
            If My.MySettings.Default.UseLanguageFile = True Then
                ' Comparing a String to Nothing with = in Visual Basic treats Nothing as an empty
                ' string. Both the default "" and an explicit Nothing take this branch, which
                ' loads the file saved in LanguageFileLocation.
                If LoadFile = Nothing Then
                    ' FileExists is False for an empty path. A True flag with an empty saved
                    ' location therefore ends in the warning below, not in a read.
                    If My.Computer.FileSystem.FileExists(My.MySettings.Default.LanguageFileLocation) = True Then
                        ' None of the ReadINI calls below names a file, so this selection decides
                        ' what they all read. It has to come before them.
                        SelectINI(My.MySettings.Default.LanguageFileLocation)
                        ' Unlike the LoadFile branch, this branch never sets the main window
                        ' title.
                        My.Forms.Form1.Modifiedtext.Text = ReadINI("Messages", "Modified", "", 1024)
                        ' Modifiedtext and WordsLabel take the text exactly as read, with no
                        ' String.Format, so braces in the Modified or Words keys appear literally
                        ' on Form1.
                        My.Forms.Form1.WordsLabel.Text = ReadINI("Messages", "Words", "", 1024)
                        ' Only this branch sets the open and save dialog titles. The LoadFile
                        ' branch and ReloadLanguage leave them unchanged.
                        My.Forms.Form1.OpenFileDialog1.Title = ReadINI("Messages", "Open", "", 1024)
                        My.Forms.Form1.SaveFileDialog1.Title = ReadINI("Messages", "SaveAs", "", 1024)

                        ' Every ReadINI call names a section first and a key second, and always
                        ' passes the same "" and 1024. Fourteen sections are used: Messages, File,
                        ' Edit, Format, View, Snips, Options, Help, SettingsDialog,
                        ' EncodingDialog, AboutDialog, FindDialog, DownloadLanguage and Upload. A
                        ' language file has to group its keys under these names. A change to the
                        ' last two arguments has to be made on every line of all three lists.
                        My.Forms.Form1.FileMenu.Text = ReadINI("File", "FileMenu", "", 1024)
                        ' A menu entry and its matching item read the same key, so one translation
                        ' covers both. The Open, Save, SaveAs, Print, Undo, Cut, Copy, Paste, Find
                        ' and FullScreen pairs follow the same rule.
                        My.Forms.Form1.NewItem.Text = ReadINI("File", "NewMenu", "", 1024)
                        My.Forms.Form1.NewMenu.Text = ReadINI("File", "NewMenu", "", 1024)
                        My.Forms.Form1.OpenMenu.Text = ReadINI("File", "OpenMenu", "", 1024)
                        My.Forms.Form1.OpenItem.Text = ReadINI("File", "OpenMenu", "", 1024)
                        My.Forms.Form1.SaveMenu.Text = ReadINI("File", "SaveMenu", "", 1024)
                        My.Forms.Form1.SaveItem.Text = ReadINI("File", "SaveMenu", "", 1024)
                        My.Forms.Form1.SaveAsMenu.Text = ReadINI("File", "SaveAsMenu", "", 1024)
                        My.Forms.Form1.SaveAsItem.Text = ReadINI("File", "SaveAsMenu", "", 1024)
                        ' ExportMenu, PageMenu, PrintPreviewMenu, ExitMenu, OpenStartScreenMenu
                        ' and NewWindowMenu have no Item twin, so each of their keys is read once
                        ' per load, while each paired key is read twice.
                        My.Forms.Form1.ExportMenu.Text = ReadINI("File", "ExportMenu", "", 1024)
                        My.Forms.Form1.PageMenu.Text = ReadINI("File", "PageMenu", "", 1024)
                        My.Forms.Form1.PrintPreviewMenu.Text = ReadINI("File", "PrintPreviewMenu", "", 1024)
                        My.Forms.Form1.PrintMenu.Text = ReadINI("File", "PrintMenu", "", 1024)
                        My.Forms.Form1.PrintItem.Text = ReadINI("File", "PrintMenu", "", 1024)
                        My.Forms.Form1.ExitMenu.Text = ReadINI("File", "ExitMenu", "", 1024)
                        My.Forms.Form1.OpenStartScreenMenu.Text = ReadINI("File", "OpenStartScreenMenu", "", 1024)
                        My.Forms.Form1.NewWindowMenu.Text = ReadINI("File", "NewWindowMenu", "", 1024)

                        ' In the Edit section, DeleteMenu, GoToMenu, SelectAllMenu and
                        ' TimeDateMenu have no Item twin. Undo, Cut, Copy, Paste and Find each
                        ' feed both a menu entry and an item.
                        My.Forms.Form1.EditMenu.Text = ReadINI("Edit", "EditMenu", "", 1024)
                        My.Forms.Form1.UndoMenu.Text = ReadINI("Edit", "UndoMenu", "", 1024)
                        My.Forms.Form1.UndoItem.Text = ReadINI("Edit", "UndoMenu", "", 1024)
                        My.Forms.Form1.CutMenu.Text = ReadINI("Edit", "CutMenu", "", 1024)
                        My.Forms.Form1.CutItem.Text = ReadINI("Edit", "CutMenu", "", 1024)
                        My.Forms.Form1.CopyMenu.Text = ReadINI("Edit", "CopyMenu", "", 1024)
                        My.Forms.Form1.CopyItem.Text = ReadINI("Edit", "CopyMenu", "", 1024)
                        My.Forms.Form1.PasteMenu.Text = ReadINI("Edit", "PasteMenu", "", 1024)
                        My.Forms.Form1.PasteItem.Text = ReadINI("Edit", "PasteMenu", "", 1024)
                        My.Forms.Form1.DeleteMenu.Text = ReadINI("Edit", "DeleteMenu", "", 1024)
                        ' Key names do not always match control names. FindMenu and FindItem read
                        ' FindReplaceMenu, DownloadMenu reads DownloadLanguage, ChkBox reads
                        ' RememberEncoding, and ButtonNext reads ButtonFind. A language file has
                        ' to use the key names.
                        My.Forms.Form1.FindMenu.Text = ReadINI("Edit", "FindReplaceMenu", "", 1024)
                        My.Forms.Form1.FindItem.Text = ReadINI("Edit", "FindReplaceMenu", "", 1024)
                        My.Forms.Form1.GoToMenu.Text = ReadINI("Edit", "GoToMenu", "", 1024)
                        My.Forms.Form1.SelectAllMenu.Text = ReadINI("Edit", "SelectAllMenu", "", 1024)
                        My.Forms.Form1.TimeDateMenu.Text = ReadINI("Edit", "TimeDateMenu", "", 1024)

                        My.Forms.Form1.FormatMenu.Text = ReadINI("Format", "FormatMenu", "", 1024)
                        My.Forms.Form1.WordWrapMenu.Text = ReadINI("Format", "WordWrapMenu", "", 1024)
                        My.Forms.Form1.FontMenu.Text = ReadINI("Format", "FontMenu", "", 1024)

                        ' Here ViewMenu is set before its entries, while the LoadFile branch and
                        ' ReloadLanguage set StayAboveAll and ReadOnlyMenu first. Each assignment
                        ' stands alone, so the order only decides which controls a failed load has
                        ' reached. ReadOnlyMenu reads the shorter key ReadOnly.
                        My.Forms.Form1.ViewMenu.Text = ReadINI("View", "ViewMenu", "", 1024)
                        My.Forms.Form1.StatusBarMenu.Text = ReadINI("View", "StatusBarMenu", "", 1024)
                        My.Forms.Form1.FullScreenItem.Text = ReadINI("View", "FullScreen", "", 1024)
                        My.Forms.Form1.StayAboveAll.Text = ReadINI("View", "StayAboveAll", "", 1024)
                        My.Forms.Form1.ReadOnlyMenu.Text = ReadINI("View", "ReadOnly", "", 1024)
                        My.Forms.Form1.FullScreenMenu.Text = ReadINI("View", "FullScreen", "", 1024)

                        ' Snips and Options keys carry the same names as their controls.
                        ' DownloadMenu, named above, is the only exception in these two groups.
                        My.Forms.Form1.SnipsMenu.Text = ReadINI("Snips", "SnipsMenu", "", 1024)
                        My.Forms.Form1.RunAsScriptMenu.Text = ReadINI("Snips", "RunAsScriptMenu", "", 1024)
                        My.Forms.Form1.InsertCharacterMenu.Text = ReadINI("Snips", "InsertCharacterMenu", "", 1024)
                        My.Forms.Form1.SearchGoogleMenu.Text = ReadINI("Snips", "SearchGoogleMenu", "", 1024)
                        My.Forms.Form1.RunAsQuickPadMenu.Text = ReadINI("Snips", "RunAsQuickPadMenu", "", 1024)

                        My.Forms.Form1.OptionsMenu.Text = ReadINI("Options", "OptionsMenu", "", 1024)
                        My.Forms.Form1.QuickPadSettingsMenu.Text = ReadINI("Options", "QuickPadSettingsMenu", "", 1024)
                        My.Forms.Form1.DownloadMenu.Text = ReadINI("Options", "DownloadLanguage", "", 1024)


                        My.Forms.Form1.HelpMenu.Text = ReadINI("Help", "HelpMenu", "", 1024)
                        Try
                            ' {0} in the translated text is replaced by the product name. Example:
                            ' "About {0}" becomes "About QuickPad". A text with no placeholder is
                            ' shown as it stands.
                            My.Forms.Form1.AboutMenu.Text = String.Format(ReadINI("Help", "AboutMenu", "", 1024), "QuickPad")
                        Catch ex As Exception
                            ' Example: "About {1}" has no value for index 1, so the Format call
                            ' above throws FormatException, and this line shows "About {1}"
                            ' exactly as written. A stray single brace such as "About {" takes the
                            ' same path.
                            My.Forms.Form1.AboutMenu.Text = ReadINI("Help", "AboutMenu", "", 1024)
                        End Try

                        ' CheckforupdatesMenu and TalvivexOnlineMenu are plain reads like
                        ' HelpMenu. In the Help group only AboutMenu gets the product name, so a
                        ' {0} in these two keys is shown literally.
                        My.Forms.Form1.CheckforupdatesMenu.Text = ReadINI("Help", "CheckforupdatesMenu", "", 1024)
                        My.Forms.Form1.TalvivexOnlineMenu.Text = ReadINI("Help", "TalvivexOnlineMenu", "", 1024)
                        ' My.Forms hands back each form's default instance and creates it when
                        ' none exists or the old one was disposed, so these lines can build
                        ' Settings, ChooseEncoding and the other dialogs just to set their text. A
                        ' dialog opened with New gets none of these translations.
                        My.Forms.Settings.BackcolorLabel.Text = ReadINI("SettingsDialog", "BackcolorLabel", "", 1024)
                        My.Forms.Settings.TextcolorLabel.Text = ReadINI("SettingsDialog", "TextcolorLabel", "", 1024)
                        My.Forms.Settings.FontLabel.Text = ReadINI("SettingsDialog", "FontLabel", "", 1024)
                        ' GroupBoxPreview reads the ExamplePreview key. The ExamplePreview control
                        ' on the next line reads BackcolorLabel, the same key as the first
                        ' Settings line, so those two controls show the same text.
                        My.Forms.Settings.GroupBoxPreview.Text = ReadINI("SettingsDialog", "ExamplePreview", "", 1024)
                        My.Forms.Settings.ExamplePreview.Text = ReadINI("SettingsDialog", "BackcolorLabel", "", 1024)
                        My.Forms.Settings.TabPage1.Text = ReadINI("SettingsDialog", "TabPage1", "", 1024)
                        My.Forms.Settings.TabPage2.Text = ReadINI("SettingsDialog", "TabPage2", "", 1024)
                        My.Forms.Settings.LanguageFileLabel.Text = ReadINI("SettingsDialog", "LanguageFileLabel", "", 1024)
                        My.Forms.Settings.DownloadLanguageLabel.Text = ReadINI("SettingsDialog", "DownloadLanguageLabel", "", 1024)
                        My.Forms.Settings.ChkBox.Text = ReadINI("SettingsDialog", "RememberEncoding", "", 1024)
                        My.Forms.Settings.ClearButton.Text = ReadINI("SettingsDialog", "ClearButton", "", 1024)
                        My.Forms.Settings.ChangeButton.Text = ReadINI("SettingsDialog", "ChangeButton", "", 1024)
                        My.Forms.Settings.ResetButton.Text = ReadINI("SettingsDialog", "ResetButton", "", 1024)
                        My.Forms.Settings.CloseButton.Text = ReadINI("SettingsDialog", "CloseButton", "", 1024)
                        My.Forms.Settings.SaveButton.Text = ReadINI("SettingsDialog", "SaveButton", "", 1024)
                        ' Five dialog titles read a key named Title, one in each of
                        ' SettingsDialog, EncodingDialog, AboutDialog, FindDialog and
                        ' DownloadLanguage. The section keeps these keys apart, so each dialog can
                        ' have its own title. The UploadPasteBin title uses UploadText instead.
                        My.Forms.Settings.Text = ReadINI("SettingsDialog", "Title", "", 1024)
                        ' RecommendLabel reads RecommendedLabel, another key whose name differs
                        ' from its control. EncodingLabel, RememberCheckbox and SaveButton read
                        ' keys that match their names.
                        My.Forms.ChooseEncoding.RecommendLabel.Text = ReadINI("EncodingDialog", "RecommendedLabel", "", 1024)
                        My.Forms.ChooseEncoding.EncodingLabel.Text = ReadINI("EncodingDialog", "EncodingLabel", "", 1024)
                        My.Forms.ChooseEncoding.RememberCheckbox.Text = ReadINI("EncodingDialog", "RememberCheckbox", "", 1024)
                        My.Forms.ChooseEncoding.SaveButton.Text = ReadINI("EncodingDialog", "SaveButton", "", 1024)
                        My.Forms.ChooseEncoding.Text = ReadINI("EncodingDialog", "Title", "", 1024)
                        ' The About form's title and labels are plain reads with no product name
                        ' filled in. A {0} in any AboutDialog key shows as it stands, unlike the
                        ' AboutMenu key in the Help section.
                        My.Forms.About.Text = ReadINI("AboutDialog", "Title", "", 1024)
                        My.Forms.About.AboutLabel.Text = ReadINI("AboutDialog", "AboutLabel", "", 1024)
                        My.Forms.About.VersionLabel.Text = ReadINI("AboutDialog", "VersionLabel", "", 1024)
                        My.Forms.About.PublisherLabel.Text = ReadINI("AboutDialog", "PublisherLabel", "", 1024)
                        My.Forms.About.BuildCountLabel.Text = ReadINI("AboutDialog", "BuildCountLabel", "", 1024)
                        My.Forms.About.CloseButton.Text = ReadINI("AboutDialog", "CloseButton", "", 1024)
                        My.Forms.About.CheckforupdatesButton.Text = ReadINI("AboutDialog", "CheckforupdatesButton", "", 1024)
                        My.Forms.findReplaceForm.ButtonNext.Text = ReadINI("FindDialog", "ButtonFind", "", 1024)
                        My.Forms.findReplaceForm.ButtonReplace.Text = ReadINI("FindDialog", "ButtonReplace", "", 1024)
                        My.Forms.findReplaceForm.ButtonReplaceAll.Text = ReadINI("FindDialog", "ButtonReplaceAll", "", 1024)
                        My.Forms.findReplaceForm.MatchCaseCheckbox.Text = ReadINI("FindDialog", "MatchCaseCheckbox", "", 1024)
                        My.Forms.findReplaceForm.ReplaceWithLabel.Text = ReadINI("FindDialog", "ReplaceWithLabel", "", 1024)
                        My.Forms.findReplaceForm.FindWhatLabel.Text = ReadINI("FindDialog", "FindWhatLabel", "", 1024)
                        My.Forms.findReplaceForm.Text = ReadINI("FindDialog", "Title", "", 1024)
                        My.Forms.findReplaceForm.ButtonCancel.Text = ReadINI("FindDialog", "ButtonCancel", "", 1024)
                        ' The word DownloadLanguage is used in two places. It is the Options key
                        ' for the menu entry on Form1, and it is the section read here for the
                        ' DownloadLanugageFile dialog, so a complete language file needs both.
                        My.Forms.DownloadLanugageFile.ChooseLabel.Text = ReadINI("DownloadLanguage", "ChooseLabel", "", 1024)
                        My.Forms.DownloadLanugageFile.Text = ReadINI("DownloadLanguage", "Title", "", 1024)
                        ' CancelButton and DownloadButton read ButtonCancel and ButtonDownload,
                        ' with the word order reversed. FindDialog has its own ButtonCancel key.
                        ' Because the sections differ, each dialog can word its cancel button
                        ' differently.
                        My.Forms.DownloadLanugageFile.CancelButton.Text = ReadINI("DownloadLanguage", "ButtonCancel", "", 1024)
                        My.Forms.DownloadLanugageFile.DownloadButton.Text = ReadINI("DownloadLanguage", "ButtonDownload", "", 1024)
                        ' UploadMenu and UploadPastebin sit on Form1 but read the Upload section.
                        ' All upload wording, for the menu and for the UploadPasteBin dialog,
                        ' therefore lives in that one section.
                        My.Forms.Form1.UploadMenu.Text = ReadINI("Upload", "Upload", "", 1024)
                        ' Unlike AboutMenu, this Format has no Try of its own. A translation whose
                        ' braces String.Format cannot parse throws FormatException, and the outer
                        ' Try skips every assignment below, so those controls keep their previous
                        ' language. Example: "Upload document to {0}" becomes "Upload document to
                        ' PasteBin".
                        My.Forms.Form1.UploadPastebin.Text = String.Format(ReadINI("Upload", "UploadDocumentTo", "", 1024), "PasteBin")
                        ' UploadText fills both the window title here and TitleLabel below, so the
                        ' two always show the same text.
                        My.Forms.UploadPasteBin.Text = String.Format(ReadINI("Upload", "UploadText", "", 1024), "PasteBin")
                        ' Four Upload keys go through String.Format with the fixed name:
                        ' UploadDocumentTo, UploadText, PasteBinLink and AddToAccount. None of
                        ' them has an inner Try. Example: "Add to my {0} account" becomes "Add to
                        ' my PasteBin account".
                        My.Forms.UploadPasteBin.PasteBinLabel.Text = String.Format(ReadINI("Upload", "PasteBinLink", "", 1024), "PasteBin")
                        My.Forms.UploadPasteBin.ULabel.Text = ReadINI("Upload", "Username", "", 1024)
                        My.Forms.UploadPasteBin.PLabel.Text = ReadINI("Upload", "Password", "", 1024)
                        My.Forms.UploadPasteBin.AddAccount.Text = String.Format(ReadINI("Upload", "AddToAccount", "", 1024), "PasteBin")
                        My.Forms.UploadPasteBin.MakePasteLabel.Text = ReadINI("Upload", "MakePaste", "", 1024)
                        ' PasteName reads PasteNameLabel, and ULabel and PLabel above read
                        ' Username and Password. A language file has to use these key names, not
                        ' the control names.
                        My.Forms.UploadPasteBin.PasteName.Text = ReadINI("Upload", "PasteNameLabel", "", 1024)
                        My.Forms.UploadPasteBin.TitleLabel.Text = String.Format(ReadINI("Upload", "UploadText", "", 1024), "PasteBin")
                        My.Forms.UploadPasteBin.UploadButton.Text = ReadINI("Upload", "UploadButton", "", 1024)
                        My.Forms.UploadPasteBin.CloseButton.Text = ReadINI("Upload", "CloseButton", "", 1024)
                        ' Clearing first stops a repeated load from appending a second set of
                        ' entries. The previously selected entry is among those removed.
                        My.Forms.UploadPasteBin.ComboItem.Items.Clear()
                        ' Entries are added in key order: Public, Unlisted, Private. Index 0
                        ' always holds the Public text, so keep this order if positions matter to
                        ' the code that reads the selection.
                        My.Forms.UploadPasteBin.ComboItem.Items.AddRange(New Object() {ReadINI("Upload", "Public", "", 1024), ReadINI("Upload", "Unlisted", "", 1024), ReadINI("Upload", "Private", "", 1024)})
                        ' Clearing ExpireList removes its entries and any selection with them.
                        ' After a load, nothing is selected in it until a user or other code picks
                        ' an entry.
                        My.Forms.UploadPasteBin.ExpireList.Items.Clear()
                        ' The same ordering rule applies to the expiry list: index 0 Never, 1
                        ' 10Minutes, 2 1Hour, 3 1Day, 4 1Month.
                        My.Forms.UploadPasteBin.ExpireList.Items.AddRange(New Object() {ReadINI("Upload", "Never", "", 1024), ReadINI("Upload", "10Minutes", "", 1024), ReadINI("Upload", "1Hour", "", 1024), ReadINI("Upload", "1Day", "", 1024), ReadINI("Upload", "1Month", "", 1024)})
                        ' WhenExpire is the last assignment in this branch and in the other two
                        ' lists. A load that gets this far has set every control it covers.
                        My.Forms.UploadPasteBin.WhenExpire.Text = ReadINI("Upload", "WhenExpire", "", 1024)
                    Else
                        ' MsgBox waits until the user closes the box, so the settings below change
                        ' only after that. The LoadFile branch shows the same text whichever file
                        ' was missing.
                        MsgBox("Language file has been deleted or moved. Please copy the file to your documents or a safe place and re-select the file in settings.", MsgBoxStyle.Exclamation, "ERROR!")
                        ' No control text is put back here. Clearing the flag makes every later
                        ' LoadLanguageFile call skip loading until UseLanguageFile is True again.
                        My.MySettings.Default.LanguageFileLocation = ""
                        My.MySettings.Default.UseLanguageFile = False
                        ' Save writes the cleared values to the stored user settings, so the
                        ' change survives a restart. Reload then re-reads them into Default.
                        My.MySettings.Default.Save()
                        My.MySettings.Default.Reload()
                    End If
                Else
                    ' LoadFile is never written to LanguageFileLocation here. On the next call
                    ' without an argument, the saved file is loaded, not this one.
                    If My.Computer.FileSystem.FileExists(LoadFile) = True Then
                        ' A file that exists but lacks some of these keys still passes the
                        ' FileExists check. For each missing key, the control shows whatever
                        ' ReadINI returns in that case.
                        SelectINI(LoadFile)
                        If Not My.Forms.Form1.Doclocation = Nothing Then
                            My.Forms.Form1.Text = "QuickPad - " & System.IO.Path.GetFileNameWithoutExtension(My.Forms.Form1.Doclocation)
                        Else
                            ' "QuickPad - " is fixed text, and only the word after it comes from
                            ' the file. Example: an UntitledString of "Untitled" gives "QuickPad -
                            ' Untitled".
                            My.Forms.Form1.Text = "QuickPad - " & ReadINI("Messages", "UntitledString", "", 1024)
                        End If
                        ' From here to the end of the branch, each control reads the same section
                        ' and key as in the first branch. A language file that works for one
                        ' branch therefore works for the other.
                        My.Forms.Form1.Modifiedtext.Text = ReadINI("Messages", "Modified", "", 1024)
                        My.Forms.Form1.WordsLabel.Text = ReadINI("Messages", "Words", "", 1024)

                        My.Forms.Form1.FileMenu.Text = ReadINI("File", "FileMenu", "", 1024)
                        My.Forms.Form1.NewItem.Text = ReadINI("File", "NewMenu", "", 1024)
                        My.Forms.Form1.NewMenu.Text = ReadINI("File", "NewMenu", "", 1024)
                        My.Forms.Form1.OpenMenu.Text = ReadINI("File", "OpenMenu", "", 1024)
                        My.Forms.Form1.OpenItem.Text = ReadINI("File", "OpenMenu", "", 1024)
                        My.Forms.Form1.SaveMenu.Text = ReadINI("File", "SaveMenu", "", 1024)
                        My.Forms.Form1.SaveItem.Text = ReadINI("File", "SaveMenu", "", 1024)
                        My.Forms.Form1.SaveAsMenu.Text = ReadINI("File", "SaveAsMenu", "", 1024)
                        My.Forms.Form1.SaveAsItem.Text = ReadINI("File", "SaveAsMenu", "", 1024)
                        My.Forms.Form1.ExportMenu.Text = ReadINI("File", "ExportMenu", "", 1024)
                        My.Forms.Form1.PageMenu.Text = ReadINI("File", "PageMenu", "", 1024)
                        My.Forms.Form1.PrintPreviewMenu.Text = ReadINI("File", "PrintPreviewMenu", "", 1024)
                        My.Forms.Form1.PrintMenu.Text = ReadINI("File", "PrintMenu", "", 1024)
                        My.Forms.Form1.PrintItem.Text = ReadINI("File", "PrintMenu", "", 1024)
                        My.Forms.Form1.ExitMenu.Text = ReadINI("File", "ExitMenu", "", 1024)
                        My.Forms.Form1.OpenStartScreenMenu.Text = ReadINI("File", "OpenStartScreenMenu", "", 1024)
                        My.Forms.Form1.NewWindowMenu.Text = ReadINI("File", "NewWindowMenu", "", 1024)

                        My.Forms.Form1.EditMenu.Text = ReadINI("Edit", "EditMenu", "", 1024)
                        My.Forms.Form1.UndoMenu.Text = ReadINI("Edit", "UndoMenu", "", 1024)
                        My.Forms.Form1.UndoItem.Text = ReadINI("Edit", "UndoMenu", "", 1024)
                        My.Forms.Form1.CutMenu.Text = ReadINI("Edit", "CutMenu", "", 1024)
                        My.Forms.Form1.CutItem.Text = ReadINI("Edit", "CutMenu", "", 1024)
                        My.Forms.Form1.CopyMenu.Text = ReadINI("Edit", "CopyMenu", "", 1024)
                        My.Forms.Form1.CopyItem.Text = ReadINI("Edit", "CopyMenu", "", 1024)
                        My.Forms.Form1.PasteMenu.Text = ReadINI("Edit", "PasteMenu", "", 1024)
                        My.Forms.Form1.PasteItem.Text = ReadINI("Edit", "PasteMenu", "", 1024)
                        My.Forms.Form1.DeleteMenu.Text = ReadINI("Edit", "DeleteMenu", "", 1024)
                        My.Forms.Form1.FindMenu.Text = ReadINI("Edit", "FindReplaceMenu", "", 1024)
                        My.Forms.Form1.FindItem.Text = ReadINI("Edit", "FindReplaceMenu", "", 1024)
                        My.Forms.Form1.GoToMenu.Text = ReadINI("Edit", "GoToMenu", "", 1024)
                        My.Forms.Form1.SelectAllMenu.Text = ReadINI("Edit", "SelectAllMenu", "", 1024)
                        My.Forms.Form1.TimeDateMenu.Text = ReadINI("Edit", "TimeDateMenu", "", 1024)

                        My.Forms.Form1.FormatMenu.Text = ReadINI("Format", "FormatMenu", "", 1024)
                        My.Forms.Form1.WordWrapMenu.Text = ReadINI("Format", "WordWrapMenu", "", 1024)
                        My.Forms.Form1.FontMenu.Text = ReadINI("Format", "FontMenu", "", 1024)

                        My.Forms.Form1.StayAboveAll.Text = ReadINI("View", "StayAboveAll", "", 1024)
                        My.Forms.Form1.ReadOnlyMenu.Text = ReadINI("View", "ReadOnly", "", 1024)
                        My.Forms.Form1.ViewMenu.Text = ReadINI("View", "ViewMenu", "", 1024)
                        My.Forms.Form1.StatusBarMenu.Text = ReadINI("View", "StatusBarMenu", "", 1024)
                        My.Forms.Form1.FullScreenItem.Text = ReadINI("View", "FullScreen", "", 1024)
                        My.Forms.Form1.FullScreenMenu.Text = ReadINI("View", "FullScreen", "", 1024)

                        My.Forms.Form1.SnipsMenu.Text = ReadINI("Snips", "SnipsMenu", "", 1024)
                        My.Forms.Form1.RunAsScriptMenu.Text = ReadINI("Snips", "RunAsScriptMenu", "", 1024)
                        My.Forms.Form1.InsertCharacterMenu.Text = ReadINI("Snips", "InsertCharacterMenu", "", 1024)
                        My.Forms.Form1.SearchGoogleMenu.Text = ReadINI("Snips", "SearchGoogleMenu", "", 1024)
                        My.Forms.Form1.RunAsQuickPadMenu.Text = ReadINI("Snips", "RunAsQuickPadMenu", "", 1024)

                        My.Forms.Form1.OptionsMenu.Text = ReadINI("Options", "OptionsMenu", "", 1024)
                        My.Forms.Form1.QuickPadSettingsMenu.Text = ReadINI("Options", "QuickPadSettingsMenu", "", 1024)
                        My.Forms.Form1.DownloadMenu.Text = ReadINI("Options", "DownloadLanguage", "", 1024)

                        My.Forms.Form1.HelpMenu.Text = ReadINI("Help", "HelpMenu", "", 1024)
                        Try
                            My.Forms.Form1.AboutMenu.Text = String.Format(ReadINI("Help", "AboutMenu", "", 1024), "QuickPad")
                        Catch ex As Exception
                            My.Forms.Form1.AboutMenu.Text = ReadINI("Help", "AboutMenu", "", 1024)
                        End Try
                        My.Forms.Form1.CheckforupdatesMenu.Text = ReadINI("Help", "CheckforupdatesMenu", "", 1024)
                        My.Forms.Form1.TalvivexOnlineMenu.Text = ReadINI("Help", "TalvivexOnlineMenu", "", 1024)

                        My.Forms.Settings.BackcolorLabel.Text = ReadINI("SettingsDialog", "BackcolorLabel", "", 1024)
                        My.Forms.Settings.TextcolorLabel.Text = ReadINI("SettingsDialog", "TextcolorLabel", "", 1024)
                        My.Forms.Settings.FontLabel.Text = ReadINI("SettingsDialog", "FontLabel", "", 1024)
                        My.Forms.Settings.GroupBoxPreview.Text = ReadINI("SettingsDialog", "ExamplePreview", "", 1024)
                        My.Forms.Settings.ExamplePreview.Text = ReadINI("SettingsDialog", "BackcolorLabel", "", 1024)
                        My.Forms.Settings.TabPage1.Text = ReadINI("SettingsDialog", "TabPage1", "", 1024)
                        My.Forms.Settings.TabPage2.Text = ReadINI("SettingsDialog", "TabPage2", "", 1024)
                        My.Forms.Settings.LanguageFileLabel.Text = ReadINI("SettingsDialog", "LanguageFileLabel", "", 1024)
                        My.Forms.Settings.DownloadLanguageLabel.Text = ReadINI("SettingsDialog", "DownloadLanguageLabel", "", 1024)
                        My.Forms.Settings.ChkBox.Text = ReadINI("SettingsDialog", "RememberEncoding", "", 1024)
                        My.Forms.Settings.ClearButton.Text = ReadINI("SettingsDialog", "ClearButton", "", 1024)
                        My.Forms.Settings.ChangeButton.Text = ReadINI("SettingsDialog", "ChangeButton", "", 1024)
                        My.Forms.Settings.ResetButton.Text = ReadINI("SettingsDialog", "ResetButton", "", 1024)
                        My.Forms.Settings.CloseButton.Text = ReadINI("SettingsDialog", "CloseButton", "", 1024)
                        My.Forms.Settings.SaveButton.Text = ReadINI("SettingsDialog", "SaveButton", "", 1024)
                        My.Forms.Settings.Text = ReadINI("SettingsDialog", "Title", "", 1024)

                        My.Forms.ChooseEncoding.RecommendLabel.Text = ReadINI("EncodingDialog", "RecommendedLabel", "", 1024)
                        My.Forms.ChooseEncoding.EncodingLabel.Text = ReadINI("EncodingDialog", "EncodingLabel", "", 1024)
                        My.Forms.ChooseEncoding.RememberCheckbox.Text = ReadINI("EncodingDialog", "RememberCheckbox", "", 1024)
                        My.Forms.ChooseEncoding.SaveButton.Text = ReadINI("EncodingDialog", "SaveButton", "", 1024)
                        My.Forms.ChooseEncoding.Text = ReadINI("EncodingDialog", "Title", "", 1024)

                        My.Forms.About.Text = ReadINI("AboutDialog", "Title", "", 1024)
                        My.Forms.About.AboutLabel.Text = ReadINI("AboutDialog", "AboutLabel", "", 1024)
                        My.Forms.About.VersionLabel.Text = ReadINI("AboutDialog", "VersionLabel", "", 1024)
                        My.Forms.About.PublisherLabel.Text = ReadINI("AboutDialog", "PublisherLabel", "", 1024)
                        My.Forms.About.BuildCountLabel.Text = ReadINI("AboutDialog", "BuildCountLabel", "", 1024)
                        My.Forms.About.CloseButton.Text = ReadINI("AboutDialog", "CloseButton", "", 1024)
                        My.Forms.About.CheckforupdatesButton.Text = ReadINI("AboutDialog", "CheckforupdatesButton", "", 1024)

                        My.Forms.findReplaceForm.ButtonNext.Text = ReadINI("FindDialog", "ButtonFind", "", 1024)
                        My.Forms.findReplaceForm.ButtonReplace.Text = ReadINI("FindDialog", "ButtonReplace", "", 1024)
                        My.Forms.findReplaceForm.ButtonReplaceAll.Text = ReadINI("FindDialog", "ButtonReplaceAll", "", 1024)
                        My.Forms.findReplaceForm.MatchCaseCheckbox.Text = ReadINI("FindDialog", "MatchCaseCheckbox", "", 1024)
                        My.Forms.findReplaceForm.ReplaceWithLabel.Text = ReadINI("FindDialog", "ReplaceWithLabel", "", 1024)
                        My.Forms.findReplaceForm.FindWhatLabel.Text = ReadINI("FindDialog", "FindWhatLabel", "", 1024)
                        My.Forms.findReplaceForm.Text = ReadINI("FindDialog", "Title", "", 1024)
                        My.Forms.findReplaceForm.ButtonCancel.Text = ReadINI("FindDialog", "ButtonCancel", "", 1024)

                        My.Forms.DownloadLanugageFile.ChooseLabel.Text = ReadINI("DownloadLanguage", "ChooseLabel", "", 1024)
                        My.Forms.DownloadLanugageFile.Text = ReadINI("DownloadLanguage", "Title", "", 1024)
                        My.Forms.DownloadLanugageFile.CancelButton.Text = ReadINI("DownloadLanguage", "ButtonCancel", "", 1024)
                        My.Forms.DownloadLanugageFile.DownloadButton.Text = ReadINI("DownloadLanguage", "ButtonDownload", "", 1024)

                        My.Forms.Form1.UploadMenu.Text = ReadINI("Upload", "Upload", "", 1024)
                        ' The outer Catch only rethrows, so a FormatException here leaves
                        ' LanguageFileLocation and UseLanguageFile as they were. The Upload
                        ' controls below keep the language they had.
                        My.Forms.Form1.UploadPastebin.Text = String.Format(ReadINI("Upload", "UploadDocumentTo", "", 1024), "PasteBin")
                        My.Forms.UploadPasteBin.Text = String.Format(ReadINI("Upload", "UploadText", "", 1024), "PasteBin")
                        My.Forms.UploadPasteBin.PasteBinLabel.Text = String.Format(ReadINI("Upload", "PasteBinLink", "", 1024), "PasteBin")
                        My.Forms.UploadPasteBin.ULabel.Text = ReadINI("Upload", "Username", "", 1024)
                        My.Forms.UploadPasteBin.PLabel.Text = ReadINI("Upload", "Password", "", 1024)
                        My.Forms.UploadPasteBin.AddAccount.Text = String.Format(ReadINI("Upload", "AddToAccount", "", 1024), "PasteBin")
                        My.Forms.UploadPasteBin.MakePasteLabel.Text = ReadINI("Upload", "MakePaste", "", 1024)
                        My.Forms.UploadPasteBin.PasteName.Text = ReadINI("Upload", "PasteNameLabel", "", 1024)
                        My.Forms.UploadPasteBin.TitleLabel.Text = String.Format(ReadINI("Upload", "UploadText", "", 1024), "PasteBin")
                        My.Forms.UploadPasteBin.UploadButton.Text = ReadINI("Upload", "UploadButton", "", 1024)
                        My.Forms.UploadPasteBin.CloseButton.Text = ReadINI("Upload", "CloseButton", "", 1024)
                        ' As in the first branch, Clear comes before AddRange, so a second load
                        ' replaces the three entries. Without the Clear, two loads would leave six
                        ' entries and five more in ExpireList each time.
                        My.Forms.UploadPasteBin.ComboItem.Items.Clear()
                        My.Forms.UploadPasteBin.ComboItem.Items.AddRange(New Object() {ReadINI("Upload", "Public", "", 1024), ReadINI("Upload", "Unlisted", "", 1024), ReadINI("Upload", "Private", "", 1024)})
                        My.Forms.UploadPasteBin.ExpireList.Items.Clear()
                        My.Forms.UploadPasteBin.ExpireList.Items.AddRange(New Object() {ReadINI("Upload", "Never", "", 1024), ReadINI("Upload", "10Minutes", "", 1024), ReadINI("Upload", "1Hour", "", 1024), ReadINI("Upload", "1Day", "", 1024), ReadINI("Upload", "1Month", "", 1024)})
                        My.Forms.UploadPasteBin.WhenExpire.Text = ReadINI("Upload", "WhenExpire", "", 1024)
                    Else
                        ' The saved location is cleared and the flag turned off only when the saved
                        ' file is missing too, so a missing LoadFile keeps a valid saved choice.
                        MsgBox("Language file has been deleted or moved. Please copy the file to your documents or a safe place and re-select the file in settings.", MsgBoxStyle.Exclamation, "ERROR!")
                        ' An empty saved location also fails this check. With both files gone, or
                        ' nothing saved at all, the block writes the same cleared values again.
                        If Not My.Computer.FileSystem.FileExists(My.MySettings.Default.LanguageFileLocation) Then
                            My.MySettings.Default.LanguageFileLocation = ""
                            My.MySettings.Default.UseLanguageFile = False
                            ' Save has to run before Reload. Reload re-reads the stored values, so
                            ' calling it first would throw away the two changes just made in
                            ' memory.
                            My.MySettings.Default.Save()
                            My.MySettings.Default.Reload()
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            ' Throw with no operand rethrows the caught exception with its original stack trace.
            ' Nothing in this Catch puts back control text or settings changed before the failure.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other two methods this one is not Shared, so it needs a LoadLanguage instance. It
    ''' returns every setting to its default, writes the result and re-reads it. Controls that are
    ''' already translated keep their current text.
    ''' </summary>
    Public Sub Reset()
        ' Reset covers every property, including UseLanguageFile and LanguageFileLocation. Whether
        ' the next LoadLanguageFile call loads anything therefore depends on the default values of
        ' those two.
        My.MySettings.Default.Reset()
        ' Saving after Reset writes the restored defaults rather than the earlier user values.
        ' Reload then brings Default back in line with what was stored.
        My.MySettings.Default.Save()
        My.MySettings.Default.Reload()
    End Sub
    ''' <summary>
    ''' Sets the same controls as LoadLanguageFile, but with no SelectINI call, no Try, no file
    ''' check and no UseLanguageFile check. It depends on an earlier SelectINI having chosen the
    ''' file to read, and any exception, such as a FormatException from one of the Format calls,
    ''' reaches the caller. It leaves the window title and the open and save dialog titles
    ''' unchanged.
    ''' </summary>
    Public Shared Sub ReloadLanguage(Optional ByVal LoadLocation As String = "")
        ' Nothing in this method is inside a Try, so the first exception stops it at that line.
        ' Every control set above keeps the new text and every control below keeps the old.
        My.Forms.Form1.Modifiedtext.Text = ReadINI("Messages", "Modified", "", 1024)
        My.Forms.Form1.WordsLabel.Text = ReadINI("Messages", "Words", "", 1024)

        ' The section and key names here are the same as in LoadLanguageFile, so one language file
        ' serves both methods. A key renamed in the file has to be renamed in all three lists.
        My.Forms.Form1.FileMenu.Text = ReadINI("File", "FileMenu", "", 1024)
        My.Forms.Form1.NewItem.Text = ReadINI("File", "NewMenu", "", 1024)
        My.Forms.Form1.NewMenu.Text = ReadINI("File", "NewMenu", "", 1024)
        My.Forms.Form1.OpenMenu.Text = ReadINI("File", "OpenMenu", "", 1024)
        My.Forms.Form1.OpenItem.Text = ReadINI("File", "OpenMenu", "", 1024)
        My.Forms.Form1.SaveMenu.Text = ReadINI("File", "SaveMenu", "", 1024)
        My.Forms.Form1.SaveItem.Text = ReadINI("File", "SaveMenu", "", 1024)
        My.Forms.Form1.SaveAsMenu.Text = ReadINI("File", "SaveAsMenu", "", 1024)
        My.Forms.Form1.SaveAsItem.Text = ReadINI("File", "SaveAsMenu", "", 1024)
        My.Forms.Form1.ExportMenu.Text = ReadINI("File", "ExportMenu", "", 1024)
        My.Forms.Form1.PageMenu.Text = ReadINI("File", "PageMenu", "", 1024)
        My.Forms.Form1.PrintPreviewMenu.Text = ReadINI("File", "PrintPreviewMenu", "", 1024)
        My.Forms.Form1.PrintMenu.Text = ReadINI("File", "PrintMenu", "", 1024)
        My.Forms.Form1.PrintItem.Text = ReadINI("File", "PrintMenu", "", 1024)
        My.Forms.Form1.ExitMenu.Text = ReadINI("File", "ExitMenu", "", 1024)
        My.Forms.Form1.OpenStartScreenMenu.Text = ReadINI("File", "OpenStartScreenMenu", "", 1024)
        My.Forms.Form1.NewWindowMenu.Text = ReadINI("File", "NewWindowMenu", "", 1024)


        My.Forms.Form1.EditMenu.Text = ReadINI("Edit", "EditMenu", "", 1024)
        My.Forms.Form1.UndoMenu.Text = ReadINI("Edit", "UndoMenu", "", 1024)
        My.Forms.Form1.UndoItem.Text = ReadINI("Edit", "UndoMenu", "", 1024)
        My.Forms.Form1.CutMenu.Text = ReadINI("Edit", "CutMenu", "", 1024)
        My.Forms.Form1.CutItem.Text = ReadINI("Edit", "CutMenu", "", 1024)
        My.Forms.Form1.CopyMenu.Text = ReadINI("Edit", "CopyMenu", "", 1024)
        My.Forms.Form1.CopyItem.Text = ReadINI("Edit", "CopyMenu", "", 1024)
        My.Forms.Form1.PasteMenu.Text = ReadINI("Edit", "PasteMenu", "", 1024)
        My.Forms.Form1.PasteItem.Text = ReadINI("Edit", "PasteMenu", "", 1024)
        My.Forms.Form1.DeleteMenu.Text = ReadINI("Edit", "DeleteMenu", "", 1024)
        My.Forms.Form1.FindMenu.Text = ReadINI("Edit", "FindReplaceMenu", "", 1024)
        My.Forms.Form1.FindItem.Text = ReadINI("Edit", "FindReplaceMenu", "", 1024)
        My.Forms.Form1.GoToMenu.Text = ReadINI("Edit", "GoToMenu", "", 1024)
        My.Forms.Form1.SelectAllMenu.Text = ReadINI("Edit", "SelectAllMenu", "", 1024)
        My.Forms.Form1.TimeDateMenu.Text = ReadINI("Edit", "TimeDateMenu", "", 1024)

        My.Forms.Form1.FormatMenu.Text = ReadINI("Format", "FormatMenu", "", 1024)
        My.Forms.Form1.WordWrapMenu.Text = ReadINI("Format", "WordWrapMenu", "", 1024)
        My.Forms.Form1.FontMenu.Text = ReadINI("Format", "FontMenu", "", 1024)

        ' The View group follows the LoadFile branch's order, with StayAboveAll and ReadOnlyMenu
        ' set before ViewMenu.
        My.Forms.Form1.StayAboveAll.Text = ReadINI("View", "StayAboveAll", "", 1024)
        My.Forms.Form1.ReadOnlyMenu.Text = ReadINI("View", "ReadOnly", "", 1024)
        My.Forms.Form1.ViewMenu.Text = ReadINI("View", "ViewMenu", "", 1024)
        My.Forms.Form1.StatusBarMenu.Text = ReadINI("View", "StatusBarMenu", "", 1024)
        My.Forms.Form1.FullScreenItem.Text = ReadINI("View", "FullScreen", "", 1024)
        My.Forms.Form1.FullScreenMenu.Text = ReadINI("View", "FullScreen", "", 1024)

        My.Forms.Form1.SnipsMenu.Text = ReadINI("Snips", "SnipsMenu", "", 1024)
        My.Forms.Form1.RunAsScriptMenu.Text = ReadINI("Snips", "RunAsScriptMenu", "", 1024)
        My.Forms.Form1.InsertCharacterMenu.Text = ReadINI("Snips", "InsertCharacterMenu", "", 1024)
        My.Forms.Form1.SearchGoogleMenu.Text = ReadINI("Snips", "SearchGoogleMenu", "", 1024)
        My.Forms.Form1.RunAsQuickPadMenu.Text = ReadINI("Snips", "RunAsQuickPadMenu", "", 1024)

        My.Forms.Form1.OptionsMenu.Text = ReadINI("Options", "OptionsMenu", "", 1024)
        My.Forms.Form1.QuickPadSettingsMenu.Text = ReadINI("Options", "QuickPadSettingsMenu", "", 1024)
        My.Forms.Form1.DownloadMenu.Text = ReadINI("Options", "DownloadLanguage", "", 1024)

        My.Forms.Form1.HelpMenu.Text = ReadINI("Help", "HelpMenu", "", 1024)
        Try
            My.Forms.Form1.AboutMenu.Text = String.Format(ReadINI("Help", "AboutMenu", "", 1024), "QuickPad")
        Catch ex As Exception
            ' Unlike the fallback in LoadLanguageFile, which assigns the text unchanged, this one
            ' calls String.Format again with no values, and nothing in this method catches that
            ' second call.
            My.Forms.Form1.AboutMenu.Text = String.Format(ReadINI("Help", "AboutMenu", "", 1024))
        End Try
        My.Forms.Form1.CheckforupdatesMenu.Text = ReadINI("Help", "CheckforupdatesMenu", "", 1024)
        My.Forms.Form1.TalvivexOnlineMenu.Text = ReadINI("Help", "TalvivexOnlineMenu", "", 1024)

        My.Forms.Settings.BackcolorLabel.Text = ReadINI("SettingsDialog", "BackcolorLabel", "", 1024)
        My.Forms.Settings.TextcolorLabel.Text = ReadINI("SettingsDialog", "TextcolorLabel", "", 1024)
        My.Forms.Settings.FontLabel.Text = ReadINI("SettingsDialog", "FontLabel", "", 1024)
        My.Forms.Settings.GroupBoxPreview.Text = ReadINI("SettingsDialog", "ExamplePreview", "", 1024)
        My.Forms.Settings.ExamplePreview.Text = ReadINI("SettingsDialog", "BackcolorLabel", "", 1024)
        My.Forms.Settings.TabPage1.Text = ReadINI("SettingsDialog", "TabPage1", "", 1024)
        My.Forms.Settings.TabPage2.Text = ReadINI("SettingsDialog", "TabPage2", "", 1024)
        My.Forms.Settings.LanguageFileLabel.Text = ReadINI("SettingsDialog", "LanguageFileLabel", "", 1024)
        My.Forms.Settings.DownloadLanguageLabel.Text = ReadINI("SettingsDialog", "DownloadLanguageLabel", "", 1024)
        My.Forms.Settings.ChkBox.Text = ReadINI("SettingsDialog", "RememberEncoding", "", 1024)
        My.Forms.Settings.ClearButton.Text = ReadINI("SettingsDialog", "ClearButton", "", 1024)
        My.Forms.Settings.ChangeButton.Text = ReadINI("SettingsDialog", "ChangeButton", "", 1024)
        My.Forms.Settings.ResetButton.Text = ReadINI("SettingsDialog", "ResetButton", "", 1024)
        My.Forms.Settings.CloseButton.Text = ReadINI("SettingsDialog", "CloseButton", "", 1024)
        My.Forms.Settings.SaveButton.Text = ReadINI("SettingsDialog", "SaveButton", "", 1024)
        My.Forms.Settings.Text = ReadINI("SettingsDialog", "Title", "", 1024)

        My.Forms.ChooseEncoding.RecommendLabel.Text = ReadINI("EncodingDialog", "RecommendedLabel", "", 1024)
        My.Forms.ChooseEncoding.EncodingLabel.Text = ReadINI("EncodingDialog", "EncodingLabel", "", 1024)
        My.Forms.ChooseEncoding.RememberCheckbox.Text = ReadINI("EncodingDialog", "RememberCheckbox", "", 1024)
        My.Forms.ChooseEncoding.SaveButton.Text = ReadINI("EncodingDialog", "SaveButton", "", 1024)
        My.Forms.ChooseEncoding.Text = ReadINI("EncodingDialog", "Title", "", 1024)

        My.Forms.About.Text = ReadINI("AboutDialog", "Title", "", 1024)
        My.Forms.About.AboutLabel.Text = ReadINI("AboutDialog", "AboutLabel", "", 1024)
        My.Forms.About.VersionLabel.Text = ReadINI("AboutDialog", "VersionLabel", "", 1024)
        My.Forms.About.PublisherLabel.Text = ReadINI("AboutDialog", "PublisherLabel", "", 1024)
        My.Forms.About.BuildCountLabel.Text = ReadINI("AboutDialog", "BuildCountLabel", "", 1024)
        My.Forms.About.CloseButton.Text = ReadINI("AboutDialog", "CloseButton", "", 1024)
        My.Forms.About.CheckforupdatesButton.Text = ReadINI("AboutDialog", "CheckforupdatesButton", "", 1024)

        My.Forms.findReplaceForm.ButtonNext.Text = ReadINI("FindDialog", "ButtonFind", "", 1024)
        My.Forms.findReplaceForm.ButtonReplace.Text = ReadINI("FindDialog", "ButtonReplace", "", 1024)
        My.Forms.findReplaceForm.ButtonReplaceAll.Text = ReadINI("FindDialog", "ButtonReplaceAll", "", 1024)
        My.Forms.findReplaceForm.MatchCaseCheckbox.Text = ReadINI("FindDialog", "MatchCaseCheckbox", "", 1024)
        My.Forms.findReplaceForm.ReplaceWithLabel.Text = ReadINI("FindDialog", "ReplaceWithLabel", "", 1024)
        My.Forms.findReplaceForm.FindWhatLabel.Text = ReadINI("FindDialog", "FindWhatLabel", "", 1024)
        My.Forms.findReplaceForm.Text = ReadINI("FindDialog", "Title", "", 1024)
        My.Forms.findReplaceForm.ButtonCancel.Text = ReadINI("FindDialog", "ButtonCancel", "", 1024)

        My.Forms.DownloadLanugageFile.ChooseLabel.Text = ReadINI("DownloadLanguage", "ChooseLabel", "", 1024)
        My.Forms.DownloadLanugageFile.Text = ReadINI("DownloadLanguage", "Title", "", 1024)
        My.Forms.DownloadLanugageFile.CancelButton.Text = ReadINI("DownloadLanguage", "ButtonCancel", "", 1024)
        My.Forms.DownloadLanugageFile.DownloadButton.Text = ReadINI("DownloadLanguage", "ButtonDownload", "", 1024)

        My.Forms.Form1.UploadMenu.Text = ReadINI("Upload", "Upload", "", 1024)
        ' A FormatException from any of the four formatted Upload keys ends the method right
        ' there. The two lists below are then not cleared and keep their old entries.
        My.Forms.Form1.UploadPastebin.Text = String.Format(ReadINI("Upload", "UploadDocumentTo", "", 1024), "PasteBin")
        My.Forms.UploadPasteBin.Text = String.Format(ReadINI("Upload", "UploadText", "", 1024), "PasteBin")
        My.Forms.UploadPasteBin.PasteBinLabel.Text = String.Format(ReadINI("Upload", "PasteBinLink", "", 1024), "PasteBin")
        My.Forms.UploadPasteBin.ULabel.Text = ReadINI("Upload", "Username", "", 1024)
        My.Forms.UploadPasteBin.PLabel.Text = ReadINI("Upload", "Password", "", 1024)
        My.Forms.UploadPasteBin.AddAccount.Text = String.Format(ReadINI("Upload", "AddToAccount", "", 1024), "PasteBin")
        My.Forms.UploadPasteBin.MakePasteLabel.Text = ReadINI("Upload", "MakePaste", "", 1024)
        My.Forms.UploadPasteBin.PasteName.Text = ReadINI("Upload", "PasteNameLabel", "", 1024)
        My.Forms.UploadPasteBin.TitleLabel.Text = String.Format(ReadINI("Upload", "UploadText", "", 1024), "PasteBin")
        My.Forms.UploadPasteBin.UploadButton.Text = ReadINI("Upload", "UploadButton", "", 1024)
        My.Forms.UploadPasteBin.CloseButton.Text = ReadINI("Upload", "CloseButton", "", 1024)
        ' The array below is built before AddRange is called, so if one of its ReadINI calls
        ' throws, the list stays empty, because Clear has already run.
        My.Forms.UploadPasteBin.ComboItem.Items.Clear()
        My.Forms.UploadPasteBin.ComboItem.Items.AddRange(New Object() {ReadINI("Upload", "Public", "", 1024), ReadINI("Upload", "Unlisted", "", 1024), ReadINI("Upload", "Private", "", 1024)})
        My.Forms.UploadPasteBin.ExpireList.Items.Clear()
        ' ExpireList gets five entries and ComboItem three, in the same positions as in
        ' LoadLanguageFile. Code that maps a selected index to a meaning sees the same index
        ' whichever method filled the list.
        My.Forms.UploadPasteBin.ExpireList.Items.AddRange(New Object() {ReadINI("Upload", "Never", "", 1024), ReadINI("Upload", "10Minutes", "", 1024), ReadINI("Upload", "1Hour", "", 1024), ReadINI("Upload", "1Day", "", 1024), ReadINI("Upload", "1Month", "", 1024)})
        My.Forms.UploadPasteBin.WhenExpire.Text = ReadINI("Upload", "WhenExpire", "", 1024)
    End Sub
End Class
