' Stand-in for the separate themed button library (namespace Buttons) that the control is built
' on and that no package registry serves. It holds only the members the control calls: a plain
' Button whose face is ThemeColor, let through by Transparency percent to the background, and
' flipped to ToggleColor by each click while ToggleBackColor is True.
Public Class Buttons
    Inherits Button

    Public Enum Themes
        Office2
    End Enum

    Public Property ButtonTheme As Themes = Themes.Office2
    Public Property ToggleBackColor As Boolean = False
    Public Property ToggleColor As Color = Color.Empty

    Private themeColorX As Color = SystemColors.Control
    Private transparencyX As Short = 0
    Private toggled As Boolean = False

    Public Property ThemeColor As Color
        Get
            Return themeColorX
        End Get
        Set(ByVal Value As Color)
            themeColorX = Value
            toggled = False
            showFace()
        End Set
    End Property

    Public Property Transparency As Short
        Get
            Return transparencyX
        End Get
        Set(ByVal Value As Short)
            transparencyX = Value
            showFace()
        End Set
    End Property

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        If ToggleBackColor Then
            toggled = Not toggled
            showFace()
        End If
        MyBase.OnClick(e)
    End Sub

    Private Sub showFace()
        Dim face As Color = If(toggled, ToggleColor, themeColorX)
        BackColor = Color.FromArgb(255 * (100 - transparencyX) \ 100, face)
    End Sub

End Class
