' Stand-in for Windows 7's taskbar interop (TaskbarLib), written for this project. The taskbar
' belongs to the Windows shell, which is not here: TaskbarListClass keeps what it is told, with no
' Windows calls, so a run can read the progress, state, tooltip and clip it was last given.
Namespace TaskbarLib
    Public Enum TBPFLAG
        TBPF_NOPROGRESS = 0
        TBPF_NORMAL = 2
    End Enum

    Public Structure tagRECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    Public Interface TaskbarList
        Sub HrInit()
        Sub SetProgressValue(ByVal hwnd As Integer, ByVal ullCompleted As ULong, ByVal ullTotal As ULong)
        Sub SetProgressState(ByVal hwnd As Integer, ByVal tbpFlags As TBPFLAG)
        Sub SetThumbnailTooltip(ByVal hwnd As Integer, ByVal pszTip As String)
        Sub SetThumbnailClip(ByVal hwnd As Integer, ByRef prcClip As tagRECT)
    End Interface

    Public Class TaskbarListClass
        Implements TaskbarList

        Public Property Initialised As Boolean
        Public Property ProgressCompleted As ULong
        Public Property ProgressTotal As ULong
        Public Property ProgressState As TBPFLAG = TBPFLAG.TBPF_NOPROGRESS
        Public Property ThumbnailTooltip As String
        Public Property ThumbnailClip As tagRECT

        Public Sub HrInit() Implements TaskbarList.HrInit
            Initialised = True
        End Sub

        ''' <summary>
        ''' As on Windows, a progress value shows the bar in its normal state.
        ''' </summary>
        Public Sub SetProgressValue(ByVal hwnd As Integer, ByVal ullCompleted As ULong, ByVal ullTotal As ULong) Implements TaskbarList.SetProgressValue
            ProgressCompleted = ullCompleted
            ProgressTotal = ullTotal
            ProgressState = TBPFLAG.TBPF_NORMAL
        End Sub

        Public Sub SetProgressState(ByVal hwnd As Integer, ByVal tbpFlags As TBPFLAG) Implements TaskbarList.SetProgressState
            ProgressState = tbpFlags
        End Sub

        Public Sub SetThumbnailTooltip(ByVal hwnd As Integer, ByVal pszTip As String) Implements TaskbarList.SetThumbnailTooltip
            ThumbnailTooltip = pszTip
        End Sub

        Public Sub SetThumbnailClip(ByVal hwnd As Integer, ByRef prcClip As tagRECT) Implements TaskbarList.SetThumbnailClip
            ThumbnailClip = prcClip
        End Sub
    End Class
End Namespace
