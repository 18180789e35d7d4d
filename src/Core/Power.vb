Option Strict On

Namespace YouChoob.Core
    Friend Module Power
        ''' <summary>
        ''' Ends the Windows session or powers the computer down, as CompletedAction asks once the
        ''' batch is done.
        ''' </summary>
        Friend Class WindowsController
            Friend Enum RestartOptions
                LogOff
                Reboot
                ShutDown
                Suspend
                Hibernate
            End Enum

            ''' <summary>
            ''' Suspend goes through the power state; the others through Windows' shutdown.exe, where
            ''' force (/f) closes running programs without asking.
            ''' </summary>
            Friend Sub ExitWindows(ByVal how As RestartOptions, ByVal force As Boolean)
                Dim switches As String
                Select Case how
                    Case RestartOptions.Suspend
                        Application.SetSuspendState(PowerState.Suspend, force, False)
                        Exit Sub
                    Case RestartOptions.LogOff : switches = "/l"
                    Case RestartOptions.Reboot : switches = "/r"
                    Case RestartOptions.Hibernate : switches = "/h"
                    Case Else : switches = "/s"
                End Select
                If force Then switches &= " /f"
                Process.Start("shutdown.exe", switches)
            End Sub
        End Class
    End Module
End Namespace
