''' <summary>
''' Draws the menu bar flat in its form's background colour, without the border line.
''' </summary>
Public Class CustomToolStripRenderer
    Inherits ToolStripProfessionalRenderer

    Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
        If TypeOf e.ToolStrip Is MenuStrip Then : e.Graphics.Clear(e.ToolStrip.FindForm.BackColor)
        Else : MyBase.OnRenderToolStripBackground(e) : End If : End Sub

    Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
        If Not TypeOf e.ToolStrip Is MenuStrip Then : MyBase.OnRenderToolStripBorder(e) : End If : End Sub

End Class
