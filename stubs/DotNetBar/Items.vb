' Stand-in for the DevComponents DotNetBar control suite (no package registry serves it): the items
' that bars, explorer bar groups and tab strips hold. An item is shown through a view that its
' container makes: a ToolStripItem in a Bar or menu, a control in an ExplorerBar group.

''' <summary>A list of items that can also be indexed by item name.</summary>
Public Class ItemCollection(Of T As BaseItem)
    Inherits System.Collections.ObjectModel.Collection(Of T)
    Friend Changed As Action = Sub() Return

    Default Public Overloads ReadOnly Property Item(name As String) As T
        Get
            Return Me.FirstOrDefault(Function(i) i.Name = name)
        End Get
    End Property

    Public Sub AddRange(ParamArray items() As BaseItem)
        For Each i In items : Add(DirectCast(CObj(i), T)) : Next
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As T)
        MyBase.InsertItem(index, item) : Changed()
    End Sub

    Protected Overrides Sub RemoveItem(index As Integer)
        MyBase.RemoveItem(index) : Changed()
    End Sub
End Class

Public Class BaseItem
    Inherits Component
    Private mText As String = "", mEnabled As Boolean = True, mVisible As Boolean = True, mImage As Image
    Protected Friend mChecked As Boolean
    ''' <summary>The manager whose bars hold this item (Nothing for items of the form's own controls).</summary>
    Friend Manager As DotNetBarManager
    ''' <summary>What shows the item: a ToolStripItem, a control, or Nothing while it is not shown.</summary>
    Friend View As Object
    Public ReadOnly Property SubItems As New ItemCollection(Of BaseItem)
    Public Event Click As EventHandler

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    Public Property Name As String = ""
    Public Overridable ReadOnly Property SystemItem As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>With GlobalItem, Text, Enabled, Visible and Checked follow to the manager's items of the same name.</summary>
    Public Property GlobalItem As Boolean = True
    Public Property BeginGroup As Boolean
    Public Property Stretch As Boolean
    Public Property Width As Integer
    Public Property Style As eDotNetBarStyle
    Public Property ThemeAware As Boolean
    Public Property MenuVisibility As eMenuVisibility
    Public Property RecentlyUsed As Boolean
    Public Property Cursor As Cursor
    Public Property ForeColor As Color = Color.Empty

    Public Property Text As String
        Get
            Return mText
        End Get
        Set(value As String)
            Share(Sub(i) i.mText = value)
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return mEnabled
        End Get
        Set(value As Boolean)
            Share(Sub(i) i.mEnabled = value)
        End Set
    End Property

    Public Property Visible As Boolean
        Get
            Return mVisible
        End Get
        Set(value As Boolean)
            Share(Sub(i) i.mVisible = value)
        End Set
    End Property

    Public Property Image As Image
        Get
            Return mImage
        End Get
        Set(value As Image)
            mImage = value : UpdateView()
        End Set
    End Property

    ''' <summary>Sets a field on this item (and on its global namesakes) and shows the change.</summary>
    Protected Friend Sub Share(setField As Action(Of BaseItem))
        setField(Me) : UpdateView()
        If Not GlobalItem OrElse Manager Is Nothing Then Return
        For Each i In Manager.AllItems()
            If i IsNot Me AndAlso i.Name = Name Then setField(i) : i.UpdateView()
        Next
    End Sub

    Public Sub Refresh()
        UpdateView()
    End Sub

    ''' <summary>Raises Click, and the manager's ItemClick for an item of its bars.</summary>
    Friend Sub DoClick()
        RaiseEvent Click(Me, EventArgs.Empty)
        If Manager IsNot Nothing Then Manager.OnItemClick(Me)
    End Sub

    Friend Overridable Sub UpdateView()
        Dim t = TryCast(View, ToolStripItem), c = TryCast(View, Control)
        ' Set from another thread (a scan thread): done on the control's own thread, as Windows does.
        If t IsNot Nothing AndAlso t.Owner IsNot Nothing AndAlso t.Owner.IsHandleCreated AndAlso t.Owner.InvokeRequired Then t.Owner.BeginInvoke(New MethodInvoker(AddressOf UpdateView)) : Return
        If t IsNot Nothing Then
            If Not TypeOf t Is ToolStripControlHost Then t.Text = mText : t.Image = mImage
            t.Enabled = mEnabled : t.Visible = mVisible
            If TypeOf t Is ToolStripMenuItem Then CType(t, ToolStripMenuItem).Checked = mChecked
            If TypeOf t Is ToolStripButton Then CType(t, ToolStripButton).Checked = mChecked
        ElseIf c IsNot Nothing Then
            c.Enabled = mEnabled : c.Invalidate()
            If c.Parent IsNot Nothing Then c.Parent.PerformLayout()
        End If
    End Sub

    ''' <summary>The item's view in a bar: kind "bar" (toolbar or status bar), "menu" (a menu bar's top row) or "drop" (in a drop-down).</summary>
    Friend Overridable Function MakeStripItem(kind As String) As ToolStripItem
        Dim t As ToolStripItem
        If SubItems.Count = 0 Then
            t = If(kind = "bar", New ToolStripButton, CType(New ToolStripMenuItem, ToolStripItem))
            AddHandler t.Click, Sub() DoClick()
        ElseIf kind = "bar" Then
            Dim s As New ToolStripSplitButton
            AddHandler s.ButtonClick, Sub() DoClick()
            For Each i In SubItems : Bar.AddStripItem(s.DropDownItems, i, "drop") : Next
            t = s
        Else
            Dim m As New ToolStripMenuItem
            For Each i In SubItems : Bar.AddStripItem(m.DropDownItems, i, "drop") : Next
            t = m
        End If
        Return t
    End Function

    ''' <summary>The item's view in an ExplorerBar group.</summary>
    Friend Overridable Function MakeControl() As Control
        Return New ItemView(Me)
    End Function
End Class

Public Class ButtonItem
    Inherits BaseItem
    Public Property AutoCollapseOnClick As Boolean = True
    Public Property ButtonStyle As eButtonStyle
    Public Property CanCustomize As Boolean = True
    Public Property FontBold As Boolean
    Public Property HotFontUnderline As Boolean
    Public Property HotForeColor As Color
    Public Property HotTrackingStyle As eHotTrackingStyle

    Public Property Checked As Boolean
        Get
            Return mChecked
        End Get
        Set(value As Boolean)
            Share(Sub(i) i.mChecked = value)
        End Set
    End Property
End Class

Public Class BubbleButton
    Inherits BaseItem
End Class

Public Class LabelItem
    Inherits BaseItem
    Public Property BackColor As Color
    Public Property BorderType As eBorderType
    Public Property DividerStyle As Boolean
    Public Property Font As Font
    Public Property ItemAlignment As eItemAlignment
    Public Property PaddingBottom As Integer
    Public Property PaddingLeft As Integer
    Public Property PaddingRight As Integer
    Public Property PaddingTop As Integer
    Public Property SingleLineColor As Color
    Public Property TextAlignment As StringAlignment
    Public Property TextLineAlignment As StringAlignment
    Public Property WordWrap As Boolean

    Friend Overrides Function MakeStripItem(kind As String) As ToolStripItem
        Dim t As New ToolStripLabel With {.TextAlign = ContentAlignment.MiddleLeft}
        If Width > 0 Then t.AutoSize = False : t.Width = Width
        Return t
    End Function
End Class

Public Class ProgressBarItem
    Inherits BaseItem
    Public Property ChunkColor As Color
    Public Property ChunkColor2 As Color
    Public Property ChunkGradientAngle As Single

    Friend Overrides Function MakeStripItem(kind As String) As ToolStripItem
        Return New ToolStripProgressBar With {.AutoSize = False, .Width = If(Width > 0, Width, 100)}
    End Function
End Class

Public Class TextBoxItem
    Inherits BaseItem
    Public ReadOnly Property TextBox As New TextBox
    Public Property AlwaysShowCaption As Boolean
    Public Property ControlText As String
    Public Property SelectedText As String
    Public Property SelectionLength As Integer
    Public Property SelectionStart As Integer
    Public Property TextBoxWidth As Integer

    Friend Overrides Function MakeStripItem(kind As String) As ToolStripItem
        TextBox.Width = If(TextBoxWidth > 0, TextBoxWidth, 64)
        Return New ToolStripControlHost(TextBox)
    End Function

    Friend Overrides Function MakeControl() As Control
        Return TextBox
    End Function
End Class

Public Class ControlContainerItem
    Inherits BaseItem
    Public Property Control As Control

    Public Sub New()
    End Sub

    Public Sub New(sItemName As String)
        Name = sItemName
    End Sub

    Friend Overrides Function MakeStripItem(kind As String) As ToolStripItem
        Return New ToolStripControlHost(Control)
    End Function

    Friend Overrides Function MakeControl() As Control
        Return Control
    End Function
End Class

''' <summary>A ButtonItem or LabelItem shown in an ExplorerBar group: its image, then its text; a button is a link.</summary>
Friend Class ItemView
    Inherits Control
    Private ReadOnly mItem As BaseItem
    Private mHot As Boolean

    Public Sub New(item As BaseItem)
        mItem = item
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        BackColor = Color.Transparent
        If TypeOf item Is ButtonItem Then Cursor = Cursors.Hand
    End Sub

    ''' <summary>The height that shows the whole text, wrapped, at this width.</summary>
    Friend Function HeightFor(w As Integer) As Integer
        Return Math.Max(18, TextRenderer.MeasureText(mItem.Text, TextFont, New Size(w - TextLeft(), 0), Flags()).Height + 2)
    End Function

    ''' <summary>A label wraps only with WordWrap; a link always may.</summary>
    Private Function Flags() As TextFormatFlags
        Dim l = TryCast(mItem, LabelItem)
        Dim f = TextFormatFlags.NoPadding Or TextFormatFlags.VerticalCenter Or If(l Is Nothing OrElse l.WordWrap, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine)
        Return If(l IsNot Nothing AndAlso l.ItemAlignment = eItemAlignment.Far, f Or TextFormatFlags.Right, f)
    End Function

    Private Function TextLeft() As Integer
        Return If(mItem.Image Is Nothing, 0, 20)
    End Function

    Private Function TextFont() As Font
        Dim b = TryCast(mItem, ButtonItem), f = If(TypeOf mItem Is LabelItem AndAlso CType(mItem, LabelItem).Font IsNot Nothing, CType(mItem, LabelItem).Font, Font)
        Dim st = If(b IsNot Nothing AndAlso b.FontBold, FontStyle.Bold, FontStyle.Regular) Or If(mHot AndAlso b IsNot Nothing AndAlso b.HotFontUnderline, FontStyle.Underline, FontStyle.Regular)
        Return If(st = FontStyle.Regular, f, New Font(f, st))
    End Function

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        If mItem.Image IsNot Nothing Then e.Graphics.DrawImage(mItem.Image, New Rectangle(0, (Height - 16) \ 2, 16, 16))
        Dim b = TryCast(mItem, ButtonItem), fore = If(mItem.ForeColor.IsEmpty, If(b Is Nothing, SystemColors.ControlText, Color.FromArgb(33, 93, 198)), mItem.ForeColor)
        If b IsNot Nothing AndAlso mHot AndAlso Not b.HotForeColor.IsEmpty Then fore = b.HotForeColor
        TextRenderer.DrawText(e.Graphics, mItem.Text, TextFont(), New Rectangle(TextLeft(), 0, Width - TextLeft(), Height), If(Enabled, fore, SystemColors.GrayText), Flags())
    End Sub

    Protected Overrides Sub OnMouseEnter(e As EventArgs)
        mHot = True : Invalidate() : MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        mHot = False : Invalidate() : MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        If TypeOf mItem Is ButtonItem Then mItem.DoClick()
    End Sub
End Class
