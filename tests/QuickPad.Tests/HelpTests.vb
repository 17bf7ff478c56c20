''' <summary>Help > About and the start screen.</summary>
Public Class HelpTests

    <Fact>
    Public Sub AboutShowsTheAssemblysVersionPublisherAndBuildAndStartsTheUpdater()
        Dim f = Fresh()
        Dim shown As String() = Nothing
        Ui.Expect("About QuickPad", Sub(window)
                                        Dim about = DirectCast(window, QuickPad.About)
                                        ' The three labels are read inside the answer, while the
                                        ' About window is still open, and checked after it closes.
                                        shown = {about.VersionValue.Text, about.PublisherValue.Text, about.BuildValue.Text}
                                        about.CloseButton.PerformClick()
                                    End Sub)
        Ui.Run(Sub() f.AboutMenu.PerformClick())
        Ui.Settle()
        Dim assembly = GetType(QuickPad.Form1).Assembly
        ' The labels must match the assembly's file product version, the fixed publisher string
        ' and the Build part of the assembly version.
        Assert.Equal({FileVersionInfo.GetVersionInfo(assembly.Location).ProductVersion, "Talvivex", assembly.GetName().Version.Build.ToString()}, shown)
        Ui.Run(Sub() Assert.False(QuickPad.My.MyProject.Forms.About.Visible))
        ' The updater is looked for in the folder of the program's own exe, so it is run as a user runs it.
        Using app As New Desktop()
            ' A separate QuickPad process is started and driven by key presses sent to its windows
            ' by title. F1 brings up About, and Alt+U starts the updater.
            app.Start()
            app.Keys(app.WaitWindow("QuickPad - Untitled"), "F1")
            app.Keys(app.WaitWindow("About QuickPad"), "alt+u")
            app.WaitWindow("QuickPad Updater")
            ' xdotool search prints nothing when no window is titled exactly "ERROR!", so an empty
            ' result means the updater started without an error box.
            Assert.Equal("", app.X("xdotool", "search --name ""^ERROR!$""").Trim())
        End Using
    End Sub

    <Fact>
    Public Sub TheStartScreenStartsANewDocumentAndKeepsItsImage()
        Dim f = Fresh()
        Dim image As String = TempPath("background.png")
        ' An 8×8 PNG is written so the start screen has a real image file to load.
        Using picture As New Bitmap(8, 8)
            picture.Save(image, Imaging.ImageFormat.Png)
        End Using
        Ui.Run(Sub() f.TextBox1.Text = "old")
        Ui.Expect("QuickPad - Welcome", Sub(window)
                                            Dim screen = DirectCast(window, QuickPad.Startscreen)
                                            Raise(screen.Panel1, "OnDoubleClick", EventArgs.Empty)
                                            Assert.Equal(image, QuickPad.My.MySettings.Default.StartscreenImage)
                                            Assert.NotNull(screen.Panel1.BackgroundImage)
                                            ' A right click at (5, 5) clears both the saved path
                                            ' and the background image.
                                            Raise(screen.Panel1, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                                            Assert.Equal("", QuickPad.My.MySettings.Default.StartscreenImage)
                                            Assert.Null(screen.Panel1.BackgroundImage)
                                            screen.Button1.PerformClick()
                                        End Sub)
        Ui.Expect("Open", Choose(image))
        Ui.Expect(SavePrompt, Press("&Don't Save"))
        Ui.Run(Sub() f.OpenStartScreenMenu.PerformClick())
        Ui.Settle()
        Ui.Run(Sub()
                   Assert.Equal("", f.TextBox1.Text)
                   Assert.False(QuickPad.My.MyProject.Forms.Startscreen.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' The protected On* method is found by reflection because those methods are not public. If no
    ''' such instance method exists, GetMethod returns Nothing and the call fails.
    ''' </summary>
    Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub
End Class
