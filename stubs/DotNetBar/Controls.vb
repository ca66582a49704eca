' Stand-in for the DevComponents DotNetBar control suite (no package registry serves it): its panels,
' tab control, explorer bar, bars, dock sites and splitter, with the members IconManager and
' Uninstaller use.

''' <summary>A panel that paints its Style (gradient, border) and its Text, and holds child controls.</summary>
Public Class PanelEx
    Inherits Panel
    Public ReadOnly Property Style As New ItemStyle
    Public Property AntiAlias As Boolean

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        Style.Paint(e.Graphics, ClientRectangle, BackColor)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using b As New SolidBrush(Style.ForeColor.Resolve(ForeColor)), f As New StringFormat With {.Alignment = Style.Alignment, .LineAlignment = StringAlignment.Center}
            e.Graphics.DrawString(Text, Font, b, ClientRectangle, f)
        End Using
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e) : Invalidate()
    End Sub
End Class

''' <summary>The page that a TabItem shows in a TabControl.</summary>
Public Class TabControlPanel
    Inherits PanelEx
    Public Property TabItem As TabItem
End Class

Public Class TabItem
    Inherits BaseItem
    Public Property AttachedControl As Control

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        MyBase.New(container)
    End Sub
End Class

''' <summary>A row of clickable tabs over the panel attached to the selected tab.</summary>
Public Class TabControl
    Inherits Control
    Implements ISupportInitialize
    Private Const StripHeight As Integer = 26
    Private mSelected As Integer, mTabRects As New List(Of Rectangle)
    Public ReadOnly Property Tabs As New ItemCollection(Of TabItem)
    ''' <summary>
    ''' CanReorderTabs is only stored here: nothing handles dragging, so the tabs keep the order of
    ''' Tabs, while the DotNetBar TabControl lets the user drag tabs into a new order when it is
    ''' true.
    ''' </summary>
    Public Property CanReorderTabs As Boolean
    Public Property SelectedTabFont As Font
    ''' <summary>
    ''' TabLayoutType is only stored: OnPaint always lays the tabs out left to right in one strip,
    ''' without the multiline or navigation-box layouts that this setting selects in DotNetBar.
    ''' </summary>
    Public Property TabLayoutType As eTabLayoutType

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        Tabs.Changed = AddressOf ShowSelected
    End Sub

    Public Property SelectedTabIndex As Integer
        Get
            Return mSelected
        End Get
        Set(value As Integer)
            mSelected = value : ShowSelected()
        End Set
    End Property

    Public ReadOnly Property SelectedTab As TabItem
        Get
            Return If(mSelected < Tabs.Count, Tabs(mSelected), Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property DisplayRectangle As Rectangle
        Get
            Return New Rectangle(0, StripHeight, Width, Math.Max(0, Height - StripHeight))
        End Get
    End Property

    Private Sub ShowSelected()
        For i = 0 To Tabs.Count - 1
            Dim c = Tabs(i).AttachedControl
            If c IsNot Nothing Then c.Visible = (i = mSelected)
            If c IsNot Nothing AndAlso i = mSelected Then c.BringToFront()
        Next
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim x = 2 : mTabRects.Clear()
        For i = 0 To Tabs.Count - 1
            Dim t = Tabs(i), f = If(i = mSelected AndAlso SelectedTabFont IsNot Nothing, SelectedTabFont, Font)
            Dim w = TextRenderer.MeasureText(t.Text, f).Width + If(t.Image Is Nothing, 14, 34)
            Dim r As New Rectangle(x, If(i = mSelected, 2, 5), w, StripHeight - If(i = mSelected, 2, 5))
            Using b As New Drawing2D.LinearGradientBrush(r, Color.White, If(i = mSelected, Color.FromArgb(142, 179, 231), Color.FromArgb(221, 236, 254)), 90.0F)
                e.Graphics.FillRectangle(b, r)
            End Using
            e.Graphics.DrawRectangle(New Pen(Color.FromArgb(59, 97, 156)), r.X, r.Y, r.Width - 1, r.Height)
            If t.Image IsNot Nothing Then e.Graphics.DrawImage(t.Image, New Rectangle(r.X + 6, r.Y + (r.Height - 16) \ 2, 16, 16))
            TextRenderer.DrawText(e.Graphics, t.Text, f, New Rectangle(r.X + If(t.Image Is Nothing, 0, 20), r.Y, r.Width - If(t.Image Is Nothing, 0, 20), r.Height), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            mTabRects.Add(r) : x += w + 2
        Next
        e.Graphics.DrawLine(New Pen(Color.FromArgb(59, 97, 156)), 0, StripHeight - 1, Width, StripHeight - 1)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim i = mTabRects.FindIndex(Function(r) r.Contains(e.Location))
        If i >= 0 Then SelectedTabIndex = i
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        ShowSelected()
    End Sub
End Class

''' <summary>A column of groups, each a header that expands and collapses over its items.</summary>
Public Class ExplorerBar
    Inherits Panel
    Implements ISupportInitialize
    Public ReadOnly Property Groups As New ItemCollection(Of ExplorerBarGroupItem)
    Public ReadOnly Property BackgroundStyle As New ItemStyle
    Public Property AntiAlias As Boolean
    ''' <summary>
    ''' GroupImages and Images are only stored and nothing draws from them, unlike DotNetBar, where
    ''' group headers and items can take their images from these lists by index.
    ''' </summary>
    Public Property GroupImages As ImageList
    Public Property Images As ImageList
    Public Property ThemeAware As Boolean

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        AutoScroll = True
        Groups.Changed = Sub()
                             For Each g In Groups : Controls.Add(g.Panel) : Next
                             PerformLayout()
                         End Sub
    End Sub

    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        Dim shown = Groups.Where(Function(g) g.Visible).ToList(), w = Width - 12
        If shown.Sum(Function(g) g.Panel.HeightFor(w) + 4) + 4 > Height Then w -= SystemInformation.VerticalScrollBarWidth
        Dim y = 4
        For Each g In shown
            g.Panel.SetBounds(6, y + AutoScrollPosition.Y, w, g.Panel.HeightFor(w))
            y += g.Panel.Height + 4
        Next
        AutoScrollMinSize = New Size(0, y)
    End Sub

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        BackgroundStyle.Paint(e.Graphics, ClientRectangle, BackColor)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class ExplorerBarGroupItem
    Inherits BaseItem
    Private mExpanded As Boolean = True
    Friend ReadOnly Panel As GroupPanel
    Public ReadOnly Property BackgroundStyle As New ItemStyle
    Public ReadOnly Property HeaderStyle As New ItemStyle
    Public ReadOnly Property HeaderHotStyle As New ItemStyle
    Public Property ExpandBackColor As Color
    Public Property ExpandBorderColor As Color
    Public Property ExpandButtonVisible As Boolean = True
    Public Property ExpandForeColor As Color
    Public Property ExpandHotBackColor As Color
    Public Property ExpandHotBorderColor As Color
    Public Property XPSpecialGroup As Boolean

    Public Sub New()
        Panel = New GroupPanel(Me)
        View = Panel
        SubItems.Changed = AddressOf Panel.ShowItems
    End Sub

    Public Property Expanded As Boolean
        Get
            Return mExpanded
        End Get
        Set(value As Boolean)
            mExpanded = value : UpdateView()
        End Set
    End Property

    ''' <summary>A disabled group keeps its items working; only its header no longer expands or collapses.</summary>
    Friend Overrides Sub UpdateView()
        Panel.Visible = Visible : Panel.Invalidate() : Panel.PerformLayout()
        If Panel.Parent IsNot Nothing Then Panel.Parent.PerformLayout()
    End Sub
End Class

''' <summary>What shows an ExplorerBarGroupItem: its header and, when expanded, its items' views.</summary>
Friend Class GroupPanel
    Inherits Panel
    Private Const HeaderHeight As Integer = 24
    Private ReadOnly mGroup As ExplorerBarGroupItem

    Public Sub New(group As ExplorerBarGroupItem)
        mGroup = group
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Friend Sub ShowItems()
        Controls.Clear()
        For Each i In mGroup.SubItems
            Dim c = i.MakeControl()
            If c Is Nothing Then Continue For
            i.View = c : Controls.Add(c) : i.UpdateView()
        Next
        PerformLayout()
    End Sub

    ''' <summary>The group's height at width w: the header, and the items below it when expanded.</summary>
    Friend Function HeightFor(w As Integer) As Integer
        If Not mGroup.Expanded Then Return HeaderHeight
        Dim y = HeaderHeight + 4
        For Each i In mGroup.SubItems
            Dim c = TryCast(i.View, Control)
            If c Is Nothing OrElse Not i.Visible Then Continue For
            y += If(TypeOf c Is ItemView, CType(c, ItemView).HeightFor(w - 16), c.Height) + 2
        Next
        Return y + 2
    End Function

    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        Dim y = HeaderHeight + 4
        For Each i In mGroup.SubItems
            Dim c = TryCast(i.View, Control)
            If c Is Nothing Then Continue For
            c.Visible = mGroup.Expanded AndAlso i.Visible
            If Not c.Visible Then Continue For
            c.SetBounds(8, y, Width - 16, If(TypeOf c Is ItemView, CType(c, ItemView).HeightFor(Width - 16), c.Height))
            y += c.Height + 2
        Next
        If Height <> HeightFor(Width) Then Height = HeightFor(Width)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics, header As New Rectangle(0, 0, Width, HeaderHeight)
        mGroup.BackgroundStyle.Paint(g, New Rectangle(0, HeaderHeight, Width, Height - HeaderHeight), Color.FromArgb(214, 223, 247))
        Dim hs = mGroup.HeaderStyle, c1 = hs.BackColor1.Resolve(Color.White), c2 = hs.BackColor2.Resolve(Color.FromArgb(199, 211, 247))
        Using b As New Drawing2D.LinearGradientBrush(header, c1, c2, 0.0F) : g.FillRectangle(b, header) : End Using
        Dim f = If(hs.Font, New Font(Font, FontStyle.Bold))
        TextRenderer.DrawText(g, mGroup.Text, f, New Rectangle(8, 0, Width - 30, HeaderHeight), hs.ForeColor.Resolve(Color.FromArgb(33, 93, 198)), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        If mGroup.ExpandButtonVisible Then
            Dim cx = Width - 14, cy = HeaderHeight \ 2, d = If(mGroup.Expanded, -1, 1)
            g.FillPolygon(Brushes.SteelBlue, {New Point(cx - 5, cy - 2 * d), New Point(cx + 5, cy - 2 * d), New Point(cx, cy + 3 * d)})
        End If
    End Sub

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        If e.Y < HeaderHeight AndAlso mGroup.Enabled Then mGroup.Expanded = Not mGroup.Expanded
    End Sub
End Class

''' <summary>A form edge where DotNetBarManager docks its bars; it grows to their height.</summary>
Public Class DockSite
    Inherits Panel
    Public Property BackgroundImageAlpha As Byte = 255

    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        Dim h = Controls.Cast(Of Control).Sum(Function(c) c.Height)
        If (Dock = DockStyle.Top OrElse Dock = DockStyle.Bottom) AndAlso Controls.Count > 0 AndAlso Height <> h Then Height = h
    End Sub
End Class

''' <summary>A splitter; its colours are only kept.</summary>
Public Class ExpandableSplitter
    Inherits Splitter
    Public Property BackColor2 As Color
    Public Property BackColor2SchemePart As eColorSchemePart
    Public Property BackColorSchemePart As eColorSchemePart
    Public Property ExpandFillColor As Color
    Public Property ExpandFillColorSchemePart As eColorSchemePart
    Public Property ExpandLineColor As Color
    Public Property ExpandLineColorSchemePart As eColorSchemePart
    Public Property GripDarkColor As Color
    Public Property GripDarkColorSchemePart As eColorSchemePart
    Public Property GripLightColor As Color
    Public Property GripLightColorSchemePart As eColorSchemePart
    Public Property HotBackColor As Color
    Public Property HotBackColor2 As Color
    Public Property HotBackColor2SchemePart As eColorSchemePart
    Public Property HotBackColorSchemePart As eColorSchemePart
    Public Property HotExpandFillColor As Color
    Public Property HotExpandFillColorSchemePart As eColorSchemePart
    Public Property HotExpandLineColor As Color
    Public Property HotExpandLineColorSchemePart As eColorSchemePart
    Public Property HotGripDarkColor As Color
    Public Property HotGripDarkColorSchemePart As eColorSchemePart
    Public Property HotGripLightColor As Color
    Public Property HotGripLightColorSchemePart As eColorSchemePart

    Public Sub New()
        BackColor = Color.FromArgb(129, 169, 226)
    End Sub
End Class

''' <summary>A strip of items: a menu bar, a toolbar or a status bar docked on the form, or a context menu.</summary>
Public Class Bar
    Inherits ToolStrip
    Implements ISupportInitialize
    ''' <summary>"menu", "toolbar", "status" or "context" (set by DotNetBarManager); a Bar of the form's own is a toolbar.</summary>
    Friend Kind As String = "toolbar"
    ''' <summary>What shows a context bar's items.</summary>
    Friend ReadOnly Popup As New ContextMenuStrip
    Public Shadows ReadOnly Property Items As New ItemCollection(Of BaseItem)
    Public Property BackgroundImageAlpha As Byte = 255
    Public Property Stretch As Boolean
    Public Property Style As eDotNetBarStyle

    Public Sub New()
        MyBase.New()
        GripStyle = ToolStripGripStyle.Hidden : ShowItemToolTips = False
        Items.Changed = AddressOf Rebuild
    End Sub

    Friend Sub Rebuild()
        Dim target = If(Kind = "context", Popup.Items, MyBase.Items)
        target.Clear()
        For Each i In Items : AddStripItem(target, i, If(Kind = "context", "drop", If(Kind = "menu", "menu", "bar"))) : Next
    End Sub

    Friend Shared Sub AddStripItem(target As ToolStripItemCollection, i As BaseItem, kind As String)
        If i.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
        Dim t = i.MakeStripItem(kind)
        i.View = t : target.Add(t) : i.UpdateView()
    End Sub

    ''' <summary>A Stretch label takes the width that the other items leave.</summary>
    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        Dim s = Items.FirstOrDefault(Function(i) i.Stretch AndAlso TypeOf i.View Is ToolStripLabel)
        If s IsNot Nothing Then
            Dim v = CType(s.View, ToolStripItem), w = ClientSize.Width - Padding.Horizontal - 4
            For Each t As ToolStripItem In MyBase.Items
                If t IsNot v AndAlso t.Available Then w -= t.Width + t.Margin.Horizontal
            Next
            v.AutoSize = False : v.Width = Math.Max(20, w - v.Margin.Horizontal)
        End If
        MyBase.OnLayout(e)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
