' Stand-in for the third-party Glass.GlassButton control, which no package registry serves: a
' plain Button that holds the glow and border colours the designer sets and does not paint them.

Namespace Global.Glass

Public Class GlassButton
    Inherits Button

    Public Property GlowColor() As Color = Color.White
    Public Property InnerBorderColor() As Color = Color.Black
    Public Property OuterBorderColor() As Color = Color.White

End Class

End Namespace
