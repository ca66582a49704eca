' Stand-in for ScbSoftware's AdvancedWizard control (no package registry serves it): a wizard that
' shows one WizardPage at a time above a row of Help, Back, Next, Finish and Cancel buttons, with
' only the members that Shutdown's wizard sets, calls and handles.

Public Enum ButtonLayoutKind
    [Default]
End Enum

Public Class WizardEventArgs
    Inherits EventArgs
    Public ReadOnly Property CurrentTabIndex As Integer
    ''' <summary>The page Next goes to; the next page unless a handler sets another.</summary>
    Public Property NewTabIndex As Integer
    ''' <summary>A handler sets False to stay on the current page.</summary>
    Public Property AllowPageChange As Boolean = True
    Public Sub New(ByVal current As Integer)
        CurrentTabIndex = current
        NewTabIndex = current + 1
    End Sub
End Class

Public Class PageChangedEventArgs
    Inherits EventArgs
    ''' <summary>The index in WizardPages of the page now shown.</summary>
    Public ReadOnly Property TabIndex As Integer
    Public Sub New(ByVal index As Integer)
        TabIndex = index
    End Sub
End Class

Public Class WizardPageCollection
    Inherits System.Collections.ObjectModel.Collection(Of WizardPage)
    Private ReadOnly owner As AdvancedWizard
    Friend Sub New(ByVal wizard As AdvancedWizard)
        owner = wizard
    End Sub
    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As WizardPage)
        MyBase.InsertItem(index, item)
        owner.ShowPage(owner.CurrentIndex)
    End Sub
End Class

Public Class AdvancedWizard
    Inherits Control

    Public Event [Next](ByVal sender As Object, ByVal e As WizardEventArgs)
    Public Event PageChanged(ByVal sender As Object, ByVal e As PageChangedEventArgs)
    Public Event Cancel(ByVal sender As Object, ByVal e As EventArgs)
    Public Event Finish(ByVal sender As Object, ByVal e As EventArgs)

    Public ReadOnly Property WizardPages As WizardPageCollection
    Public Property ButtonLayout As ButtonLayoutKind
    Public Property ProcessKeys As Boolean
    Friend CurrentIndex As Integer

    Private ReadOnly bar As New Panel With {.Height = 40, .Dock = DockStyle.Bottom}
    Private ReadOnly btnHelp As New Button With {.Text = "&Help", .Visible = False, .Location = New Point(8, 8)}
    Private ReadOnly btnBack As New Button With {.Text = "< Back"}
    Private ReadOnly btnNext As New Button With {.Text = "Next >"}
    Private ReadOnly btnFinish As New Button With {.Text = "Finish"}
    Private ReadOnly btnCancel As New Button With {.Text = "Cancel"}
    Private backEnabled As Boolean = True
    Private finishAlways, finishPage As Boolean

    Public Sub New()
        WizardPages = New WizardPageCollection(Me)
        bar.Controls.AddRange(New Control() {btnHelp, btnBack, btnNext, btnFinish, btnCancel})
        For Each b As Button In New Button() {btnBack, btnNext, btnFinish, btnCancel}
            b.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Next
        Controls.Add(bar)
        AddHandler btnBack.Click, Sub() GoToPage(WizardPages(CurrentIndex).PreviousPage)
        AddHandler btnNext.Click, AddressOf NextClick
        AddHandler btnFinish.Click, Sub() RaiseEvent Finish(Me, EventArgs.Empty)
        AddHandler btnCancel.Click, Sub() RaiseEvent Cancel(Me, EventArgs.Empty)
    End Sub

    ' Pages are docked in the space above the button row.
    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        bar.SendToBack()
    End Sub

    ' The designer sizes the wizard while its layout is suspended and resumes it without a layout.
    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        PerformLayout()
    End Sub

    Private Sub NextClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim args As New WizardEventArgs(CurrentIndex)
        RaiseEvent [Next](Me, args)
        If IsDisposed OrElse Not args.AllowPageChange OrElse args.NewTabIndex >= WizardPages.Count Then Exit Sub
        WizardPages(args.NewTabIndex).PreviousPage = CurrentIndex
        GoToPage(args.NewTabIndex)
    End Sub

    ''' <summary>Shows the page at this index of WizardPages and raises PageChanged.</summary>
    Public Sub GoToPage(ByVal index As Integer)
        ShowPage(index)
        RaiseEvent PageChanged(Me, New PageChangedEventArgs(index))
    End Sub

    Friend Sub ShowPage(ByVal index As Integer)
        CurrentIndex = index
        For i As Integer = 0 To WizardPages.Count - 1
            WizardPages(i).Visible = (i = index)
        Next
        UpdateButtons()
    End Sub

    ' Back has no page to return to on the first page; on the last page Finish takes Next's place.
    ' The shown buttons line up from the right: Back, Next, Finish, Cancel.
    Private Sub UpdateButtons()
        Dim last As Boolean = CurrentIndex = WizardPages.Count - 1
        Dim shown() As Boolean = {True, finishAlways OrElse finishPage OrElse last, Not last, True}
        Dim buttons() As Button = {btnCancel, btnFinish, btnNext, btnBack}
        btnBack.Enabled = backEnabled AndAlso CurrentIndex > 0
        Dim x As Integer = bar.Width - 4
        For i As Integer = 0 To buttons.Length - 1
            buttons(i).Visible = shown(i)
            If shown(i) Then
                x -= buttons(i).Width + 6
                buttons(i).Location = New Point(x, 8)
            End If
        Next
    End Sub

    Public Property BackButtonText As String
        Get
            Return btnBack.Text
        End Get
        Set(ByVal value As String)
            btnBack.Text = value
        End Set
    End Property
    Public Property BackButtonEnabled As Boolean
        Get
            Return backEnabled
        End Get
        Set(ByVal value As Boolean)
            backEnabled = value
            UpdateButtons()
        End Set
    End Property
    Public Property NextButtonText As String
        Get
            Return btnNext.Text
        End Get
        Set(ByVal value As String)
            btnNext.Text = value
        End Set
    End Property
    Public Property NextButtonEnabled As Boolean
        Get
            Return btnNext.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnNext.Enabled = value
        End Set
    End Property
    Public Property FinishButtonText As String
        Get
            Return btnFinish.Text
        End Get
        Set(ByVal value As String)
            btnFinish.Text = value
        End Set
    End Property
    Public Property FinishButtonEnabled As Boolean
        Get
            Return btnFinish.Enabled
        End Get
        Set(ByVal value As Boolean)
            btnFinish.Enabled = value
        End Set
    End Property
    ''' <summary>True shows Finish on every page, not only on the last.</summary>
    Public Property FinishButton As Boolean
        Get
            Return finishAlways
        End Get
        Set(ByVal value As Boolean)
            finishAlways = value
            UpdateButtons()
        End Set
    End Property
    Public Property CurrentPageIsFinishPage As Boolean
        Get
            Return finishPage
        End Get
        Set(ByVal value As Boolean)
            finishPage = value
            UpdateButtons()
        End Set
    End Property
    Public Property CancelButtonText As String
        Get
            Return btnCancel.Text
        End Get
        Set(ByVal value As String)
            btnCancel.Text = value
        End Set
    End Property
    Public Property HelpButtonText As String
        Get
            Return btnHelp.Text
        End Get
        Set(ByVal value As String)
            btnHelp.Text = value
        End Set
    End Property
    Public Property HelpButton As Boolean
        Get
            Return btnHelp.Visible
        End Get
        Set(ByVal value As Boolean)
            btnHelp.Visible = value
        End Set
    End Property
    Public Property FlatStyle As FlatStyle
        Get
            Return btnNext.FlatStyle
        End Get
        Set(ByVal value As FlatStyle)
            For Each b As Button In New Button() {btnHelp, btnBack, btnNext, btnFinish, btnCancel}
                b.FlatStyle = value
            Next
        End Set
    End Property
End Class
