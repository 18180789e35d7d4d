Imports System.Reflection
Imports YouChoob

Public Class AddressBoxTests
    Inherits WindowTest

    ''' <summary>
    ''' Raises a control's event as Windows Forms does, through its protected On method.
    ''' </summary>
    Private Shared Sub Raise(ByVal control As Control, ByVal name As String, ByVal e As EventArgs)
        ' Looks the method up on Control itself, not on the control's own type, so the name must
        ' match a protected instance On method declared there; the form's handlers for that event
        ' then run as for a real event.
        GetType(Control).GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    <Fact>
    Public Sub PasteTakesALinkAndStartsItTurnsAnIdIntoAWatchAddressAndRefusesOtherText()
        Dim main As Forms.Main = StartMain(NewSettings())
        Using site As New Site
            site.AddVideo("abc12345.18.mp4", 1000)
            ' Root ends in "watch?v=", so appending the id gives a full link to the abc12345 video
            ' on the local site.
            Clipboard.SetText(site.Root & "abc12345")
            main.cmdClipboardPaste.PerformClick()
            Assert.Equal(site.Root & "abc12345", main.txtStep1_VideoPageUrl.Text)
            ' Downloaded needs both the success status and the paste button enabled again, so this
            ' waits for the whole download, up to WaitFor's 30 seconds.
            Assert.True(WaitFor(Function() Downloaded(main)))
        End Using

        ' The same id already in the box is not started again, so no page is asked for.
        main.txtStep1_VideoPageUrl.Text = "W6SMYW79-8E"
        Clipboard.SetText("W6SMYW79-8E")
        main.cmdClipboardPaste.PerformClick()
        ' A bare id on the clipboard is written back into the box as a full watch address.
        Assert.Equal("http://www.youtube.com/watch?v=W6SMYW79-8E", main.txtStep1_VideoPageUrl.Text)

        Clipboard.SetText("not a link")
        main.cmdClipboardPaste.PerformClick()
        Assert.Equal("A valid YouTube URL or ID was not found in the clipboard.", main.labStatus.Text)
    End Sub

    <Fact>
    Public Sub StartImportsTheClipboardLinkAndDownloadsIt()
        Dim settings As Types.Settings = NewSettings()
        ' Only this setting makes the clipboard link be read as the window starts; NewSettings
        ' turns it off for every other test.
        settings.Startup.AutomaticallyImportClipboardLink = True
        Using site As New Site
            site.AddVideo("abc12345.18.mp4", 1000)
            ' The clipboard is filled before StartMain because the import happens while the window
            ' loads.
            Clipboard.SetText(site.Root & "abc12345")
            Dim main As Forms.Main = StartMain(settings)
            Assert.Equal(site.Root & "abc12345", main.txtStep1_VideoPageUrl.Text)
            Assert.True(WaitFor(Function() Downloaded(main)))
        End Using
    End Sub

    <Fact>
    Public Sub DroppedLinkStartsOtherTextIsRefusedDoubleClickClearsAndDownloadNeedsText()
        Dim main As Forms.Main = StartMain(NewSettings())
        Dim box As TextBox = main.txtStep1_VideoPageUrl
        Using site As New Site
            site.AddVideo("abc12345.18.mp4", 1000)
            Raise(box, "DragDrop", New DragEventArgs(New DataObject(DataFormats.Text, site.Root & "abc12345"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Assert.True(WaitFor(Function() Downloaded(main)))
        End Using

        ' The answer is set up before the drop because the drop's message box runs a modal loop
        ' that only this timer can end.
        Dim title As Func(Of String) = OnDialog(Sub(window) window.Close())
        Raise(box, "DragDrop", New DragEventArgs(New DataObject(DataFormats.Text, "some text"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal("Dropped Link", title())

        Raise(box, "DoubleClick", EventArgs.Empty)
        Assert.Equal("", box.Text)
        ' Download stays disabled for an empty box and for one holding only spaces, and any other
        ' text enables it.
        Assert.False(main.cmdDownload.Enabled)
        box.Text = "   "
        Assert.False(main.cmdDownload.Enabled)
        box.Text = "x"
        Assert.True(main.cmdDownload.Enabled)
    End Sub
End Class
