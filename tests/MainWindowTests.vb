Imports System.Net
Imports System.Net.Sockets

Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so ClearSettings closes
    ''' the forms a test leaves open and removes its registry keys before the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ClearSettings()
    End Sub

    <Fact>
    Public Sub StartTakesTheAppFolderFromTheRegistryElseTheStartupFolder()
        ResetSettings("appdir", "/srv/thinclients")
        StartMain().Close()
        Assert.Equal("/srv/thinclients", Globals.strAppdir)

        ResetSettings()
        ' ResetSettings always writes appdir and sets Globals.strAppdir to Nothing, so the value
        ' is deleted here to reach the fallback on the next start.
        Registry.LocalMachine.OpenSubKey(ConfigKey, True).DeleteValue("appdir")
        StartMain().Close()
        Assert.Equal(Application.StartupPath, Globals.strAppdir)

        ' A CheckUpdate that is no number fails both reads; the window still loads.
        ResetSettings("appdir", "/srv/thinclients", "CheckUpdate", "no")
        StartMain().Close()
        Assert.Equal(Application.StartupPath, Globals.strAppdir)
    End Sub

    ''' <summary>Serves one request on loopback, as the proxy of the update check.</summary>
    Private Function ServeVersionFile(ByVal body As String) As Threading.Tasks.Task(Of String)
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' Port 0 lets the system pick a free port; with the default proxy pointed at it, a request
        ' made through that proxy arrives here with its full URL in the request line.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
        Return Threading.Tasks.Task.Run(
            Function()
                Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    Dim reader As New StreamReader(stream)
                    Dim requestLine As String = reader.ReadLine()
                    ' Skips the headers; at the end of the stream ReadLine gives Nothing, which VB
                    ' also counts as equal to an empty string, so the loop ends there too.
                    Do Until reader.ReadLine() = ""
                    Loop
                    Dim reply() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body)
                    stream.Write(reply, 0, reply.Length)
                    ' Only one request is served: the listener stops before the task returns the
                    ' request line.
                    listener.Stop()
                    Return requestLine
                End Using
            End Function)
    End Function

    Private Function WaitForUpdatePrompt() As Form
        ' Polls for about three seconds, 30 times 100 ms, pumping messages each time so the prompt
        ' can appear; Nothing means no prompt came.
        For i As Integer = 1 To 30
            Application.DoEvents()
            Dim prompt As Form = OpenForms().FirstOrDefault(Function(f) f.Text = "PelmeNia update check")
            If prompt IsNot Nothing Then Return prompt
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub UpdateCheckPromptsOnlyWhenTheVersionFileIsLongerThanTwoBytes()
        ' Writing CheckUpdate here keeps StartMain from setting it to 0, so the update check runs.
        ResetSettings("CheckUpdate", 1)
        Dim request As Threading.Tasks.Task(Of String) = ServeVersionFile("211")
        StartMain().Close()
        Dim prompt As Form = WaitForUpdatePrompt()
        Assert.NotNull(prompt)
        ' Invoke sets the answer on the prompt's own thread, and setting DialogResult closes the
        ' modal prompt.
        prompt.Invoke(Sub() prompt.DialogResult = DialogResult.No)
        Assert.Equal("GET http://pelmenia.com/update/210/version.txt HTTP/1.1", request.Result)

        ' With a two-byte body, waiting for the request first makes sure the check has had its
        ' reply before the prompt's absence is checked.
        request = ServeVersionFile("21")
        StartMain().Close()
        request.Wait()
        Assert.Null(WaitForUpdatePrompt())
    End Sub

    <Fact>
    Public Sub PxeBootCdCopiesNetbootIsoToTheChosenFileOnlyWhenConfirmed()
        ResetSettings()
        Dim target As String = Path.Combine(Path.GetTempPath(), "pxe-boot-cd.iso")
        File.Delete(target)
        Dim main As frmMain = StartMain()
        ' Answer hands its replies in turn to the modal dialogs a timer finds; Cancel at the first
        ' dialog must leave no file, which is why the target was deleted beforehand.
        Answer(DialogResult.Cancel)
        main.mstToolsPXECD.PerformClick()
        Assert.False(File.Exists(target))

        ' OK confirms the first dialog, then the path is typed into the save dialog that follows.
        Answer(DialogResult.OK, target)
        main.mstToolsPXECD.PerformClick()
        main.Close()
        Assert.Equal(File.ReadAllBytes(AppFolder & "/data/netboot.iso"), File.ReadAllBytes(target))
    End Sub

    <Fact>
    Public Sub PxeBootFloppyWritesNetbootImgWithDiskWrite()
        ResetSettings()
        Dim main As frmMain = StartMain()
        Answer(DialogResult.OK)
        main.mstToolsPXEFloppy.PerformClick()
        main.Close()
        ' ResetSettings deleted A.img, so waiting up to ten seconds for a non-empty file passes
        ' only on a fresh write.
        Assert.True(WaitForFile(AppFolder & "/A.img"))
        Assert.Equal(File.ReadAllBytes(AppFolder & "/data/netboot.img"), File.ReadAllBytes(AppFolder & "/A.img"))
    End Sub

    <Fact>
    Public Sub ClientAndDhcpEntriesOpenTheWizardInTheirMode()
        ResetSettings()
        Dim entries As New Dictionary(Of Func(Of frmMain, ToolStripMenuItem), Func(Of frmWizard, RadioButton)) From {
            {Function(m) m.mstToolsClientPXE, Function(w) w.radNetboot},
            {Function(m) m.mstToolsClientCD, Function(w) w.radStandaloneCD},
            {Function(m) m.mstToolsDHCP, Function(w) w.radDHCPconfig}}
        For Each entry In entries
            Dim wizard As frmWizard = StartWizard(entry.Key)
            Assert.True(wizard.pnlStepIntro.Visible)
            Assert.True(entry.Value(wizard).Checked)
            wizard.Close()
        Next
    End Sub

    ''' <summary>
    ''' Run by ExitAndCloseEndTheProgram in a process of its own: clicks File > Exit, or Close.
    ''' </summary>
    Public Shared Function Main(ByVal args() As String) As Integer
        ResetSettings()
        Dim window As frmMain = StartMain()
        If args(0) = "Close" Then window.btnClose.PerformClick() Else window.mstFileExit.PerformClick()
        ' Reaching this return exits with 1, so the 0 the test expects can come only from the
        ' click ending the process first.
        Return 1
    End Function

    <Fact>
    Public Sub ExitAndCloseEndTheProgram()
        For Each command As String In {"Exit", "Close"}
            ' The test assembly runs under mono as a program, with the command as its argument,
            ' which reaches Main above.
            Dim program As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(MainWindowTests).Assembly.Location & """ " & command) With {.UseShellExecute = False})
            Assert.True(program.WaitForExit(30000))
            Assert.Equal(0, program.ExitCode)
        Next
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        ResetSettings()
        Dim main As frmMain = StartMain()
        Answer(DialogResult.OK)
        main.mstHelpInfo.PerformClick()
        main.Close()
        ' Single also checks that exactly one dialog was answered; each entry holds its title and
        ' its label texts.
        Assert.Equal("About PelmeNia: Version 2.10 PelmeNia", Answered.Single())
    End Sub

    <Fact>
    Public Sub HomepageOpensTheAddressInTheBrowser()
        ResetSettings()
        Dim main As frmMain = StartMain()
        main.PelmeNiaHompageToolStripMenuItem.PerformClick()
        main.Close()
        Assert.True(WaitForFile(AppFolder & "/browser.log"))
        Assert.Equal("http://pelmeNia.com", File.ReadAllText(AppFolder & "/browser.log").Trim())

        ' With no browser at all, the menu item and the link report the error and return.
        main = StartMain()
        ' Renaming the executable leaves no browser to start; Finally puts it back even when an
        ' assertion fails.
        File.Move(AppFolder & "/browser/IExplore.exe", AppFolder & "/browser/IExplore.off")
        Try
            For Each click As Action In {Sub() main.PelmeNiaHompageToolStripMenuItem.PerformClick(),
                                         Sub() CallPrivate(main.llbHomepage, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(main.llbHomepage.Links(0)))}
                Dim clicked As Threading.Tasks.Task = Threading.Tasks.Task.Run(click)
                ' Wait rethrows a faulted task as AggregateException; a click still running after
                ' ten seconds makes Wait return False, and Assert.Throws then fails.
                Assert.Throws(Of AggregateException)(Function() clicked.Wait(10000))
            Next
        Finally
            File.Move(AppFolder & "/browser/IExplore.off", AppFolder & "/browser/IExplore.exe")
            main.Close()
        End Try
    End Sub
End Class
