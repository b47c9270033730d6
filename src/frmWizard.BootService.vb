' Sets up the wizard's boot services: it writes TFTPD32 registry settings, starts, stops and
' checks the TFTP Windows service, and stores wizard choices under the ts-config registry key.
' GetTFTPdirectory fills the shared strTFTPdir, which SetTFTPD32Regkeys then writes as the base
' directory, so the lookup has to run first. EnumNetworkAdapters fills a combo box and parallel
' arrays in the same order, so a combo index also indexes the arrays. btnDebug_Click relies on
' that order to pick an adapter and has AddIP add the server address to it through WMI. Registry
' write failures show a message and end the application.
Imports tsconfig.Globals
Imports Microsoft.VisualBasic
Imports System
Imports System.Runtime.InteropServices ' <ProgId(), Guid()>
Imports System.IO
Imports System.ComponentModel ' <Description()>
Imports System.Windows.Forms

Imports Microsoft.Win32

Imports System.Threading
Imports System.Security.Permissions

Imports System.Security  'fileio security
Imports System.ServiceProcess 'Detect if TFTPd is running
Imports System.Diagnostics

Imports System.Management 'WMI

Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Server address that btnDebug_Click adds to the chosen adapter, paired with the mask below;
    ''' SetTFTPD32Regkeys also writes it as TFTPD32's LocalIP.
    ''' </summary>
    Private Const strTFTPServerIP As String = "10.223.0.1"
    Private Const strTFTPServerMask As String = "255.255.0.0"

    ''' <summary>
    ''' Used both as the ServiceController name and as the display name that HasTFTPD32 compares
    ''' against.
    ''' </summary>
    Private Const TFTPD_SERVICE_NAME As String = "TS TFTP"

    ''' <summary>
    ''' Opens or creates HKLM\SOFTWARE\TFTPD32 and its DHCP subkey and writes a fixed configuration
    ''' into both; bolDHCP picks the Services value (5 with DHCP, 1 for TFTP only).
    ''' </summary>
    Private Sub SetTFTPD32Regkeys(ByVal bolDHCP As Boolean)
        ' Any registry exception jumps to cannotwrite, which shows a message and exits the
        ' application.
        On Error GoTo cannotwrite

        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\TFTPD32", True)
        If key Is Nothing Then
            key = Registry.LocalMachine.CreateSubKey("SOFTWARE\TFTPD32")
        End If
        ' If the main key can neither be opened nor created, nothing is written and no message is
        ' shown.
        If key Is Nothing Then
        Else
            'settings
            key.SetValue("LastWindowPos", "60 49 860 642 ")
            ' strTFTPdir must already be set, normally by GetTFTPdirectory.
            key.SetValue("BaseDirectory", strTFTPdir)
            key.SetValue("TftpPort", 69)
            key.SetValue("Hide", 0)
            key.SetValue("WinSize", 0)
            key.SetValue("Negociate", 1)
            key.SetValue("PXECompatibility", 0)
            key.SetValue("DirText", 0)
            key.SetValue("ShowProgressBar", 0)
            key.SetValue("Timeout", 3)
            key.SetValue("MaxRetransmit", 6)
            key.SetValue("SecurityLevel", 1)
            key.SetValue("UnixStrings", 0)
            key.SetValue("Beep", 0)
            key.SetValue("VirtualRoot", 0)
            If intNoOfValidAdapters = 1 Then
                key.SetValue("LocalIP", strTFTPServerIP)
            Else
                key.SetValue("LocalIP", strTFTPServerIP)
            End If

            If bolDHCP = True Then
                'use this if running dhcp on the server
                key.SetValue("Services", 5)
            Else
                'Else run just tftp
                key.SetValue("Services", 1)
            End If

            key.SetValue("TftpLogFile", "")
            key.SetValue("SaveSyslogFile", "")

            'DHCP sub-registry
            key.Close()
            ' The main key is closed first and the same variable is reused for the subkey.
            key = Registry.LocalMachine.OpenSubKey("SOFTWARE\TFTPD32\DHCP", True)
            If key Is Nothing Then
                key = Registry.LocalMachine.CreateSubKey("SOFTWARE\TFTPD32\DHCP")
            End If
            ' Unlike the main key, a subkey that can't be opened or created counts as a failure.
            If key Is Nothing Then GoTo cannotwrite

            'settings
            key.SetValue("IP_Pool", 335601418)
            key.SetValue("PoolSize", 200)
            key.SetValue("BootFile", "client.zpxe")
            key.SetValue("DNS", 16834314)
            key.SetValue("Mask", 65535)
            key.SetValue("Gateway", 16834314)
            key.SetValue("DomainName", "")
            key.SetValue("AddOptionNumber1", 0)
            key.SetValue("AddOptionValue1", "")
            key.SetValue("AddOptionNumber2", 0)
            key.SetValue("AddOptionValue2", "")
            key.Close()

        End If ' key is not nothing
        ' Keeps a successful run from falling into the failure handler below.
        Exit Sub

cannotwrite:
        ' Clears the active error so the message and exit run without a pending error.
        On Error GoTo -1
        MessageBox.Show("Failed to write to registry. Aborting.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Starts the service and blocks the UI thread for up to 50 seconds until it is Running; a
    ''' start failure or a timeout only shows a message.
    ''' </summary>
    Private Sub StartTFTPD32()

        Dim sc = New ServiceController(TFTPD_SERVICE_NAME)
        Try
            sc.Start()
            sc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(50))
        Catch ex As Exception
            MessageBox.Show("Could not start the TFTPD service.")
        End Try
    End Sub

    ''' <summary>
    ''' Stops the service only when it reports CanStop, then waits up to 30 seconds; if it can't be
    ''' stopped, nothing happens and no message is shown.
    ''' </summary>
    Private Sub StopTFTPD32()
        Dim sc = New ServiceController(TFTPD_SERVICE_NAME)
        If sc.CanStop Then
            Try
                sc.Stop()
                sc.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(30))
            Catch ex As Exception
                MessageBox.Show("Could not stop the TFTPD service.")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reading Status throws when no service with this name exists, so HasTFTPD32 can be checked
    ''' first.
    ''' </summary>
    Private Function IsTFTPD32Running() As Boolean
        Dim sc = New ServiceController(TFTPD_SERVICE_NAME)

        Return sc.Status = ServiceControllerStatus.Running
    End Function

    ''' <summary>
    ''' Scans every installed service and matches on display name; returns False when none matches.
    ''' </summary>
    Private Function HasTFTPD32() As Boolean
        Dim arrServices As ServiceController() = ServiceController.GetServices()

        Dim I As Integer

        'For every service in computer we get
        For I = 0 To arrServices.Length - 1
            'If service name is TFTPD then return true
            If arrServices(I).DisplayName = TFTPD_SERVICE_NAME Then Return True
        Next

        Return False
    End Function

    ''' <summary>
    ''' Resolves the TFTP root in order: HKLM ts-config TFTP_root, then the same value under HKCU,
    ''' then strAppdir\TFTP_root. It sets the shared strTFTPdir and also returns it.
    ''' </summary>
    Private Function GetTFTPdirectory() As String
        ' Reset so that each later step can check for Nothing to see whether an earlier source
        ' supplied a value.
        strTFTPdir = Nothing

        Dim key As RegistryKey

        On Error GoTo nexttry
        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config")
        If Not key Is Nothing Then
            If Not key.GetValue("TFTP_root") Is Nothing Then
                strTFTPdir = key.GetValue("TFTP_root").ToString
                Console.WriteLine("HKLM=" & strTFTPdir)
            End If
        End If

nexttry:
        ' Ending the handling of an error in the first lookup (GoTo -1) and re-arming the
        ' handler sends an error in the second lookup to the fallback.
        On Error GoTo -1
        On Error GoTo muchworse
        ' Skipped when HKLM already supplied the directory.
        If strTFTPdir Is Nothing Then
            key = Registry.CurrentUser.OpenSubKey("SOFTWARE\PelmeNia\ts-config")
            If Not key Is Nothing Then
                If Not key.GetValue("TFTP_root") Is Nothing Then
                    strTFTPdir = key.GetValue("TFTP_root").ToString
                    Console.WriteLine("CURRENT_USER=" & strTFTPdir)
                End If
            End If
        End If

' An error here, or no value from either hive, leads to the application-folder fallback, so the
' function always returns a path.
muchworse:
        On Error GoTo -1
        If strTFTPdir Is Nothing Then
            strTFTPdir = strAppdir & "\TFTP_root"
            Console.WriteLine("tftpdir=" & strTFTPdir)
        End If

        Return strTFTPdir
    End Function

    ''' <summary>
    ''' Stores intDHCPcheck as dhcp_check under the ts-config key, which is created when it is
    ''' missing.
    ''' </summary>
    Private Sub WriteDHCPRegkey()
        Dim key As RegistryKey

        On Error GoTo cannotwrite
        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config", True)
        If key Is Nothing Then
            key = Registry.LocalMachine.CreateSubKey("SOFTWARE\PelmeNia\ts-config")
        End If
        ' Success leaves through Exit Sub inside the Else; a key that is still Nothing falls
        ' through to the failure message and exit.
        If key Is Nothing Then
        Else

            key.SetValue("dhcp_check", intDHCPcheck)


            Exit Sub

        End If ' key is not nothing

cannotwrite:
        On Error GoTo -1
        MessageBox.Show("Failed to write to registry. Aborting.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Same pattern as WriteDHCPRegkey, but stores intCheckForUpdates as CheckUpdate.
    ''' </summary>
    Private Sub WriteCheckUpdatesRegkey()
        Dim key As RegistryKey

        On Error GoTo cannotwrite
        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config", True)
        If key Is Nothing Then
            key = Registry.LocalMachine.CreateSubKey("SOFTWARE\PelmeNia\ts-config")
        End If
        If key Is Nothing Then
        Else

            key.SetValue("CheckUpdate", intCheckForUpdates)


            Exit Sub

        End If ' key is not nothing

cannotwrite:
        On Error GoTo -1
        MessageBox.Show("Failed to write to registry. Aborting.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Queries WMI for IP-enabled adapters with DHCP off and returns how many it found. Each
    ''' adapter adds "firstIP   description" to the combo, its Caption to Adapters and its first IP
    ''' to AdapterIP, all at the same index.
    ''' </summary>
    Private Function EnumNetworkAdapters(ByRef Adapters As String(), ByRef AdapterIP As String(), ByRef combo As ComboBox) As Integer


        Dim search As ManagementObjectSearcher = _
            New ManagementObjectSearcher( _
            "SELECT * FROM Win32_NetworkAdapterConfiguration " & _
            "Where IPEnabled = True AND DHCPEnabled = False")

        Dim objMos As ManagementObjectCollection = search.Get

        Dim mo As ManagementObject
        Dim nicCaption(), ips() As String
        Dim NoAdapters As Integer

        nicCaption = New String(-1) {}
        NoAdapters = 0

        combo.Items.Clear()

        ' With no matching adapters, both arrays stay as one empty element and the function
        ' returns 0.
        ReDim Adapters(0)
        ReDim AdapterIP(0)


        For Each mo In objMos

            ips = mo("IPAddress")

            combo.Items.Add(ips(0) & "   " & mo("Description"))
            ' Overwritten on each pass, so the shared field ends with the last adapter's first IP.
            strComputerIPAddress = ips(0)

            ReDim Preserve Adapters(NoAdapters)
            ReDim Preserve AdapterIP(NoAdapters)
            Adapters(NoAdapters) = mo("Caption")
            AdapterIP(NoAdapters) = ips(0)

            NoAdapters = NoAdapters + 1

        Next
        Return NoAdapters

    End Function

    ''' <summary>
    ''' Adds NewIP/NewSubnet to the adapter whose Caption matches, unless that IP is already
    ''' present. Errors are shown in a message box and not rethrown; 1 is returned on every path.
    ''' </summary>
    Private Function AddIP(ByVal AdapterCaption As String, ByVal NewIP As String, ByVal NewSubnet As String) As Integer
        'returns 0 on failure
        'returns 1 on success

        Dim strCaption As String = Replace(Replace(AdapterCaption, "\", "\\"), "'", "\'")
        ' Backslashes and single quotes in the caption were escaped above so that the caption fits
        ' inside the quoted WQL string literal.
        Dim objWMIService As ManagementObjectSearcher = _
            New ManagementObjectSearcher( _
                "SELECT * FROM Win32_NetworkAdapterConfiguration Where Caption = '" & strCaption & "'")

        Try
            Dim objItems As ManagementObjectCollection = objWMIService.Get

            For Each objItem As ManagementObject In objItems
                Dim ips() As String
                ips = objItem("IPAddress")
                Dim Subnets() As String
                Subnets = objItem("IPSubnet")
                Dim bolIPalreadyPresent As Boolean = False
                Dim i As Integer

                For i = 0 To UBound(ips)
                    If ips(i) = NewIP Then bolIPalreadyPresent = True
                Next i

                If bolIPalreadyPresent = False Then
                    Try
                        Dim ipParameters As ManagementBaseObject
                        ' IPAddress and IPSubnet are parallel arrays, so both grow by one.
                        ' EnableStatic receives the full lists, which keeps the existing addresses
                        ' alongside the new one.
                        ReDim Preserve ips(UBound(ips) + 1)
                        ips(UBound(ips)) = NewIP

                        ReDim Preserve Subnets(UBound(Subnets) + 1)
                        Subnets(UBound(Subnets)) = NewSubnet

                        ipParameters = objItem.GetMethodParameters("EnableStatic")
                        ipParameters("IPAddress") = ips
                        ipParameters("SubnetMask") = Subnets

                        Dim invParams As New InvokeMethodOptions
                        Dim ret As Object = objItem.InvokeMethod("EnableStatic", ipParameters, invParams)

                    Catch ex As Exception
                        MessageBox.Show("Error: Could not not set IP. " & ex.ToString, "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try


                End If

            Next
        Catch ex As Exception
            MessageBox.Show("Error! Cannot get adapters. " & ex.ToString, "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return 1

    End Function

    Function IsValidIPAddress(ByVal strIPAddress As String) As Boolean
        Dim intDots As Long
        Dim intOct1 As Long

        On Error GoTo hell

        Dim arr As Object
        arr = Split(strIPAddress, ".")
        If IsArray(arr) Then
            For intOct1 = LBound(arr) To UBound(arr)
                intDots = intDots + 1
                arr(intOct1) = CByte(arr(intOct1))
            Next intOct1
            IsValidIPAddress = (intDots = 4)
        End If
hell:
    End Function

    Private Sub radFirsttimeHaveDHCP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFirsttimeHaveDHCP.CheckedChanged
        ' Late-bound read of Checked on the sender; the two panels follow the radio button's
        ' state.
        If sender.checked Then
            Panel2.Enabled = True
            Panel4.Enabled = True
        Else
            Panel2.Enabled = False
            Panel4.Enabled = False
        End If
    End Sub

    Private Sub btnDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebug.Click
        ' SelectedIndex is -1 when nothing is chosen. Otherwise it indexes Adapters, which matches
        ' the combo's order when both were filled by EnumNetworkAdapters.
        If cboNIC.SelectedIndex <> -1 Then
            strTFTPSelectedAdapter = Adapters(cboNIC.SelectedIndex)


            Dim adapter As String
            If intNoOfValidAdapters = 1 Then
                adapter = Adapters(0)


            Else
                adapter = strTFTPSelectedAdapter
            End If
            AddIP(adapter, strTFTPServerIP, strTFTPServerMask)
            ' Pauses here when a debugger is attached.
            Debugger.Break()
        Else
            MessageBox.Show("You must select a NIC")
            Exit Sub
        End If
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub

    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        ' SwitchPanel is called with False before intStep changes and with True after, so each
        ' call acts on the step it is meant to.
        SwitchPanel(False)
        intStep = 1
        SwitchPanel(True)
    End Sub

    Private Sub frmWizard_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form gains focus, so this flag limits the check to the
        ' first activation.
        If bolActivatedFirstTime Then
            ' Processes pending messages so the form can draw before the directory check runs.
            Application.DoEvents()

            'check that we have write to temp and tftp_root dirs
            If TestWriteTempAndTFTPdir() = False Then
                MessageBox.Show("PelmeNia must have write permissions to directories. Application will abort.")
                End
            End If

            bolActivatedFirstTime = False
        End If
    End Sub

    Shared Sub WriteAllText(ByVal path As String, ByVal contents As String)

    End Sub

    Private Sub ChkDomain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDomain.CheckedChanged
        lblDomain.Enabled = chkDomain.Checked
        txtDomain.Enabled = chkDomain.Checked
    End Sub

    Private Sub chkOld_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOld.CheckedChanged
        ' All three selections always switch together, so they always come from the same set (B
        ' when checked, A otherwise).
        If chkOld.Checked Then
            'switch to file10
            SelectedGraphicsAdaptersFile = GraphicsAdaptersB
            SelectedNicAdaptersFile = NicAdaptersB
            SelectedSoundAdaptersFile = SoundAdaptersB
        Else
            'normal
            SelectedGraphicsAdaptersFile = GraphicsAdaptersA
            SelectedNicAdaptersFile = NicAdaptersA
            SelectedSoundAdaptersFile = SoundAdaptersA
        End If
    End Sub
End Class
