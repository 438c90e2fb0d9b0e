Namespace CustomControls

''' <summary>
''' Section heading: paints its Text in ForeColor, then a line in DividerColor across the rest of
''' the width at the text's middle height.
''' </summary>
Public Class DividerControl
    Inherits Control

    Private pDividerColor As Color = Color.Black

    Public Sub New()
        ' Transparent BackColor is only accepted with SupportsTransparentBackColor set.
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property DividerColor() As Color
        Get
            Return pDividerColor
        End Get
        Set(ByVal value As Color)
            pDividerColor = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        Dim pSize As Size = TextRenderer.MeasureText(e.Graphics, Text, Font)
        Dim iMiddle As Integer = Height \ 2
        TextRenderer.DrawText(e.Graphics, Text, Font, New Point(0, iMiddle - pSize.Height \ 2), ForeColor)

        Using pPen As New Pen(pDividerColor)
            e.Graphics.DrawLine(pPen, pSize.Width + 4, iMiddle, Width, iMiddle)
        End Using
    End Sub

End Class

End Namespace
