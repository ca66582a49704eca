' Stand-in for the DevComponents DotNetBar control suite (no package registry serves it): its enums
' and the style objects that the designers of IconManager and Uninstaller set. Colour scheme parts
' resolve to a fixed blue scheme; the other style values are only kept.

Imports System.Drawing.Drawing2D

Public Enum eBackgroundImagePosition
    Stretch
    Center
    Tile
End Enum

<Flags>
Public Enum eBorderSide
    None = 0
    Left = 1
    Right = 2
    Top = 4
    Bottom = 8
    All = 15
End Enum

Public Enum eBorderType
    None
    SingleLine
End Enum

Public Enum eButtonStyle
    [Default]
    TextOnlyAlways
    ImageAndText
End Enum

Public Enum eColorSchemePart
    None
    BarBackground
    BarBackground2
    BarDockedBorder
    ButtonPressedBorder
    ExplorerBarBackground
    ExplorerBarBackground2
    ItemPressedBackground
    ItemPressedBackground2
    ItemSeparatorShade
    ItemText
    PanelBackground
    PanelBackground2
    PanelBorder
    PanelText
End Enum

Public Enum eDotNetBarStyle
    OfficeXP
    Office2003
    VS2005
End Enum

Public Enum eHotTrackingStyle
    None
    [Default]
    Color
End Enum

Public Enum eItemAlignment
    Near
    Far
End Enum

Public Enum eMenuVisibility
    VisibleAlways
    VisibleIfRecentlyUsed
End Enum

Public Enum eShortcut
    None
    CtrlA
    CtrlC
    CtrlV
    CtrlX
    CtrlZ
    Del
    F1
    Ins
End Enum

Public Enum eTabLayoutType
    FixedWithNavigationBox
    MultilineNoNavigationBox
End Enum

''' <summary>A colour given either directly or as a part of the colour scheme.</summary>
Public Class ColorEx
    Public Property Color As Color = Color.Empty
    Public Property ColorSchemePart As eColorSchemePart = eColorSchemePart.None

    ''' <summary>The colour to paint with: Color when set, else the scheme part's colour, else fallback.</summary>
    Friend Function Resolve(fallback As Color) As Color
        If Not Color.IsEmpty Then Return Color
        Select Case ColorSchemePart
            Case eColorSchemePart.BarBackground : Return Color.FromArgb(221, 236, 254)
            Case eColorSchemePart.BarBackground2 : Return Color.FromArgb(129, 169, 226)
            Case eColorSchemePart.BarDockedBorder, eColorSchemePart.ItemSeparatorShade : Return Color.FromArgb(59, 97, 156)
            Case eColorSchemePart.ButtonPressedBorder : Return Color.FromArgb(0, 0, 128)
            Case eColorSchemePart.ExplorerBarBackground : Return Color.FromArgb(123, 162, 231)
            Case eColorSchemePart.ExplorerBarBackground2 : Return Color.FromArgb(99, 117, 214)
            Case eColorSchemePart.ItemPressedBackground : Return Color.FromArgb(254, 142, 75)
            Case eColorSchemePart.ItemPressedBackground2 : Return Color.FromArgb(255, 207, 139)
            Case eColorSchemePart.ItemText : Return SystemColors.ControlText
            Case eColorSchemePart.PanelBackground : Return Color.FromArgb(89, 135, 214)
            Case eColorSchemePart.PanelBackground2 : Return Color.FromArgb(4, 57, 148)
            Case eColorSchemePart.PanelBorder : Return Color.FromArgb(0, 45, 150)
            Case eColorSchemePart.PanelText : Return Color.White
        End Select
        Return fallback
    End Function
End Class

''' <summary>The look of a panel, a header or a background: gradient, border, text colour and font.</summary>
Public Class ItemStyle
    Public ReadOnly Property BackColor1 As New ColorEx
    Public ReadOnly Property BackColor2 As New ColorEx
    Public ReadOnly Property BorderColor As New ColorEx
    Public ReadOnly Property ForeColor As New ColorEx
    Public Property Alignment As StringAlignment = StringAlignment.Near
    Public Property BackgroundImagePosition As eBackgroundImagePosition
    Public Property Border As eBorderType = eBorderType.None
    Public Property BorderSide As eBorderSide = eBorderSide.All
    Public Property GradientAngle As Integer
    Public Property Font As Font
    Public Property MarginBottom As Integer
    Public Property MarginLeft As Integer
    Public Property MarginRight As Integer
    Public Property MarginTop As Integer

    ''' <summary>Fills r with the BackColor1 to BackColor2 gradient (back where they are unset) and draws the border.</summary>
    Friend Sub Paint(g As Graphics, r As Rectangle, back As Color)
        If r.Width <= 0 OrElse r.Height <= 0 Then Return
        Dim c1 = BackColor1.Resolve(back), c2 = BackColor2.Resolve(c1)
        If c1.A > 0 OrElse c2.A > 0 Then
            Using b As New LinearGradientBrush(r, c1, c2, GradientAngle) : g.FillRectangle(b, r) : End Using
        End If
        If Border = eBorderType.None Then Return
        Using p As New Pen(BorderColor.Resolve(SystemColors.ControlDark))
            Dim rr = New Rectangle(r.X, r.Y, r.Width - 1, r.Height - 1)
            If BorderSide.HasFlag(eBorderSide.Left) Then g.DrawLine(p, rr.Left, rr.Top, rr.Left, rr.Bottom)
            If BorderSide.HasFlag(eBorderSide.Right) Then g.DrawLine(p, rr.Right, rr.Top, rr.Right, rr.Bottom)
            If BorderSide.HasFlag(eBorderSide.Top) Then g.DrawLine(p, rr.Left, rr.Top, rr.Right, rr.Top)
            If BorderSide.HasFlag(eBorderSide.Bottom) Then g.DrawLine(p, rr.Left, rr.Bottom, rr.Right, rr.Bottom)
        End Using
    End Sub
End Class
