Imports System.Management
Imports System.Net.NetworkInformation
Imports System.ServiceProcess

''' <summary>
''' Each test starts from ResetSettings, drives frmWizard panel by panel through ClickNext, then
''' checks the registry values, files and services the wizard left behind; xUnit disposes the
''' instance after each test, so ClearSettings runs after every test.
''' </summary>
Public Class WizardTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        ClearSettings()
    End Sub

    ''' <summary>
    ''' Lists the client's file system (the squashfs initrd inside an NBI or ISO image) and prints
    ''' its defaults file, with Debian's unsquashfs.
    ''' </summary>
    Private Function ReadInitrd(ByVal image As String) As String
        ' The image is decoded as ASCII so that IndexOf on the squashfs magic "hsqs" returns a
        ' character index equal to the byte offset, since ASCII maps each byte to one character.
        Dim bytes() As Byte = File.ReadAllBytes(image)
        Dim offset As Integer = Text.Encoding.ASCII.GetString(bytes).IndexOf("hsqs")
        Dim output As String = ""
        ' Both runs pass the same -o offset so that unsquashfs skips the container bytes ahead of
        ' the squashfs, and their outputs are joined so callers can search file paths and defaults
        ' settings in one string.
        For Each arguments As String In {"-lc " & image, "-cat " & image & " defaults"}
            Dim unsquashfs As Process = Process.Start(New ProcessStartInfo("unsquashfs", "-o " & offset & " " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' The output is read to its end before WaitForExit, so the child never waits on a full
            ' output pipe while the test waits on the child.
            output &= unsquashfs.StandardOutput.ReadToEnd()
            unsquashfs.WaitForExit()
        Next
        Return output
    End Function

    <Fact>
    Public Sub IntroShowsTheVersionAndStoresTheUpdateChoiceThatStartReads()
        ' The update check starts stored as on, so the first wizard must show the box checked.
        ResetSettings("CheckUpdate", 1)
        Dim main As frmMain = StartMain()
        ' The second wizard of the same run shows, and stores again, the choice of the first.
        For Each shown As Boolean In {True, False}
            Dim wizard As frmWizard = OpenWizard(main, Function(m) m.mstToolsClientPXE)
            Assert.Equal("Version 2.10", wizard.lblVersion.Text)
            Assert.Equal(shown, wizard.chkCheckForUpdates.Checked)
            ' Only the first pass unchecks the box; the second pass expects it unchecked, which
            ' shows that the choice carries over within the same main form.
            If shown Then wizard.chkCheckForUpdates.Checked = False
            ClickNext(wizard)
            Assert.True(wizard.pnlStepClient.Visible)
            wizard.Close()
        Next
        main.Close()
        ' After both wizards close, CheckUpdate holds 0, the value the unchecked box stored.
        Assert.Equal(0, Registry.LocalMachine.OpenSubKey(ConfigKey).GetValue("CheckUpdate"))

        ' Setting the global to True before a new main form starts shows that startup overwrites
        ' it with the stored 0.
        Globals.bolCheckForUpdates = True
        StartMain().Close()
        Assert.False(Globals.bolCheckForUpdates)
    End Sub

    <Fact>
    Public Sub WritePermissionCheckNeedsTheTftpRoot()
        ResetSettings()
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsClientPXE)
        Assert.True(CallPrivate(wizard, "TestWriteTempAndTFTPdir"))
        Registry.LocalMachine.OpenSubKey(ConfigKey, True).SetValue("TFTP_root", "/nonexistent/TFTP_root")
        ' GetTFTPdirectory is called between the two checks so that the wizard rereads the
        ' TFTP_root value just written; the second check then fails on the missing folder.
        CallPrivate(wizard, "GetTFTPdirectory")
        Assert.False(CallPrivate(wizard, "TestWriteTempAndTFTPdir"))
        wizard.Close()
    End Sub

    <Fact>
    Public Sub NetworkClientIsBuiltIntoTheTftpRootAndTheBootServiceRestarted()
        ' A dhcp_check of 0 is the value that radFirsttimeHaveDHCP stores, so no DHCP step appears
        ' and the TFTP service later gets Services 1.
        ResetSettings("dhcp_check", 0)
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsClientPXE)
        ' Five clicks from the intro reach the Net step, and two more reach the step holding
        ' cboKeyboard.
        ClickNext(wizard, 5)
        wizard.radNetThisDriver.Checked = True
        wizard.cboNetThisDriver.SelectedIndex = 1
        ClickNext(wizard, 2)
        ' Index 14 is the entry that the initrd check below expects as KEYBOARD_MAP=de.
        wizard.cboKeyboard.SelectedIndex = 14
        ClickNext(wizard)
        Assert.True(wizard.pnlStepTFTP.Visible)
        ClickNext(wizard)
        Assert.True(wizard.pnlStepFinished.Visible)
        Assert.Equal("Finish", wizard.cmdNext.Text)
        ClickNext(wizard)
        Assert.True(wizard.IsDisposed)

        Dim client As String = AppFolder & "/TFTP_root/client"
        Assert.Equal(&H1B031336, BitConverter.ToInt32(File.ReadAllBytes(client), 0))
        Dim initrd As String = ReadInitrd(client)
        ' The second network driver puts 8139too.ko and mii.ko into the initrd and leaves out
        ' e100.ko, which the CD test finds when no network choice is made.
        Assert.Contains("drivers/8139too.ko", initrd)
        Assert.Contains("drivers/mii.ko", initrd)
        Assert.DoesNotContain("drivers/e100.ko", initrd)
        ' With no graphics choice made, the VESA X driver is packed.
        Assert.Contains("x11_drv/vesa_drv.o", initrd)
        Assert.Contains("KEYBOARD_MAP=de", initrd)
        ' The TFTPD32 key must serve from the TFTP_root under AppFolder, and the TS TFTP service
        ' must be running once the wizard finishes.
        Dim tftpd As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\TFTPD32")
        Assert.Equal(1, tftpd.GetValue("Services"))
        Assert.Equal(AppFolder & "\TFTP_root", tftpd.GetValue("BaseDirectory"))
        Assert.Equal(ServiceControllerStatus.Running, New ServiceController("TS TFTP").Status)
    End Sub

    <Fact>
    Public Sub CdClientIsBuiltIntoAnIsoAtTheChosenFile()
        ResetSettings()
        Dim target As String = Path.Combine(Path.GetTempPath(), "cd-client.iso")
        ' Deleting the target first means every later check reads a file this run wrote.
        File.Delete(target)
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsClientCD)
        ClickNext(wizard, 3)
        wizard.radImageBoot.Checked = True
        ClickNext(wizard)
        ' The 800x600 choice and the second graphics driver come back below as SCREEN_RESOLUTION
        ' and X_DRIVER_NAME in the initrd's defaults.
        wizard.radGraph800.Checked = True
        wizard.radGraphThisDriver.Checked = True
        wizard.cboGraphThisDriver.SelectedIndex = 1
        ClickNext(wizard, 4)
        Assert.True(wizard.pnlStepISO.Visible)
        ' The queued answer becomes the path that the file dialog opened by cmdISOChoose returns,
        ' which the text box must then show.
        Answer(target)
        wizard.cmdISOChoose.PerformClick()
        Assert.Equal(target, wizard.txtISOChoose.Text)
        ' The file dialog may leave the current folder at the chosen file's.
        Environment.CurrentDirectory = Path.GetDirectoryName(target)
        ClickNext(wizard)
        Assert.True(wizard.pnlStepFinished.Visible)
        wizard.Close()

        Dim iso As String = Text.Encoding.ASCII.GetString(File.ReadAllBytes(target))
        ' An ISO 9660 volume descriptor starts in sector 16 (16 × 2048 = 0x8000), with its
        ' identifier CD001 one byte in, at 0x8001.
        Assert.Equal("CD001", iso.Substring(&H8001, 5))
        Assert.Contains("append initrd=initrd load_ramdisk=1 ramdisk_blocksize=4096 console=ttyS3 root=/dev/ram0 ramdisk_size=262144 splash=silent vga=788", iso)
        Assert.Contains("placeholder boot image 12", iso)
        ' ReadInitrd works on the ISO too, because it scans the whole image for the squashfs
        ' magic.
        Dim initrd As String = ReadInitrd(target)
        Assert.Contains("SCREEN_RESOLUTION=""800x600""", initrd)
        Assert.Contains("X_DRIVER_NAME=""radeon""", initrd)
        Assert.Contains("drivers/e100.ko", initrd)
    End Sub

    <Fact>
    Public Sub FloppyStepWritesTheBootFloppy()
        ResetSettings()
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsClientPXE)
        ClickNext(wizard)
        wizard.radCreateFloppy.Checked = True
        ClickNext(wizard)
        Assert.True(wizard.pnlStepFloppy.Visible)
        wizard.cmdWriteFloppy.PerformClick()
        ' The floppy image may appear only after the click returns, so the test waits for it
        ' before comparing it byte for byte with data/netboot.img.
        Assert.True(WaitForFile(AppFolder & "/A.img"))
        Assert.Equal(File.ReadAllBytes(AppFolder & "/data/netboot.img"), File.ReadAllBytes(AppFolder & "/A.img"))
        ClickNext(wizard)
        Assert.True(wizard.pnlStepFinished.Visible)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub BootCdStepNeedsAFileNameThenCopiesNetbootIso()
        ResetSettings()
        Dim target As String = Path.Combine(Path.GetTempPath(), "boot-cd.iso")
        File.Delete(target)
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsClientPXE)
        ClickNext(wizard)
        wizard.radCreatebootCD.Checked = True
        ClickNext(wizard)
        ' Clicking Next with no file name must raise exactly one message, answered OK, and leave
        ' the wizard on the ISO step.
        Answer(DialogResult.OK)
        ClickNext(wizard)
        Assert.True(wizard.pnlStepISO.Visible)
        Assert.Single(Answered)

        ' With a name typed in, Next copies data/netboot.iso to it unchanged.
        wizard.txtISOChoose.Text = target
        ClickNext(wizard)
        Assert.True(wizard.pnlStepFinished.Visible)
        wizard.Close()
        Assert.Equal(File.ReadAllBytes(AppFolder & "/data/netboot.iso"), File.ReadAllBytes(target))
    End Sub

    ''' <summary>Runs the DHCP flow with the given choice and returns the wizard at its end.</summary>
    Private Function ConfigureDhcp(ByVal choice As Func(Of frmWizard, RadioButton)) As frmWizard
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsDHCP)
        ' Two clicks from the intro reach the first-time DHCP panel.
        ClickNext(wizard, 2)
        Assert.True(wizard.pnlFirstTime.Visible)
        choice(wizard).Checked = True
        ClickNext(wizard)
        ' The NIC step is shown only for some choices; when it is, the first listed adapter is
        ' picked.
        If wizard.pnlStepNIC.Visible Then
            wizard.cboNIC.SelectedIndex = 0
            ClickNext(wizard)
        End If
        Assert.True(wizard.pnlStepTFTP.Visible)
        ClickNext(wizard)
        Assert.True(wizard.pnlStepFinished.Visible)
        Return wizard
    End Function

    <Fact>
    Public Sub DhcpStepStoresTheChoiceAndSetsUpTheBuiltInDhcpServer()
        ResetSettings()
        Dim wizard As frmWizard = ConfigureDhcp(Function(w) w.radFirsttimeBuiltinDHCP)
        ' The adapter list is copied before Close, while the combo box still holds its items.
        Dim adapters As List(Of String) = wizard.cboNIC.Items.Cast(Of String)().ToList()
        wizard.Close()
        ' The built-in server choice stores dhcp_check 2 and sets TFTPD32 Services to 5, where an
        ' existing DHCP server gives 0 and 1 below.
        Assert.Equal(2, Registry.LocalMachine.OpenSubKey(ConfigKey).GetValue("dhcp_check"))
        Assert.Equal(5, Registry.LocalMachine.OpenSubKey("SOFTWARE\TFTPD32").GetValue("Services"))
        Assert.Equal(ServiceControllerStatus.Running, New ServiceController("TS TFTP").Status)

        ' The adapters with a fixed address are this machine's, and the first now has 10.223.0.1 too.
        Dim addresses = NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.NetworkInterfaceType <> NetworkInterfaceType.Loopback).
            SelectMany(Function(n) n.GetIPProperties().UnicastAddresses).Select(Function(a) a.Address.ToString())
        ' Each adapter entry begins with an address followed by a space, and that address must
        ' belong to one of this machine's non-loopback interfaces.
        Assert.All(adapters, Sub(a) Assert.Contains(a.Split(" "c)(0), addresses))
        ' With no adapters listed, the fixed-address check is skipped.
        If adapters.Count > 0 Then
            Dim fixedAdapters = New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration Where IPEnabled = True AND DHCPEnabled = False").Get().Cast(Of ManagementObject)()
            Assert.Contains("10.223.0.1", CType(fixedAdapters.First()("IPAddress"), String()))
        End If

        ' A network client built later skips the DHCP step and keeps the built-in server.
        wizard = StartWizard(Function(m) m.mstToolsClientPXE)
        ' The eight clicks are five to Net, two to the keyboard step and one more, the same count
        ' as in the dhcp_check 0 run, so no DHCP step is inserted.
        ClickNext(wizard, 8)
        Assert.True(wizard.pnlStepTFTP.Visible)
        ClickNext(wizard)
        wizard.Close()
        Assert.Equal(5, Registry.LocalMachine.OpenSubKey("SOFTWARE\TFTPD32").GetValue("Services"))

        ResetSettings()
        ConfigureDhcp(Function(w) w.radFirsttimeHaveDHCP).Close()
        Assert.Equal(0, Registry.LocalMachine.OpenSubKey(ConfigKey).GetValue("dhcp_check"))
        Assert.Equal(1, Registry.LocalMachine.OpenSubKey("SOFTWARE\TFTPD32").GetValue("Services"))
    End Sub

    <Fact>
    Public Sub EachChoiceEnablesItsFields()
        ResetSettings()
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsClientPXE)
        ' The choices of the Server, Graph, Net and Sound steps, each shown in turn.
        Dim steps()() As Object = {
            New Object() {2, wizard.radServerAnother, New Control() {wizard.txtServerIP, wizard.lblServerIP, wizard.radServer2000, wizard.radServer2003}, wizard.chkDomain, New Control() {wizard.txtDomain}},
            New Object() {2, wizard.radGraphThisDriver, New Control() {wizard.cboGraphThisDriver}},
            New Object() {1, wizard.radNetThisDriver, New Control() {wizard.cboNetThisDriver}, wizard.radNetClientIP, New Control() {wizard.txtNetClientIP, wizard.txtNetClientMask, wizard.txtNetClientGateway}},
            New Object() {1, wizard.radSndThisDriver, New Control() {wizard.cboSndThisDriver}}}
        For Each choices As Object() In steps
            ClickNext(wizard, choices(0))
            ' Each pair is checked disabled, then enabled, then disabled again, so every choice
            ' ends unchecked before the next pair or step.
            For i As Integer = 1 To choices.Length - 1 Step 2
                Dim fields() As Control = choices(i + 1)
                Assert.All(fields, Sub(c) Assert.False(c.Enabled))
                choices(i).Checked = True
                Assert.All(fields, Sub(c) Assert.True(c.Enabled))
                choices(i).Checked = False
                Assert.All(fields, Sub(c) Assert.False(c.Enabled))
            Next
        Next
        Assert.NotEmpty(wizard.cboGraphThisDriver.Items)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub NetStepKeepsABadFixedAddressAndPreviousGoesBack()
        ResetSettings()
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsClientPXE)
        ClickNext(wizard, 5)
        wizard.radNetClientIP.Checked = True
        ' An octet of 300 exceeds 255, so Next must raise exactly one message and stay on the Net
        ' step.
        wizard.txtNetClientIP.Text = "10.223.0.300"
        Answer(DialogResult.OK)
        ClickNext(wizard)
        Assert.True(wizard.pnlStepNet.Visible)
        Assert.Single(Answered)

        wizard.txtNetClientIP.Text = "10.223.0.20"
        ClickNext(wizard)
        Assert.True(wizard.pnlStepSound.Visible)
        ' Two Previous clicks go from Sound back past Net to Graph.
        wizard.cmdPrevious.PerformClick()
        wizard.cmdPrevious.PerformClick()
        Assert.True(wizard.pnlStepGraph.Visible)
        Assert.False(wizard.pnlStepNet.Visible)
        wizard.Close()
    End Sub

    <Fact>
    Public Sub InfoReturnsToTheIntroAndTheHomepageLinkOpensTheBrowserAndExitCloses()
        ResetSettings()
        Dim wizard As frmWizard = StartWizard(Function(m) m.mstToolsClientPXE)
        ' Three clicks reach the logo step, and Info must jump back to the intro.
        ClickNext(wizard, 3)
        wizard.btnInfo.PerformClick()
        Assert.True(wizard.pnlStepIntro.Visible)
        Assert.False(wizard.pnlStepLogo.Visible)

        ' OnLinkClicked is invoked directly with the label's first link, in place of a mouse
        ' click.
        CallPrivate(wizard.llbHomepage, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(wizard.llbHomepage.Links(0)))
        ' The browser the link starts writes the opened address to browser.log, which may appear
        ' only after the call returns.
        Assert.True(WaitForFile(AppFolder & "/browser.log"))
        Assert.Equal("http://www.thinclient-wizard.example", File.ReadAllText(AppFolder & "/browser.log").Trim())

        wizard.btnExit.PerformClick()
        Assert.True(wizard.IsDisposed)
    End Sub
End Class
