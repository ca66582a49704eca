Imports System.Reflection

''' <summary>Drives the forms as a user would: answers their modal windows and clicks their items.</summary>
Friend Module UI
    Friend Const ExplorerKey As String = "Software\Microsoft\Windows\CurrentVersion\Explorer"

    ''' <summary>Runs action while a timer answers, in order, each modal window it opens.</summary>
    Friend Sub Answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim known As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If known.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
                                   known.Add(f)
                                   If pending.Count = 0 Then f.Close() Else pending.Dequeue()(f)
                                   Return
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Assert.Empty(pending)
    End Sub

    Friend Function Answer(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ''' <summary>Picks icon n in the icon picker.</summary>
    Friend Function Pick(ByVal n As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim lv As ListView = f.Controls.OfType(Of ListView)().Single()
                   lv.Items(n).Selected = True
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Types text into an input box and presses its OK button.</summary>
    Friend Function TypeText(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   Descendants(f).OfType(Of TextBox)().Single().Text = text
                   Descendants(f).OfType(Of Button)().First(Function(b) b.DialogResult = DialogResult.OK OrElse b.Text.Contains("OK")).PerformClick()
               End Sub
    End Function

    ''' <summary>Types text over a box's text, key by key, as a user would.</summary>
    Friend Sub TypeInto(ByVal box As UpDownBase, ByVal text As String)
        Dim edit As TextBox = box.Controls.OfType(Of TextBox)().Single()
        box.Select(0, box.Text.Length)
        Dim wndProc As MethodInfo = GetType(TextBox).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c As Char In text
            wndProc.Invoke(edit, New Object() {Message.Create(edit.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
        Next
    End Sub

    Private Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) New Control() {x}.Concat(Descendants(x)))
    End Function

    ''' <summary>Clicks a form's button or bar item through its own Click handler.</summary>
    Friend Sub Click(ByVal form As Form, ByVal name As String)
        form.GetType().GetMethod(name & "_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {Nothing, EventArgs.Empty})
    End Sub

    Friend Sub SelectRow(ByVal lv As ListView, ByVal index As Integer)
        lv.SelectedItems.Clear()
        lv.Items(index).Selected = True
    End Sub

    Friend Function HKCU(ByVal key As String, ByVal name As String) As Object
        Return Registry.GetValue("HKEY_CURRENT_USER\" & key, name, Nothing)
    End Function

    Friend Function HKLM(ByVal key As String, ByVal name As String) As Object
        Return Registry.GetValue("HKEY_LOCAL_MACHINE\" & key, name, Nothing)
    End Function

    ''' <summary>Each test starts without the icon settings of the one before.</summary>
    Friend Sub ClearIconKeys()
        Registry.CurrentUser.DeleteSubKeyTree(ExplorerKey, False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\CLSID", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", False)
    End Sub
End Module
