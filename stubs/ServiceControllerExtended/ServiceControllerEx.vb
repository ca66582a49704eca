' Stand-in for ServiceControllerExtended's ServiceControllerEx over Windows' service manager, which
' Mono lacks. A service is the key HKLM\SYSTEM\CurrentControlSet\Services\<name>: its value Start
' (2 Automatic, 3 Manual, 4 Disabled) and the running state this stand-in keeps in its value Status
' (a ServiceControllerStatus). A service without a key, or disabled, can't be started.
Imports System.ServiceProcess
Imports Microsoft.Win32

Public Class ServiceControllerEx
    Private ReadOnly keyPath As String
    Private currentStatus As ServiceControllerStatus = ServiceControllerStatus.Stopped

    Public Sub New(ByVal name As String)
        keyPath = "SYSTEM\CurrentControlSet\Services\" & name
        Refresh()
    End Sub

    ''' <summary>"Automatic", "Manual" or "Disabled"; a service without a key is left as it is.</summary>
    Public WriteOnly Property StartupType As String
        Set(ByVal value As String)
            Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(keyPath, True)
                If key Is Nothing Then Exit Property
                key.SetValue("Start", Array.IndexOf(New String() {"Automatic", "Manual", "Disabled"}, value) + 2, RegistryValueKind.DWord)
            End Using
        End Set
    End Property

    Public ReadOnly Property Status As ServiceControllerStatus
        Get
            Return currentStatus
        End Get
    End Property

    Public Sub Refresh()
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(keyPath)
            currentStatus = If(key Is Nothing, ServiceControllerStatus.Stopped, CType(CInt(key.GetValue("Status", ServiceControllerStatus.Stopped)), ServiceControllerStatus))
        End Using
    End Sub

    Public Sub Start()
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(keyPath, True)
            If key Is Nothing Then Throw New InvalidOperationException("服务 " & keyPath & " 不存在。")
            If CInt(key.GetValue("Start", 3)) = 4 Then Throw New InvalidOperationException("服务 " & keyPath & " 已被禁用，无法启动。")
            key.SetValue("Status", CInt(ServiceControllerStatus.Running), RegistryValueKind.DWord)
        End Using
        Refresh()
    End Sub
End Class
