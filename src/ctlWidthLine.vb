''' <summary>
''' A separator: a horizontal line across the control's width, drawn through its middle.
''' </summary>
Public Class ctlWidthLine
    Inherits System.Windows.Forms.Control

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim intTop As Integer = Me.Height \ 2

        e.Graphics.DrawLine(SystemPens.ControlDark, 0, intTop, Me.Width, intTop)
        e.Graphics.DrawLine(SystemPens.ControlLightLight, 0, intTop + 1, Me.Width, intTop + 1)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        Me.Invalidate()
    End Sub

End Class
