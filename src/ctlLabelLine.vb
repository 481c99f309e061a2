''' <summary>
''' A separator with a title: draws its Caption, then a horizontal line from the end of the text
''' to the right edge of the control.
''' </summary>
Public Class ctlLabelLine
    Inherits ctlWidthLine

    Private strCaption As String = ""

    Public Property Caption() As String
        Get
            Return strCaption
        End Get
        Set(ByVal value As String)
            strCaption = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim intLeft As Integer
        Dim intTop As Integer = Me.Height \ 2

        TextRenderer.DrawText(e.Graphics, strCaption, Me.Font, New Point(0, 0), Me.ForeColor)
        intLeft = TextRenderer.MeasureText(e.Graphics, strCaption, Me.Font).Width + 4
        e.Graphics.DrawLine(SystemPens.ControlDark, intLeft, intTop, Me.Width, intTop)
        e.Graphics.DrawLine(SystemPens.ControlLightLight, intLeft, intTop + 1, Me.Width, intTop + 1)
    End Sub

End Class
