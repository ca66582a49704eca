''' <summary>
''' Backs up the whole registry to a user-chosen .reg file and restores one, showing progress in the
''' "LIStatus" item of the "statusBar1" bar passed in. BackupReg runs regedit /e and judges success
''' by file size, setting blnRegBackuped. RestoreReg runs regedit /s and treats a non-zero exit code
''' as failure. Both dispose the passed dialog once they have read the file name.
''' </summary>
Module Module2

    ''' <summary>
    ''' BackupReg sets this to True after a successful backup; nothing here resets it.
    ''' </summary>
    Public blnRegBackuped As Boolean = False

    Public Sub BackupReg(sfdBackupReg As System.Windows.Forms.SaveFileDialog, ByVal StatusBar As DevComponents.DotNetBar.Bars, isMainForms As Boolean)
        With sfdBackupReg
            ' The suggested name carries the date as yyyyMMdd, so two backups on one day propose
            ' the same name and OverwritePrompt asks before replacing it.
            .FileName = "BackupRegistry(" + Format(Now, "yyyyMMdd") + ")"
            .AddExtension = True
            .DefaultExt = "reg"
            .Filter = "注册表文件（*.reg）|*.reg"
            .InitialDirectory = "c:\"
            .OverwritePrompt = True
            .Title = "备份注册表"
            If .ShowDialog() = DialogResult.OK Then
                Dim RegFileName As String = .FileName
                .Dispose()
                StatusBar("statusBar1").Items("LIStatus").Text = "正在备份注册表，请稍等..."
                ' Lets the status text repaint before the blocking export starts.
                Application.DoEvents()
                Try
                    Shell("regedit /e """ + RegFileName + """", vbNormalFocus, True)
                    System.Threading.Thread.Sleep(5000)
                    Dim regFI As New IO.FileInfo(RegFileName)
                    ' Bytes divided twice by 1024 give megabytes, so a file of 31,457,281 bytes
                    ' just passes; a smaller export counts as a failure even though the file
                    ' exists.
                    If regFI.Exists AndAlso regFI.Length / 1024 / 1024 > 30 Then
                        blnRegBackuped = True
                        StatusBar("statusBar1").Items("LIStatus").Text = "注册表已成功备份！"
                        If isMainForms Then
                            If MessageBox.Show("注册表备份完成，您想查看它吗？", "完成", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = DialogResult.Yes Then
                                Process.Start("explorer", "/e, /select, " + RegFileName)
                            End If
                        Else
                            MessageBox.Show("注册表已成功备份！", "完成", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        End If
                    Else
                        MessageBox.Show("备份注册表失败！", "完成", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Catch ex As Exception
                    ' The status text keeps its in-progress message here.
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when regedit exits with 0; on a failure or a cancelled dialog it returns
    ''' False, the default for Boolean.
    ''' </summary>
    Public Function RestoreReg(ByVal ofdResRegistry As OpenFileDialog, ByVal StatusBar As DevComponents.DotNetBar.Bars) As Boolean
        With ofdResRegistry
            .Filter = "注册表文件（*.reg）|*.reg"
            .Title = "还原注册表"
            .InitialDirectory = "c:\"
            If .ShowDialog() = DialogResult.OK Then
                Dim RegFileName As String = .FileName
                .Dispose()
                StatusBar("statusBar1").Items("LIStatus").Text = "正在还原注册表，请稍等..."
                Application.DoEvents()
                Try

                    ' regedit ends with a non-zero code when it could not import the file.
                    Dim objRegedit As Process = Process.Start("regedit.exe", "/s """ + RegFileName + """")
                    objRegedit.WaitForExit()
                    ' Turning the exit code into an exception sends both failures through the one
                    ' Catch.
                    If objRegedit.ExitCode <> 0 Then Throw New IO.IOException(RegFileName)
                    MessageBox.Show("已成功还原注册表！", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    StatusBar("statusBar1").Items("LIStatus").Text = "已成功还原注册表！"

                    Return True
                Catch
                    MessageBox.Show("未能还原注册表！", "失败", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    StatusBar("statusBar1").Items("LIStatus").Text = "未能还原注册表！"
                    Return False
                End Try
            End If
        End With
    End Function
End Module
