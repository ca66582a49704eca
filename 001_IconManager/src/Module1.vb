' Declares the Win32 calls and constants, plus registry helpers for desktop icon settings under
' the current user's WindowMetrics key: icon size, icon spacing, and clearing the spacing so
' Windows defaults apply. rebuidIcon makes registry changes visible: it changes the icon size,
' broadcasts a setting change, restores the size and broadcasts again. GetDriveType asks WMI for a
' logical disk's type and maps the returned code onto the DriveType enum.
Imports Microsoft.Win32
Imports System.Management

Module Module1

    Public folderPath As String

    ''' <summary>
    ''' Members take 0 to 6 in declaration order, so parsing a WMI code string such as "3" yields
    ''' LocalDisk.
    ''' </summary>
    Public Enum DriveType
        Unknown = 0
        NoRootDirectory
        RemoveableDisk
        LocalDisk
        NetworkDrive
        CompactDisk
        RamDisk
    End Enum
    
    ''' <summary>
    ''' lParam is ByRef here, so a literal is passed as the address of a temporary; SendMessageLong
    ''' passes the same slot by value.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByRef lParam As Int32) As Int32
    Public Declare Function SendMessageLong Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function SystemParametersInfo Lib "user32.dll" Alias "SystemParametersInfoA" (ByVal uiAction As Int32, ByVal uiParam As Int32, ByRef pvParam As Int64, ByVal fWinIni As Int32) As Int32
    
    Public Const WM_WININICHANGE As Int16 = 26
    Public Const WM_SETTINGCHANGE As Int16 = 26 '发送给所有顶层窗口，表示一项系统设置被改变。通常发生在调用SystemParameterInfo函数时。
    Public Const LVM_FIRST As Int16 = &H1000 '// ListView messages
    Public Const SPI_ICONHORIZONTALSPACING As Int16 = 13 '水平间距
    Public Const SPI_ICONVERTICALSPACING As Int16 = 24 '垂直间距
    Public Const SPIF_UPDATEINIFILE As Int16 = 1 '更新inifile
    Public Const SPIF_SENDWININICHANGE As Int16 = 2 '广播系统消息,错
    Public Const SPIF_SENDCHANGE As Int16 = 2 '广播WM_WININICHANGE消息对于windows
    Public Const HWND_BROADCAST As Int32 = &HFFFF '广播消息
	
    Public Sub rebuidIcon()
        Dim strOldSize As String
        Dim myKey As RegistryKey
        myKey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop\WindowMetrics", True)
        strOldSize = myKey.GetValue("Shell Icon Size")
        Application.DoEvents()
        ' The size is bumped by one and broadcast, then the old value is written back (or removed
        ' again when there was none, Windows' default of 32) and broadcast again, so the desktop
        ' rebuilds its icons at the user's size. strOldSize must parse as 0–255 or CByte throws;
        ' "32" goes to "33" and back.
        myKey.SetValue("Shell Icon Size", CStr(CByte(If(strOldSize, "32")) + 1))
   
        SendMessage(HWND_BROADCAST, WM_SETTINGCHANGE, 0, 0)
        If strOldSize Is Nothing Then myKey.DeleteValue("Shell Icon Size") Else myKey.SetValue("Shell Icon Size", strOldSize)
        SendMessage(HWND_BROADCAST, WM_SETTINGCHANGE, 0, 0)
        myKey.Close()
    End Sub

    ''' <summary>
    ''' 获取磁盘类型
    ''' </summary>
    ''' <param name="strDrive">驱动器名（如C:\)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetDriveType(ByVal strDrive As String) As DriveType
        ' Only the first two characters are kept, so "C:\" and "C:" both give the path
        ' Win32_LogicalDisk='C:'; a string shorter than two characters makes Substring throw.
        strDrive = "Win32_LogicalDisk='" & strDrive.Substring(0, 2) & "'"
        Dim disk As New ManagementObject(strDrive)
        ' A code outside 0 to 6 still parses by value but matches no named member.
        Return [Enum].Parse(GetType(DriveType), disk("DriveType").ToString)
    End Function

    Public Sub killExplorer()
        Dim myP As Process
        ' Each process is killed separately and any failure is swallowed, so one process that
        ' cannot be ended does not stop the rest.
        For Each myP In Process.GetProcessesByName("EXPLORER")
            Try
                myP.Kill()
            Catch
            End Try
        Next
    End Sub

    Private Const WindowMetricsKey As String = "Control Panel\Desktop\WindowMetrics"

    '桌面图标尺寸（像素）
    Public Property ShellIconSize() As String
        Get
            ' Opens the key read-only and returns the stored string, or Nothing when the value is
            ' absent.
            Return Registry.CurrentUser.OpenSubKey(WindowMetricsKey).GetValue("Shell Icon Size")
        End Get
        Set(ByVal value As String)
            ' CreateSubKey opens the key writable, creating it first if it does not exist.
            Registry.CurrentUser.CreateSubKey(WindowMetricsKey).SetValue("Shell Icon Size", value)
        End Set
    End Property

    '水平间距（注册表中的负值）
    Public WriteOnly Property IconSpacing() As String
        Set(ByVal value As String)
            Registry.CurrentUser.CreateSubKey(WindowMetricsKey).SetValue("IconSpacing", value)
        End Set
    End Property

    '垂直间距（注册表中的负值）
    Public WriteOnly Property IconVerticalspacing() As String
        Set(ByVal value As String)
            Registry.CurrentUser.CreateSubKey(WindowMetricsKey).SetValue("IconVerticalSpacing", value)
        End Set
    End Property

    '删除两个间距, Windows 使用默认值
    Public Sub delSpacing()
        Dim myKey As RegistryKey = Registry.CurrentUser.CreateSubKey(WindowMetricsKey)
        ' Passing False turns a missing value into a no-op, so this can run when no spacing was
        ' ever set.
        myKey.DeleteValue("IconSpacing", False)
        myKey.DeleteValue("IconVerticalSpacing", False)
    End Sub

    '设置 ListView 的图标间距 (LVM_SETICONSPACING)
    Public Sub ListViewSetSpacing(ByVal lv As ListView, ByVal cx As Integer, ByVal cy As Integer)
        ' lParam packs cy into the high word and cx into the low word, e.g. cx 75 and cy 90 give
        ' 90 * 65536 + 75 = 5898315.
        SendMessageLong(lv.Handle.ToInt32, LVM_FIRST + 53, 0, cy * &H10000 + cx)
    End Sub
End Module
