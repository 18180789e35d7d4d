' Runs the step chosen in the shared Action field after work completes; the field defaults to
' DoNothing. Closing the application goes through the main form. Each other handled choice maps
' onto a WindowsController.ExitWindows restart option, passing False as the second argument.
Option Strict On

Imports YouChoob.Common

Namespace YouChoob.Core
    Friend Class CompletedAction
        Friend Shared Action As Enumerations.CompletionAction = Enumerations.CompletionAction.DoNothing

        Friend Shared Sub Perform()
            If Action = Enumerations.CompletionAction.DoNothing Then Exit Sub
            If Action = Enumerations.CompletionAction.CloseApplication Then
                ' Returns right after closing, so no WindowsController is created for this choice.
                Common.Forms.Main.Close()
                Exit Sub
            End If

            Dim wc As New Power.WindowsController
            ' A value that matches none of these cases passes through without effect.
            Select Case Action
                Case Enumerations.CompletionAction.LogOff : wc.ExitWindows(Power.WindowsController.RestartOptions.LogOff, False)
                Case Enumerations.CompletionAction.Restart : wc.ExitWindows(Power.WindowsController.RestartOptions.Reboot, False)
                Case Enumerations.CompletionAction.Hibernate : wc.ExitWindows(Power.WindowsController.RestartOptions.Hibernate, False)
                Case Enumerations.CompletionAction.Suspend : wc.ExitWindows(Power.WindowsController.RestartOptions.Suspend, False)
                Case Enumerations.CompletionAction.Shutdown : wc.ExitWindows(Power.WindowsController.RestartOptions.ShutDown, False)
            End Select
        End Sub
    End Class
End Namespace
