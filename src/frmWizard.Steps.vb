Imports System
Imports Microsoft.VisualBasic
Imports System.Management
Imports System.ComponentModel
Imports System.ServiceProcess
Imports System.Diagnostics.EventLog
Imports Microsoft.Win32

Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' The value of intStep for each panel; SwitchPanel lists the panels in this order.
    ''' </summary>
    Private Enum WizardStep
        Intro = 1
        Menu
        Server
        Logo
        Graph
        Net
        Sound
        Misc
        ISO
        Floppy
        DHCP
        NIC
        TFTP
        Finished
    End Enum

    ''' <summary>
    ''' The steps shown before the current one, for cmdPrevious.
    ''' </summary>
    Private stkSteps As New Stack(Of Integer)

    ''' <summary>
    ''' Sets up shared state before the first panel is shown: install folder, temp folder, driver
    ''' lists, network adapters, TFTP folder and the stored DHCP choice, then opens on the Intro
    ''' step.
    ''' </summary>
    Private Sub frmWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim key As RegistryKey

        ' frmMain_Load has looked up the install folder.
        strAppdir = Globals.strAppdir
        ' Falls back to the program's own folder when frmMain has not filled Globals.strAppdir.
        If strAppdir Is Nothing Then strAppdir = Application.StartupPath
        ' The BasePath of this collection is the folder the TFTP step copies the built "client"
        ' file from.
        objTempdir = New System.CodeDom.Compiler.TempFileCollection
        lblVersion.Text = "Version " & Globals.strVersion
        chkCheckForUpdates.Checked = bolCheckForUpdates

        SelectedGraphicsAdaptersFile = GraphicsAdaptersA
        SelectedNicAdaptersFile = NicAdaptersA
        SelectedSoundAdaptersFile = SoundAdaptersA
        ' Each driver combo is filled from its adapter list file in the install folder.
        LoadComboBoxFromFile(cboGraphThisDriver, strAppdir & "\" & SelectedGraphicsAdaptersFile)
        LoadComboBoxFromFile(cboNetThisDriver, strAppdir & "\" & SelectedNicAdaptersFile)
        LoadComboBoxFromFile(cboSndThisDriver, strAppdir & "\" & SelectedSoundAdaptersFile)
        cboKeyboard.SelectedIndex = 7 'English-United States
        cboTimezone.SelectedIndex = 12 'GMT+0

        ' The returned count of valid adapters decides later whether the NIC step is shown; more
        ' than one adapter means the user must pick one.
        intNoOfValidAdapters = EnumNetworkAdapters(Adapters, AdapterIP, cboNIC)
        GetTFTPdirectory()
        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config")
        ' A run counts as the first when either the registry key or its dhcp_check value is
        ' missing; in that case the Misc step routes through the DHCP step.
        bolFirstTimeRun = key Is Nothing OrElse key.GetValue("dhcp_check") Is Nothing
        If Not bolFirstTimeRun Then intDHCPcheck = key.GetValue("dhcp_check")
        ' The value 2 is the one the DHCP step stores for the built-in DHCP server.
        bolInternalDHCP = intDHCPcheck = 2
        bolActivatedFirstTime = True

        ' Preselects the Menu radio button matching the task the wizard was opened for; any other
        ' mode leaves the defaults.
        Select Case WizardMode
            Case WizardTask.CREATE_NETWORK_DISTRIBUTION
                radNetboot.Checked = True
            Case WizardTask.CREATE_CD_DISTRIBUTION
                radStandaloneCD.Checked = True
            Case WizardTask.DHCP_CONFIG
                radDHCPconfig.Checked = True
        End Select
        intStep = WizardStep.Intro
        SwitchPanel(True)
    End Sub

    ''' <summary>
    ''' Shows and enables (True) or hides and disables (False) the panel of the current step.
    ''' </summary>
    Private Sub SwitchPanel(ByVal bolShow As Boolean)
        ' The array order must match WizardStep, since intStep starts at 1: Graph = 5 picks index
        ' 4, pnlStepGraph; the DHCP step uses pnlFirstTime and Menu uses pnlStepClient.
        Dim pnlStep As Panel = New Panel() {pnlStepIntro, pnlStepClient, pnlStepServer, pnlStepLogo, pnlStepGraph, pnlStepNet, pnlStepSound, pnlStepMisc, pnlStepISO, pnlStepFloppy, pnlFirstTime, pnlStepNIC, pnlStepTFTP, pnlStepFinished}(intStep - 1)

        pnlStep.Visible = bolShow
        pnlStep.Enabled = bolShow
        If bolShow Then
            ' Previous is only offered when there is a step to pop, and never on the first or last
            ' panel.
            cmdPrevious.Enabled = stkSteps.Count > 0 And intStep <> WizardStep.Intro And intStep <> WizardStep.Finished
            If intStep = WizardStep.Finished Then cmdNext.Text = "Finish" Else cmdNext.Text = "Next >"
        End If
    End Sub

    Private Sub GoToStep(ByVal intNewStep As Integer)
        SwitchPanel(False)
        ' The step being left is pushed so cmdPrevious_Click can return to it; only steps reached
        ' through GoToStep are recorded.
        stkSteps.Push(intStep)
        intStep = intNewStep
        SwitchPanel(True)
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevious.Click
        SwitchPanel(False)
        ' The stack cannot be empty here, because SwitchPanel disables this button when it is.
        intStep = stkSteps.Pop()
        SwitchPanel(True)
    End Sub

    ''' <summary>
    ''' Validates and stores the current panel's input, then chooses the next step; an Exit Sub
    ''' leaves the user on the same panel.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Select Case intStep
            Case WizardStep.Intro
                ' The setting is kept both as 1/0 and as a Boolean before being written to the
                ' registry.
                If chkCheckForUpdates.Checked Then intCheckForUpdates = 1 Else intCheckForUpdates = 0
                bolCheckForUpdates = chkCheckForUpdates.Checked
                WriteCheckUpdatesRegkey()
                GoToStep(WizardStep.Menu)

            Case WizardStep.Menu
                ' Network and standalone CD distributions share the Server to Misc steps; a floppy
                ' goes straight to its panel, a boot CD to the ISO panel, and anything else (DHCP
                ' configuration) to the DHCP panel.
                If radNetboot.Checked Or radStandaloneCD.Checked Then
                    GoToStep(WizardStep.Server)
                ElseIf radCreateFloppy.Checked Then
                    GoToStep(WizardStep.Floppy)
                ElseIf radCreatebootCD.Checked Then
                    GoToStep(WizardStep.ISO)
                Else
                    GoToStep(WizardStep.DHCP)
                End If

            Case WizardStep.Server
                ' Choosing this computer takes its detected address; otherwise the typed server
                ' address is used unchecked.
                If radThisComputer.Checked Then strServerIP = strComputerIPAddress Else strServerIP = txtServerIP.Text
                If chkDomain.Checked Then strDomain = txtDomain.Text Else strDomain = ""
                GoToStep(WizardStep.Logo)

            Case WizardStep.Logo
                GoToStep(WizardStep.Graph)

            Case WizardStep.Graph
                GoToStep(WizardStep.Net)

            Case WizardStep.Net
                ' The three addresses are only checked when a fixed client IP was chosen; the
                ' first invalid one is reported and stops the step.
                If radNetClientIP.Checked Then
                    Dim strNames() As String = {"IP address", "subnet mask", "gateway"}
                    Dim txtAddresses() As TextBox = {txtNetClientIP, txtNetClientMask, txtNetClientGateway}
                    For i As Integer = 0 To 2
                        If Not IsValidIPAddress(txtAddresses(i).Text) Then
                            MessageBox.Show("The " & strNames(i) & " is not a valid IP address.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    Next
                End If
                GoToStep(WizardStep.Sound)

            Case WizardStep.Sound
                GoToStep(WizardStep.Misc)

            Case WizardStep.Misc
                ' Example: not standalone, not a first run, built-in DHCP with 2 adapters gives
                ' the NIC step; with 1 adapter it skips to TFTP, which uses that single adapter.
                If radStandaloneCD.Checked Then
                    GoToStep(WizardStep.ISO)
                ElseIf bolFirstTimeRun Then
                    GoToStep(WizardStep.DHCP)
                ElseIf bolInternalDHCP And intNoOfValidAdapters > 1 Then
                    GoToStep(WizardStep.NIC)
                Else
                    GoToStep(WizardStep.TFTP)
                End If

            Case WizardStep.ISO
                If txtISOChoose.Text = "" Then
                    MessageBox.Show("Please choose a location for the ISO file.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' Only the standalone CD needs a distribution built first; the boot CD path never
                ' visited the distribution steps.
                If radStandaloneCD.Checked Then MakeDistro()
                WriteISOFile()
                GoToStep(WizardStep.Finished)

            Case WizardStep.Floppy
                GoToStep(WizardStep.Finished)

            Case WizardStep.DHCP
                If radFirsttimeBuiltinDHCP.Checked Then
                    ' Maps the choice to the values read back in frmWizard_Load: 2 built-in, 1
                    ' wanted Microsoft DHCP, 0 otherwise.
                    intDHCPcheck = 2
                ElseIf radFirsttimeWantMSDHCP.Checked Then
                    intDHCPcheck = 1
                Else
                    intDHCPcheck = 0
                End If
                WriteDHCPRegkey()
                bolInternalDHCP = radFirsttimeBuiltinDHCP.Checked
                ' Same routing as the Misc step after a stored DHCP choice.
                If bolInternalDHCP And intNoOfValidAdapters > 1 Then GoToStep(WizardStep.NIC) Else GoToStep(WizardStep.TFTP)

            Case WizardStep.NIC
                ' SelectedIndex is -1 when no NIC has been picked.
                If cboNIC.SelectedIndex = -1 Then
                    MessageBox.Show("You must select a NIC")
                    Exit Sub
                End If
                GoToStep(WizardStep.TFTP)

            Case WizardStep.TFTP
                If radNetboot.Checked Then
                    MakeDistro()
                    ' The built client file overwrites any older copy in the TFTP root.
                    IO.File.Copy(objTempdir.BasePath & "\client", strTFTPdir & "\client", True)
                End If
                If bolInternalDHCP Then
                    ' The combo index is used as the Adapters index; with a single adapter no
                    ' choice was offered, so index 0 is taken.
                    If intNoOfValidAdapters > 1 Then strTFTPSelectedAdapter = Adapters(cboNIC.SelectedIndex) Else strTFTPSelectedAdapter = Adapters(0)
                    AddIP(strTFTPSelectedAdapter, strTFTPServerIP, strTFTPServerMask)
                End If
                SetTFTPD32Regkeys(bolInternalDHCP)
                ' TFTPD32 is only restarted when it is present, and after its registry keys were
                ' written.
                If HasTFTPD32() Then
                    StopTFTPD32()
                    StartTFTPD32()
                End If
                GoToStep(WizardStep.Finished)

            Case WizardStep.Finished
                ' On the last panel Next reads "Finish" and closes the wizard.
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Returns whether a file can be written in the temp folder and in the TFTP root.
    ''' </summary>
    Private Function TestWriteTempAndTFTPdir() As Boolean
        ' Any exception, for either folder, makes the result False; the probe file is deleted
        ' again on success.
        Try
            For Each strDir As String In New String() {IO.Path.GetTempPath(), strTFTPdir}
                IO.File.WriteAllText(strDir & "\pelmenia.tmp", "")
                IO.File.Delete(strDir & "\pelmenia.tmp")
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub cmdISOChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdISOChoose.Click
        Dim savedialog As New SaveFileDialog

        With savedialog
            .Filter = "CD-R ISO images (*.iso)|*.iso"
            .DefaultExt = "iso"
        End With
        ' A cancelled dialog leaves the earlier path in place.
        If savedialog.ShowDialog() = DialogResult.OK Then txtISOChoose.Text = savedialog.FileName
    End Sub

    Private Sub cmdWriteFloppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWriteFloppy.Click
        ' The same command as frmMain's Tools > Floppy menu item.
        Shell("""" & strAppdir & "\diskwrite\DiskWrite.exe"" """ & strAppdir & "\data\netboot.img""", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' One handler for all three radio buttons, so each combo follows its own button whichever one
    ''' changed.
    ''' </summary>
    Private Sub radThisDriver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radGraphThisDriver.CheckedChanged, radNetThisDriver.CheckedChanged, radSndThisDriver.CheckedChanged
        cboGraphThisDriver.Enabled = radGraphThisDriver.Checked
        cboNetThisDriver.Enabled = radNetThisDriver.Checked
        cboSndThisDriver.Enabled = radSndThisDriver.Checked
    End Sub

    Private Sub radNetClientIP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNetClientIP.CheckedChanged
        txtNetClientIP.Enabled = radNetClientIP.Checked
        txtNetClientMask.Enabled = radNetClientIP.Checked
        txtNetClientGateway.Enabled = radNetClientIP.Checked
    End Sub

    ''' <summary>
    ''' Typing a server address and picking its server version only make sense when another computer
    ''' is the server.
    ''' </summary>
    Private Sub radServerAnother_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radServerAnother.CheckedChanged
        txtServerIP.Enabled = radServerAnother.Checked
        lblServerIP.Enabled = radServerAnother.Checked
        radServer2000.Enabled = radServerAnother.Checked
        radServer2003.Enabled = radServerAnother.Checked
    End Sub


End Class
