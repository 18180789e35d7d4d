Imports YouChoob

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window the way My.Application does, on files in a folder of the
''' test's own, and pumps its messages while a test waits.
''' </summary>
Friend Module Ui
    Friend Folder As String
    Private ReadOnly Timers As New List(Of Timer)

    ''' <summary>
    ''' A new folder for the settings, statistics and downloads, with the settings a test gives
    ''' written where the program reads them.
    ''' </summary>
    Friend Function NewSettings() As Types.Settings
        Folder = Path.Combine(Path.GetTempPath(), "youchoob-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Common.Locations.File.Settings = Path.Combine(Folder, "settings.json")
        Common.Locations.File.Statistics = Path.Combine(Folder, "statistics.json")
        Dim settings As New Types.Settings
        settings.Startup.AutomaticallyImportClipboardLink = False
        settings.Downloads.DoNotPromptForFilename = True
        settings.Downloads.DefaultDirectory = Folder
        Return settings
    End Function

    Friend Function StartMain(ByVal settings As Types.Settings) As Forms.Main
        Utility.Serializer.SaveJson(settings, Common.Locations.File.Settings)
        ' A window that no answer came for would hold the test in its modal loop: a minute on,
        ' every window but the main one is closed.
        Dim watchdog As New Timer With {.Interval = 60000}
        Timers.Add(watchdog)
        AddHandler watchdog.Tick, Sub()
                                      For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          If Not TypeOf open Is Forms.Main Then open.Close()
                                      Next
                                  End Sub
        watchdog.Start()
        Dim main As Forms.Main = My.Forms.Main
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' A download has succeeded and the main window is ready for the next.
    ''' </summary>
    Friend Function Downloaded(ByVal main As Forms.Main) As Boolean
        Return main.labStatus.Text.StartsWith("Video download completed successfully.") AndAlso main.cmdClipboardPaste.Enabled
    End Function

    ''' <summary>
    ''' Runs open with an xdg-open of the test's own first on PATH, and gives what that was
    ''' handed, an argument a line.
    ''' </summary>
    Friend Function Opened(ByVal open As Action) As String
        Dim bin As String = Path.Combine(Folder, "bin"), record As String = Path.Combine(Folder, "opened.txt")
        If Not Directory.Exists(bin) Then
            Directory.CreateDirectory(bin)
            File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > '" & record & ".new' && mv '" & record & ".new' '" & record & "'" & vbLf)
            Diagnostics.Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
            Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        File.Delete(record)
        open()
        WaitFor(Function() File.Exists(record))
        Return If(File.Exists(record), File.ReadAllText(record).TrimEnd(ControlChars.Lf), Nothing)
    End Function

    Friend Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        While Not condition()
            If Date.Now > deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Runs answer on the newest window open over the main one (a message box, the quality
    ''' window), from inside its modal loop, and gives its title.
    ''' </summary>
    Friend Function OnDialog(ByVal answer As Action(Of Form)) As Func(Of String)
        Dim title As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        Timers.Add(timer)
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms.Cast(Of Form).Reverse()
                                       If Not TypeOf open Is Forms.Main AndAlso open.Visible Then
                                           timer.Stop()
                                           title = open.Text
                                           answer(open)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return Function() title
    End Function

    ''' <summary>
    ''' Closes the main window, after the download and thumbnail threads are done with it.
    ''' </summary>
    Friend Sub CloseMain(ByVal main As Forms.Main)
        WaitFor(Function() Not IsRunning(Core.EngineOld.threadDoDownload) AndAlso Not IsRunning(Core.EngineOld.threadDownloadThumbnail))
        main.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' After each test, whatever it left: answers not used, open windows, the main window.
    ''' </summary>
    Friend Sub CleanUp()
        For Each timer As Timer In Timers
            timer.Dispose()
        Next
        Timers.Clear()
        For Each open As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            If TypeOf open Is Forms.Main Then CloseMain(CType(open, Forms.Main)) Else open.Close()
        Next
    End Sub

    Private Function IsRunning(ByVal thread As Threading.Thread) As Boolean
        Return thread IsNot Nothing AndAlso thread.IsAlive
    End Function
End Module

''' <summary>
''' The video site stand-in on a free port of 127.0.0.1, serving the test's folder.
''' </summary>
Friend Class Site
    Implements IDisposable

    Private ReadOnly _site As VideoSite
    Friend ReadOnly Root As String
    Friend ReadOnly Files As String = Path.Combine(Ui.Folder, "site")

    Friend Sub New()
        Directory.CreateDirectory(Files)
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        _site = New VideoSite(port, Files)
        _site.Start()
        Root = "http://127.0.0.1:" & port & "/youtube.com/watch?v="
    End Sub

    ''' <summary>
    ''' Writes a video file of the given size in random bytes and gives its bytes.
    ''' </summary>
    Friend Function AddVideo(ByVal name As String, ByVal size As Integer) As Byte()
        Dim bytes(size - 1) As Byte
        Dim random As New Random(size)
        random.NextBytes(bytes)
        File.WriteAllBytes(Path.Combine(Files, name), bytes)
        Return bytes
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _site.Stop()
    End Sub
End Class

''' <summary>
''' A test of the main window: whatever the test leaves open is closed after it.
''' </summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CleanUp()
    End Sub
End Class
