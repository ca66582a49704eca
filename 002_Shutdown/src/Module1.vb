' Sets the Event Log and then the Task Scheduler service to start automatically, starting either
' one if it is not running, and returns whether that succeeded.
Imports System.Threading
Imports Microsoft.Win32

Module Module1

    Dim oSCE As ServiceControllerExtended.ServiceControllerEx

    Public Function EnableTaskScheduler() As Boolean
        oSCE = New ServiceControllerExtended.ServiceControllerEx("Event Log")
        oSCE.StartupType = "Automatic"
        oSCE.Refresh()
        Application.DoEvents()
        If oSCE.Status <> ServiceProcess.ServiceControllerStatus.Running Then
            Try
                oSCE.Start()
                Thread.Sleep(2000)
            Catch
                ' If Event Log fails to start, the function returns False without touching Task
                ' Scheduler.
                EnableTaskScheduler = False
                Exit Function
            End Try
        End If

        oSCE = New ServiceControllerExtended.ServiceControllerEx("Task Scheduler")
        oSCE.StartupType = "Automatic"
        oSCE.Refresh()
        Application.DoEvents()
        If oSCE.Status <> ServiceProcess.ServiceControllerStatus.Running Then
            Try
                oSCE.Start()
                ' The fixed two-second pause is not followed by a second status check.
                Thread.Sleep(2000)
                EnableTaskScheduler = True
            Catch
                EnableTaskScheduler = False
            End Try
        Else
            ' A service that is already running counts as success.
            Return True
        End If
    End Function
End Module
