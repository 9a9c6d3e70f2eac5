''' <summary>
''' Captures a web page as an image. The Go button points the embedded browser at the typed address.
''' When the document completes, the completion handler grows the form, resizes the browser to the
''' page's full scroll size and draws it into a bitmap shown in the preview box. The Save menu then
''' writes that bitmap out as a JPEG. The preview image is the state these handlers share, so Save
''' only produces a file after a capture has finished.
''' </summary>
Public Class Main

    '// Change menustrip renderer
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MenuBar.Renderer = New CustomToolStripRenderer : End Sub

    '// Clear or set default value
    Private Sub UrlTextBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UrlTextBox.Click
        If Me.UrlTextBox.Text = "http://www." Then : Me.UrlTextBox.Text = String.Empty : End If : End Sub

    Private Sub UrlTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UrlTextBox.LostFocus
        If Me.UrlTextBox.Text = String.Empty Then : Me.UrlTextBox.Text = "http://www." : End If : End Sub

    '// Take image
    Private Sub GoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoButton.Click
        ' The previous capture is disposed before the next navigation, since each completion
        ' creates a new bitmap that the picture box then holds.
        If Me.PreviewPictureBox.Image IsNot Nothing Then : Me.PreviewPictureBox.Image.Dispose() : End If
        Me.PreviewPictureBox.Image = Nothing
        ' The form shrinks to 106 pixels while loading, and the completion handler grows it back
        ' to 478 one pixel at a time.
        Me.Height = 106
        Me.CaptureBrowser.Navigate(UrlTextBox.Text)
        Me.LoadProgress.Visible = True : End Sub

    '// Progress changed
    Private Sub CaptureBrowser_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles CaptureBrowser.ProgressChanged
        Try
            ' Scales progress to 0–100; for example, 512 of 2048 gives 25. A zero maximum or an
            ' out-of-range result makes the conversion or the bar throw, and the catch ignores it.
            Me.LoadProgress.Value = CInt(Math.Truncate(e.CurrentProgress / e.MaximumProgress * 100))
        Catch ex As Exception
            '// Error
        End Try : End Sub

    '// Document completed
    Private Sub CaptureBrowser_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptureBrowser.DocumentCompleted

        '// Prepare
        While Not Me.Height = 478 : Me.Height += 1 : End While
        Dim ResImg As Bitmap, Width, Height As Integer
        ' The full scroll size replaces the 331x360 viewport, so DrawToBitmap captures the whole
        ' page. A document with no body or an empty one leaves no preview.
        If Me.CaptureBrowser.Document Is Nothing OrElse Me.CaptureBrowser.Document.Body Is Nothing Then : Me.LoadProgress.Visible = False : Exit Sub : End If
        Width = Me.CaptureBrowser.Document.Body.ScrollRectangle.Width
        Height = Me.CaptureBrowser.Document.Body.ScrollRectangle.Height
        If Width = 0 OrElse Height = 0 Then : Me.LoadProgress.Visible = False : Exit Sub : End If
        Me.CaptureBrowser.Width = Width : Me.CaptureBrowser.Height = Height
        ' The bitmap matches the scroll size, so DrawToBitmap fills it entirely, and the picture
        ' box keeps it until the next Go click disposes it.
        ResImg = New Bitmap(Width, Height)
        Me.CaptureBrowser.DrawToBitmap(ResImg, New Rectangle(0, 0, Width, Height))
        Me.PreviewPictureBox.Image = ResImg
        Me.LoadProgress.Visible = False
        '//

    End Sub

    '// Save screen
    Private Sub Save(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Try

            '// Prepare
            Dim SFD As New SaveFileDialog : SFD.Title = "Save As..." : SFD.Filter = "JPEG|*.JPEG" : If SFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' With no capture yet, Image is Nothing, so this line throws and the catch shows
                ' the prompt to take a screen.
                Me.PreviewPictureBox.Image.Save(SFD.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If : SFD.Dispose()
            '//

        Catch ex As Exception
            ' Any other failure, such as a path that cannot be written, shows the exception's own
            ' message.
            MsgBox(If(Me.PreviewPictureBox.Image Is Nothing, "Please, take a screen!", ex.Message), MsgBoxStyle.Critical, "Error") : End Try

    End Sub

    '// About form
    Private Sub ShowAbout(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Show opens the About form without blocking the main form.
        About.Show() : End Sub

    Private Sub CaptureBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles CaptureBrowser.DocumentCompleted

    End Sub

End Class
