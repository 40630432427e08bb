Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Each test serves its own folder with Python's http.server on a free loopback port, as
''' stubs/update/ is served, and points the program at it with RENAMETOOL_UPDATE_URL.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    Private ReadOnly ServerDir As String = Path.Combine(Path.GetTempPath(), "rt-server-" & Guid.NewGuid().ToString("N"))
    Private Server As Process

    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>Serves ServerDir holding version.txt with the given text.</summary>
    Private Sub Serve(version As String)
        Directory.CreateDirectory(ServerDir)
        File.WriteAllText(Path.Combine(ServerDir, "version.txt"), version)
        Dim port = FreePort()
        Server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory " & ServerDir) With {.UseShellExecute = False})
        Harness.Pump(Function()
                         Try
                             Using c As New TcpClient("127.0.0.1", port)
                                 Return True
                             End Using
                         Catch
                             Return False
                         End Try
                     End Function)
        Environment.SetEnvironmentVariable("RENAMETOOL_UPDATE_URL", "http://127.0.0.1:" & port & "/")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("RENAMETOOL_UPDATE_URL", Nothing)
        If Server IsNot Nothing Then Server.Kill() : Server.WaitForExit()
        If Directory.Exists(ServerDir) Then Directory.Delete(ServerDir, True)
    End Sub

    Private Function Leftovers() As String()
        Return {"version.txt", "update.bat", "Update.done"}.Where(Function(n) File.Exists(Path.Combine(Harness.ProgramDir, n))).ToArray()
    End Function

    <Fact>
    Public Sub Update_EqualVersionHasNoUpdate()
        Dim v = GetType(RenameTool).Assembly.GetName().Version
        Serve("V." & v.Major & "." & v.Minor & "." & v.Build & ".Hinweis")
        Using h As New Harness()
            h.Form.BTNupdate.PerformClick()
            Assert.Equal({"Kein Update verfügbar"}, h.Captions)
            Assert.Empty(Leftovers())
            ' An older version is no update, even with a higher minor number or build.
            File.WriteAllText(Path.Combine(ServerDir, "version.txt"), "V." & (v.Major - 1) & "." & (v.Minor + 1) & "." & (v.Build + 1) & ".Alt")
            h.Form.BTNupdate.PerformClick()
            Assert.Equal({"Kein Update verfügbar", "Kein Update verfügbar"}, h.Captions)
        End Using
    End Sub

    <Fact>
    Public Sub Update_NewerVersionAnsweredNoChangesNothing()
        Serve("V.99.0.0.Neue Funktionen")
        Using h As New Harness()
            h.Answers.Enqueue(DialogResult.No)
            h.Form.BTNupdate.PerformClick()
            Assert.Contains("Aktuelle Version: V.99.0 Build: 0", h.Texts.Single())
            Assert.Empty(Leftovers())
            Assert.False(h.Form.IsDisposed)
        End Using
    End Sub

    ''' <summary>
    ''' The update names its files after Application.ExecutablePath, which is the program only in
    ''' its own process; so the program runs as its users start it, answered through the display.
    ''' </summary>
    <Fact>
    Public Sub Update_NewerVersionAnsweredYesDownloadsTheProgramAndWritesTheBatch()
        Serve("V.99.0.0.Neue Funktionen")
        Dim payload(230999) As Byte   ' UpdateFileSizeEXE: the least size the download must have
        payload(0) = 77
        File.WriteAllBytes(Path.Combine(ServerDir, "RenameTool.exe"), payload)
        Dim program = Process.Start(New ProcessStartInfo("mono", Path.Combine(Harness.ProgramDir, "RenameTool.exe")) With {.UseShellExecute = False})
        Try
            XDo("search --sync --onlyvisible --name ^Rename-Tool.BETA windowfocus --sync key alt+p")
            XDo("search --sync --onlyvisible --name ^RenameTool$ windowfocus --sync key Return")
            ' Running update.bat is Windows' part: here Shell cannot start it and says so.
            XDo("search --sync --onlyvisible --name ^FehlerNr.1030$")
            Assert.Equal(payload, File.ReadAllBytes(Path.Combine(Harness.ProgramDir, "RenameTool-update.exe")))
            Dim bat = File.ReadAllText(Path.Combine(Harness.ProgramDir, "update.bat"))
            Assert.Contains("""RenameTool.exe Update.done", bat)
            Assert.Contains("""RenameTool-update.exe RenameTool.exe", bat)
            Assert.Contains("start ", bat)
        Finally
            program.Kill()
            program.WaitForExit()
            For Each n In {"RenameTool-update.exe", "update.bat", "version.txt"}
                File.Delete(Path.Combine(Harness.ProgramDir, n))
            Next
        End Try
    End Sub

    ''' <summary>
    ''' Runs xdotool; a search fails with BadWindow when a window closes while it walks the tree
    ''' (nothing has been sent then), so a failed run is tried again.
    ''' </summary>
    Private Shared Sub XDo(arguments As String)
        Dim fehler As String = Nothing
        For Versuch = 1 To 5
            Dim p = Process.Start(New ProcessStartInfo("timeout", "30 xdotool " & arguments) With {.UseShellExecute = False, .RedirectStandardError = True})
            fehler = p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode = 0 Then Exit Sub
            If p.ExitCode = 124 Then Exit For   ' timed out: the window never came
        Next
        Assert.True(False, arguments & ": " & fehler)
    End Sub

    <Fact>
    Public Sub Update_NoServerReportsTheFailure()
        Environment.SetEnvironmentVariable("RENAMETOOL_UPDATE_URL", "http://127.0.0.1:" & FreePort() & "/")
        Using h As New Harness()
            h.Answers.Enqueue(DialogResult.Cancel)
            h.Form.BTNupdate.PerformClick()
            Assert.Equal({"FehlerNr.1027", "Update Fehler"}, h.Captions)
        End Using
    End Sub

    <Fact>
    Public Sub Update_DoneMarkerIsReportedAndRemoved()
        File.WriteAllText(Path.Combine(Harness.ProgramDir, "Update.done"), "")
        Using h As New Harness()
            Assert.Contains("erfolgreich beendet", h.Texts.Single())
            Assert.Empty(Leftovers())
        End Using
    End Sub
End Class
