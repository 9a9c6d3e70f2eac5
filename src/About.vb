''' <summary>
''' The About window: product name, version and copyright come from the assembly's information.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.ProductName
        Me.ProductLabel.Text = My.Application.Info.ProductName
        Me.VersionLabel.Text = "Version " & My.Application.Info.Version.ToString
        Me.CopyrightLabel.Text = My.Application.Info.Copyright : End Sub

End Class
