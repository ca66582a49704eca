Imports System.Reflection

''' <summary>Helpers for driving the program's forms in tests: the registry's programs, private members, message boxes.</summary>
Module UI
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Public Function NewTempDir() As String
        Dim d As String = Path.Combine(Path.GetTempPath, "untest-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Empties the Uninstall key, then enters the programs: each a subkey name and its name/value pairs.</summary>
    Public Sub SetPrograms(ParamArray programs()() As Object)
        Dim objRK As RegistryKey = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Uninstall")
        For Each name As String In objRK.GetSubKeyNames
            objRK.DeleteSubKeyTree(name)
        Next
        For Each p As Object() In programs
            Dim k As RegistryKey = objRK.CreateSubKey(CStr(p(0)))
            For i As Integer = 1 To p.Length - 1 Step 2
                k.SetValue(CStr(p(i)), p(i + 1))
            Next
            k.Close()
        Next
    End Sub

    Public Function CallPrivate(ByVal obj As Object, ByVal name As String, ParamArray args() As Object) As Object
        Try
            Return obj.GetType.GetMethod(name, Flags).Invoke(obj, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Public Function GetField(ByVal obj As Object, ByVal name As String) As Object
        Return obj.GetType.GetField(name, Flags).GetValue(obj)
    End Function

    Public Sub SetField(ByVal obj As Object, ByVal name As String, ByVal value As Object)
        obj.GetType.GetField(name, Flags).SetValue(obj, value)
    End Sub

    ''' <summary>Pumps messages until the condition holds (or fails the test after 30 s).</summary>
    Public Sub WaitFor(ByVal cond As Func(Of Boolean))
        Dim t As Date = Now
        Do Until cond()
            Application.DoEvents()
            Threading.Thread.Sleep(20)
            If (Now - t).TotalSeconds > 30 Then Throw New TimeoutException
        Loop
    End Sub

    ''' <summary>Runs action on this thread, and fails the test if it has not returned after 30 s.</summary>
    Public Sub Within30Seconds(ByVal action As Action)
        Dim runner As Threading.Thread = Threading.Thread.CurrentThread, done As New Threading.ManualResetEvent(False)
        Dim watchdog As New Threading.Thread(Sub() If Not done.WaitOne(30000) Then runner.Abort())
        watchdog.Start()
        Try
            action()
        Catch ex As Threading.ThreadAbortException
            Threading.Thread.ResetAbort()
            Throw New TimeoutException
        Finally
            done.Set()
        End Try
    End Sub

    ''' <summary>
    ''' While it runs, each open form is passed to onForm on the UI thread (modal dialogs included);
    ''' message boxes are answered with answer and their text kept in Messages.
    ''' </summary>
    Public Class Watcher
        Implements IDisposable
        Public ReadOnly Messages As New List(Of String)
        Private WithEvents objTimer As New Timer With {.Interval = 100}
        Private ReadOnly answer As DialogResult, onForm As Action(Of Form)

        Public Sub New(ByVal answer As DialogResult, Optional ByVal onForm As Action(Of Form) = Nothing)
            Me.answer = answer : Me.onForm = onForm
            objTimer.Start()
        End Sub

        Private Sub objTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles objTimer.Tick
            For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
                If frm.GetType.Name = "MessageBoxForm" Then
                    If frm.DialogResult = DialogResult.None Then Messages.Add(CStr(GetField(frm, "msgbox_text")))
                    frm.DialogResult = answer
                ElseIf onForm IsNot Nothing Then
                    onForm(frm)
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            objTimer.Dispose()
        End Sub
    End Class

    ''' <summary>Enters a file name in a shown file dialog and presses its Open/Save button.</summary>
    Public Sub ChooseFile(ByVal dlg As FileDialog, ByVal file As String)
        CType(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(dlg), ComboBox).Text = file
        CType(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(dlg), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Starts frmMain as the program does (trial check, Load, the first list on its timer) and sends
    ''' its LastUninstall.dat to a temporary folder instead of the test runner's folder.
    ''' </summary>
    Public Function OpenMain() As frmMain
        Dim f As New frmMain
        f.Show()
        WaitList(f)
        SetField(GetField(f, "objUninstaller"), "CurrentDirectory", NewTempDir)
        Return f
    End Function

    ''' <summary>Waits until frmMain's list is read and its sizes are filled in.</summary>
    Public Sub WaitList(ByVal f As frmMain)
        WaitFor(Function() GetField(f, "getAppSizeThread") IsNot Nothing AndAlso Not CType(GetField(f, "getAppSizeThread"), Threading.Thread).IsAlive)
        Application.DoEvents()
    End Sub

    Public Function Status(ByVal bars As DevComponents.DotNetBar.Bars) As String
        Return bars("statusBar1").Items("LIStatus").Text
    End Function

    Public Function Names(ByVal lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
    End Function

    Public Sub SelectItem(ByVal f As frmMain, ByVal name As String)
        f.livUninstaller.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a toolbar/menu item of frmMain as DotNetBar raises it.</summary>
    Public Sub ClickItem(ByVal f As frmMain, ByVal name As String)
        CallPrivate(f, "DotNetBarManager1_ItemClick", f.DotNetBarManager1.GetItem(name), EventArgs.Empty)
    End Sub
End Module
