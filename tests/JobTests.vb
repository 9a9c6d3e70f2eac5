''' <summary>
''' Snappit's jobs, through its forms as the application framework joins them. Capture and Save As
''' run with the browser-engine stand-in (MONO_BROWSER_ENGINE=webkit) on a page that the test writes.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Written once by the shared constructor and kept in the temp folder. The engine drops the
    ''' tags and decodes the entity, which leaves three non-empty lines: "Snappit &amp; its page",
    ''' "First line" and "Second line".
    ''' </summary>
    Private Shared ReadOnly Page As String = IO.Path.Combine(IO.Path.GetTempPath, "snappit-page.html")
    ''' <summary>
    ''' A zero-length file: the engine lays it out with no lines, so its body is 0 high and nothing
    ''' gets captured.
    ''' </summary>
    Private Shared ReadOnly EmptyPage As String = IO.Path.Combine(IO.Path.GetTempPath, "snappit-empty.html")

    Shared Sub New()
        IO.File.WriteAllText(Page, "<html><body><h1>Snappit &amp; its page</h1>" & vbLf & "<p>First line</p>" & vbLf & "<p>Second line</p></body></html>")
        IO.File.WriteAllText(EmptyPage, String.Empty)
    End Sub

    <Fact> Public Sub StartShowsSplashThenMain()
        Dim App As New Snappit.My.MyApplication, Base = GetType(WindowsFormsApplicationBase)
        ' These are the framework's protected start-up steps, called through reflection in the
        ' framework's order (splash first, then main form); Run is never called, so no message
        ' loop starts.
        For Each [Step] In {"OnCreateSplashScreen", "OnCreateMainForm"}
            Base.GetMethod([Step], BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(App, Nothing)
        Next
        ' MainForm is protected, so it is read through reflection; the Using disposes both forms.
        Using Splash = App.SplashScreen, Form As Form = Base.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(App)
            Assert.IsType(Of Start)(Splash)
            Assert.IsType(Of Main)(Form)
        End Using
    End Sub

    <Fact> Public Sub MenuBarIsDrawnFlatInTheFormColour()
        Using Form As New Main
            Form.Show()
            Assert.IsType(Of CustomToolStripRenderer)(Form.MenuBar.Renderer)
            Using Shot As New Bitmap(Form.MenuBar.Width, Form.MenuBar.Height)
                Form.MenuBar.DrawToBitmap(Shot, New Rectangle(Point.Empty, Shot.Size))
                ' The sampled pixel is in the bar's last row, where a border would be drawn. For a
                ' MenuStrip, the renderer clears the background to the form's colour and skips the
                ' border.
                Assert.Equal(Form.BackColor.ToArgb, Shot.GetPixel(Shot.Width - 2, Shot.Height - 1).ToArgb)
            End Using
        End Using
    End Sub

    <Fact> Public Sub AddressFieldClearsAndRestoresItsDefault()
        Using Form As New Main
            Form.Show()
            ' Calling a protected On method raises its event, so the form reacts as if the user
            ' acted. It needs neither focus nor a mouse.
            Raise(Form.UrlTextBox, "OnClick")
            Assert.Equal(String.Empty, Form.UrlTextBox.Text)
            Raise(Form.UrlTextBox, "OnLostFocus")
            Assert.Equal("http://www.", Form.UrlTextBox.Text)
            Form.UrlTextBox.Text = "http://www.example.org"
            Raise(Form.UrlTextBox, "OnClick") : Raise(Form.UrlTextBox, "OnLostFocus")
            Assert.Equal("http://www.example.org", Form.UrlTextBox.Text)
        End Using
    End Sub

    <Fact> Public Sub HelpAboutOpensTheAboutWindow()
        Using Form As New Main
            Form.Show()
            Form.AboutToolStripMenuItem.PerformClick()
            ' Single fails if no About window or more than one is open; the Using closes it.
            Using Window = Application.OpenForms.OfType(Of About).Single
                Assert.True(Window.Visible)
                '// The running program's information: Snappit's when it runs, the test runner's here
                Dim Info As New AssemblyInfo(Assembly.GetEntryAssembly)
                ' The About window reads My.Application.Info, which describes the entry assembly,
                ' so it is compared against that assembly.
                Assert.Equal(Info.ProductName, Window.ProductLabel.Text)
                Assert.Equal("Version " & Info.Version.ToString, Window.VersionLabel.Text)
                Assert.Equal(Info.Copyright, Window.CopyrightLabel.Text)
            End Using
            Using Splash As New Start
                Dim Own As New AssemblyInfo(GetType(Main).Assembly)
                Assert.Equal("Snappit", Own.ProductName)
                Assert.Equal(Splash.CopyrightLabel.Text, Own.Copyright)
            End Using
        End Using
    End Sub

    <Fact> Public Sub GoCapturesThePageIntoThePreview()
        Using Form As New Main
            Form.Show()
            Capture(Form)
            Dim Shot As Bitmap = Form.PreviewPictureBox.Image
            Assert.NotNull(Shot)
            ' For the test page, the engine's body is max(control width, widest line + 16) wide
            ' and 3 × font height + 16 high. The capture must match both this and the browser's
            ' size.
            Assert.Equal(Form.CaptureBrowser.Document.Body.ScrollRectangle.Size, Shot.Size)
            Assert.Equal(Form.CaptureBrowser.Size, Shot.Size)
            ' The engine paints black text on white, so a blank capture has no pixel with
            ' brightness under 0.5 and fails here.
            Assert.True(Enumerable.Range(0, Shot.Width * Shot.Height).Any(Function(i) Shot.GetPixel(i Mod Shot.Width, i \ Shot.Width).GetBrightness < 0.5))
            Assert.Equal(478, Form.Height)
            Assert.Equal(100, Form.LoadProgress.Value)
            Assert.False(Form.LoadProgress.Visible)
            '// An empty page has nothing to draw: the preview stays empty and the bar hides
            Capture(Form, EmptyPage)
            Assert.Null(Form.PreviewPictureBox.Image)
            Assert.False(Form.LoadProgress.Visible)
        End Using
    End Sub

    <Fact> Public Sub SaveAsWritesTheCaptureAsJpeg()
        ' A fresh name each run means no earlier file can pass the Exists check.
        Dim File = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString & ".jpeg")
        Using Form As New Main
            Form.Show()
            ' With nothing captured yet, Save As shows a message box instead of the file dialog,
            ' and no file is written.
            Assert.Equal("Please, take a screen!", SaveAs(Form, File))
            Assert.False(IO.File.Exists(File))
            Capture(Form)
            Assert.NotNull(Form.PreviewPictureBox.Image)
            ' Nothing means no message box appeared, so the dialog saved the file.
            Assert.Null(SaveAs(Form, File))
            Using Saved = Image.FromFile(File)
                Assert.Equal(Imaging.ImageFormat.Jpeg, Saved.RawFormat)
                Assert.Equal(Form.PreviewPictureBox.Image.Size, Saved.Size)
            End Using
        End Using
        ' Saved was disposed first, releasing the lock that Image.FromFile holds on the file.
        IO.File.Delete(File)
    End Sub

    Private Shared Sub Raise(ByVal Control As Control, ByVal Handler As String)
        GetType(Control).GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Control, {EventArgs.Empty})
    End Sub

    '// Types the page's address, presses Go and waits for the progress bar to hide
    Private Shared Sub Capture(ByVal Form As Main, Optional ByVal Address As String = Nothing)
        ' AbsoluteUri turns the temp path into a file URI that WebClient can open; with no address
        ' given, the test page is used.
        Form.UrlTextBox.Text = New Uri(If(Address, Page)).AbsoluteUri
        Form.GoButton.PerformClick()
        Dim Until = Now.AddSeconds(20)
        ' DoEvents lets the load events that the engine queued with BeginInvoke run on this
        ' thread. The deadline ends the wait if the load hangs.
        While Form.LoadProgress.Visible AndAlso Now < Until
            Application.DoEvents() : Threading.Thread.Sleep(10)
        End While
    End Sub

    '// File > Save As... answering the file dialog with File; gives the text of a message box, if one came
    Private Shared Function SaveAs(ByVal Form As Main, ByVal File As String) As String
        Dim Message As String = Nothing
        ' A Forms timer ticks on this thread even while the menu click is blocked inside a modal
        ' dialog, so its handler can answer that dialog.
        Using Clock As New Timer With {.Interval = 100}
            AddHandler Clock.Tick, Sub()
                                       For Each Dialog In Application.OpenForms.OfType(Of Form).Where(Function(f) f IsNot Form).ToArray
                                           Dim Text = Dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           ' A form with a private msgbox_text field is taken to
                                           ' be a message box: its text is kept and it is closed.
                                           If Text IsNot Nothing Then Message = Text.GetValue(Dialog) : Dialog.Close() : Continue For
                                           ' Otherwise the form is taken as the file dialog. Its
                                           ' name box is the only ComboBox of that exact type with
                                           ' DropDown style, and Single throws if that does not
                                           ' hold.
                                           Dialog.Controls.OfType(Of ComboBox).Single(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = File
                                           Dialog.Controls.OfType(Of Button).Single(Function(b) b.Text = "Save").PerformClick()
                                       Next
                                   End Sub
            Clock.Start()
            Form.SaveAsToolStripMenuItem.PerformClick()
        End Using
        Return Message
    End Function

End Class
