<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MenuBar = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UrlTextBox = New System.Windows.Forms.TextBox
        Me.PreviewPictureBox = New System.Windows.Forms.PictureBox
        Me.CaptureBrowser = New System.Windows.Forms.WebBrowser
        Me.GoButton = New FlatButton
        Me.LoadProgress = New System.Windows.Forms.ProgressBar
        Me.MenuBar.SuspendLayout()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuBar
        '
        Me.MenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Name = "MenuStrip1"
        Me.MenuBar.Size = New System.Drawing.Size(355, 24)
        Me.MenuBar.TabIndex = 0
        Me.MenuBar.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveAsToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Image = CType(resources.GetObject("SaveAsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.AboutToolStripMenuItem.Text = "About Snappit"
        '
        'UrlTextBox
        '
        Me.UrlTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UrlTextBox.Location = New System.Drawing.Point(12, 37)
        Me.UrlTextBox.Name = "TextBox1"
        Me.UrlTextBox.Size = New System.Drawing.Size(250, 23)
        Me.UrlTextBox.TabIndex = 1
        Me.UrlTextBox.Text = "http://www."
        '
        'PreviewPictureBox
        '
        Me.PreviewPictureBox.Location = New System.Drawing.Point(12, 78)
        Me.PreviewPictureBox.Name = "PictureBox1"
        Me.PreviewPictureBox.Size = New System.Drawing.Size(331, 360)
        Me.PreviewPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PreviewPictureBox.TabIndex = 3
        Me.PreviewPictureBox.TabStop = False
        '
        'CaptureBrowser
        '
        Me.CaptureBrowser.Location = New System.Drawing.Point(12, 78)
        Me.CaptureBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.CaptureBrowser.Name = "WebBrowser1"
        Me.CaptureBrowser.ScriptErrorsSuppressed = True
        Me.CaptureBrowser.ScrollBarsEnabled = False
        Me.CaptureBrowser.Size = New System.Drawing.Size(331, 360)
        Me.CaptureBrowser.TabIndex = 4
        Me.CaptureBrowser.Visible = False
        '
        'GoButton
        '
        Me.GoButton.BackgroundImage = CType(resources.GetObject("SkyButton1.BackgroundImage"), System.Drawing.Image)
        Me.GoButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GoButton.FlatAppearance.BorderSize = 0
        Me.GoButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.GoButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.GoButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GoButton.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GoButton.ForeColor = System.Drawing.Color.White
        Me.GoButton.Location = New System.Drawing.Point(268, 37)
        Me.GoButton.Name = "SkyButton1"
        Me.GoButton.Size = New System.Drawing.Size(75, 23)
        Me.GoButton.TabIndex = 2
        Me.GoButton.Text = "Go"
        Me.GoButton.UseVisualStyleBackColor = True
        '
        'LoadProgress
        '
        Me.LoadProgress.Location = New System.Drawing.Point(12, 66)
        Me.LoadProgress.Name = "ProgressBar1"
        Me.LoadProgress.Size = New System.Drawing.Size(250, 10)
        Me.LoadProgress.TabIndex = 5
        Me.LoadProgress.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(355, 78)
        Me.Controls.Add(Me.LoadProgress)
        Me.Controls.Add(Me.PreviewPictureBox)
        Me.Controls.Add(Me.GoButton)
        Me.Controls.Add(Me.UrlTextBox)
        Me.Controls.Add(Me.MenuBar)
        Me.Controls.Add(Me.CaptureBrowser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuBar
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Snappit"
        Me.MenuBar.ResumeLayout(False)
        Me.MenuBar.PerformLayout()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuBar As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UrlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GoButton As FlatButton
    Friend WithEvents PreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents CaptureBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents LoadProgress As System.Windows.Forms.ProgressBar

End Class
