' Stand-in for the DevComponents DotNetBar control suite (no package registry serves it): the manager
' that builds a form's bars from a definition and raises ItemClick for their items.
'
' Definition format: an embedded resource of the form's assembly whose name ends with DefinitionName
' (e.g. <EmbeddedResource Include="frmMain.DotNetBarManager1.xml" />), holding this plain XML:
'
'   <bars>
'     <bar name="mainmenu" type="menu">                    type: menu | toolbar | status | context
'       <button name="BIFile" text="文件(&amp;F)">          dock: top (menu, toolbar) | bottom (status)
'         <button name="BIExit" text="退出" />                    | left | right; a context bar is not docked
'       </button>
'     </bar>
'     <bar name="statusBar1" type="status">
'       <label name="LIStatus" text="" stretch="true" />
'     </bar>
'     <bar name="ContextMenu" type="context"> <button name="BIUninstall" text="卸载" /> </bar>
'   </bars>
'
' Items: <button> (ButtonItem), <label> (LabelItem), <textbox> (TextBoxItem), <progressbar>
' (ProgressBarItem), each with name and text, and optionally enabled="false", visible="false",
' checked="true", begingroup="true" (a separator before it), stretch="true" (a label that takes the
' rest of the bar), width="N". Items nested in a <button> are its sub items: in a menu bar the top
' button opens them as its menu; in a toolbar the button is a split button (clicking it raises
' ItemClick, its arrow opens the sub items); in a menu or context menu they form a sub menu. Every
' item without sub items raises ItemClick with itself as sender. Items of the same name are one
' global item: setting Text, Enabled, Visible or Checked on one (GetItem returns the first) sets it
' on all, so the same command may sit in the menu, the toolbar and a context menu.

Imports System.Reflection
Imports System.Xml.Linq

''' <summary>The bars of a DotNetBarManager, also indexed by bar name.</summary>
Public Class Bars
    Inherits System.Collections.ObjectModel.Collection(Of Bar)

    Default Public Overloads ReadOnly Property Item(name As String) As Bar
        Get
            Return Me.FirstOrDefault(Function(b) b.Name = name)
        End Get
    End Property
End Class

Public Class DotNetBarManager
    Inherits Component
    Private mBars As Bars, mParentForm As Form, mContextMenus As New Dictionary(Of Control, String)
    Public Event ItemClick As EventHandler
    Public ReadOnly Property AutoDispatchShortcuts As New List(Of eShortcut)
    Public Property DefinitionName As String = ""
    Public Property Style As eDotNetBarStyle
    Public Property TopDockSite As DockSite
    Public Property BottomDockSite As DockSite
    Public Property LeftDockSite As DockSite
    Public Property RightDockSite As DockSite

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
        container.Add(Me)
    End Sub

    ''' <summary>The form whose assembly holds the definition; the bars are built when it loads, or when first asked for.</summary>
    Public Property ParentForm As Form
        Get
            Return mParentForm
        End Get
        Set(value As Form)
            mParentForm = value
            AddHandler value.Load, Sub() EnsureLoaded()
        End Set
    End Property

    Public ReadOnly Property Bars As Bars
        Get
            EnsureLoaded()
            Return mBars
        End Get
    End Property

    ''' <summary>The first item of that name in any bar, sub items included.</summary>
    Public Function GetItem(name As String) As BaseItem
        Return AllItems().FirstOrDefault(Function(i) i.Name = name)
    End Function

    ''' <summary>Shows the context bar of that name on a right-click of the control.</summary>
    Public Sub SetContextMenuEx(control As Control, name As String)
        mContextMenus(control) = name
        If mBars IsNot Nothing AndAlso mBars(name) IsNot Nothing Then control.ContextMenuStrip = mBars(name).Popup
    End Sub

    Friend Function AllItems() As IEnumerable(Of BaseItem)
        Dim all As New List(Of BaseItem), add As Action(Of BaseItem) = Sub(i)
                                                                          all.Add(i)
                                                                          For Each s In i.SubItems : add(s) : Next
                                                                      End Sub
        For Each b In Bars
            For Each i In b.Items : add(i) : Next
        Next
        Return all
    End Function

    Friend Sub OnItemClick(item As BaseItem)
        RaiseEvent ItemClick(item, EventArgs.Empty)
    End Sub

    Private Sub EnsureLoaded()
        If mBars IsNot Nothing OrElse mParentForm Is Nothing Then Return
        mBars = New Bars
        Dim asm As Assembly = mParentForm.GetType().Assembly
        Dim res = asm.GetManifestResourceNames().FirstOrDefault(Function(n) n.EndsWith(DefinitionName, StringComparison.OrdinalIgnoreCase))
        If DefinitionName = "" OrElse res Is Nothing Then Return
        For Each x In XDocument.Load(asm.GetManifestResourceStream(res)).Root.Elements("bar")
            Dim bar As New Bar With {.Name = x.@name, .Kind = If(x.@type, "toolbar")}
            bar.Items.AddRange(x.Elements().Select(AddressOf MakeItem).ToArray())
            mBars.Add(bar)
            Dim dock = If(x.@dock, If(bar.Kind = "status", "bottom", "top"))
            Dim site = If(bar.Kind = "context", Nothing, If(dock = "bottom", BottomDockSite, If(dock = "left", LeftDockSite, If(dock = "right", RightDockSite, TopDockSite))))
            If site Is Nothing Then Continue For
            If dock = "left" OrElse dock = "right" Then bar.Dock = DockStyle.Fill : bar.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow : site.Width = 30
            site.Controls.Add(bar) : bar.BringToFront()
        Next
        For Each p In mContextMenus.ToList() : SetContextMenuEx(p.Key, p.Value) : Next
    End Sub

    Private Function MakeItem(x As XElement) As BaseItem
        Dim i As BaseItem
        Select Case x.Name.LocalName
            Case "label" : i = New LabelItem
            Case "textbox" : i = New TextBoxItem
            Case "progressbar" : i = New ProgressBarItem
            Case Else : i = New ButtonItem
        End Select
        i.Name = If(x.@name, "") : i.Text = If(x.@text, "") : i.Manager = Me
        i.Enabled = x.@enabled <> "false" : i.Visible = x.@visible <> "false" : i.mChecked = x.@checked = "true"
        i.BeginGroup = x.@begingroup = "true" : i.Stretch = x.@stretch = "true" : i.Width = CInt(If(x.@width, "0"))
        i.SubItems.AddRange(x.Elements().Select(AddressOf MakeItem).ToArray())
        Return i
    End Function
End Class
