' This is the main window of a tool that builds network-boot media and opens setup wizards. On
' load it reads an update-check flag and an application folder from the registry, falling back to
' the startup folder, and may then request a version file whose URL is built from the version
' string. Each menu item has a link label that does the same thing: copy a bundled CD image, write
' a floppy image through an external program, or set WizardMode and open the wizard. All file
' paths start from strAppdir, so Load must set it before any handler runs.
Imports Microsoft.Win32
Imports System.IO

Public Class frmMain

    ''' <summary>
    ''' Runs each time the form gains focus and processes any pending window messages.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Application.DoEvents()
    End Sub

    Private strTFTPdir As String
    Private bolActivatedFirstTime As Boolean
    Private intCheckForUpdates As Integer
    ''' <summary>
    ''' Shared by the message-box handlers, which set all three before each MsgBox call, so no value
    ''' carries over between clicks.
    ''' </summary>
    Private response As MsgBoxResult
    Private msg, title As String
    Private style As MsgBoxStyle


    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Subkey As Microsoft.Win32.RegistryKey

        bolActivatedFirstTime = True


        ' Any error in this first read jumps to L0, where the settings are read again with more
        ' checks.
        On Error GoTo L0
        Subkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config")
        If Subkey Is Nothing Then
            bolCheckForUpdates = True
        ElseIf Subkey.GetValue("CheckUpdate") = 0 Then
            bolCheckForUpdates = False
        Else
            bolCheckForUpdates = True
        End If
        If Not Subkey Is Nothing Then Subkey.Close()

L0:
        ' A failure in this block jumps to L1, leaving strAppdir unset so the startup folder is
        ' used. GoTo -1 ends the handling of an error in the first read, so that L1 can catch one.
        On Error GoTo -1
        On Error GoTo L1
        ' Repeats the flag read but checks that the value exists first, so a missing CheckUpdate
        ' means checks stay on. It also reads appdir.
        Subkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config")
        If Subkey Is Nothing = False Then
            If Not Subkey.GetValue("CheckUpdate") Is Nothing Then
                If Subkey.GetValue("CheckUpdate") = 0 Then
                    bolCheckForUpdates = False
                Else
                    bolCheckForUpdates = True
                End If
            Else
                bolCheckForUpdates = True
            End If

            ' appdir is only assigned when present, so a missing value leaves strAppdir Nothing
            ' for the fallback below.
            If Not Subkey.GetValue("appdir") Is Nothing Then
                strAppdir = Subkey.GetValue("appdir")
            End If
            Subkey.Close()
        End If
L1:
        ' Turns off the handler so that errors from here on, including the update check, are no
        ' longer caught by this Sub.
        On Error GoTo 0
        If strAppdir Is Nothing Then
            strAppdir = Application.StartupPath
        End If


        Console.WriteLine("Appdir=" + strAppdir)


        Dim strSearchDir As String
        If bolCheckForUpdates = True Then
            ' Removes the dots from the version to form a folder name in the URL: a version of
            ' 1.2.3 gives 123 and requests update/123/version.txt.
            strSearchDir = strVersion.Replace(".", "")
            CheckForUpdate("http://pelmenia.com/update/" & strSearchDir & "/version.txt")
        End If



    End Sub

    ''' <summary>
    ''' Asks for confirmation, then offers a Save dialog with Netboot.iso as the default name.
    ''' Cancelling at either step does nothing.
    ''' </summary>
    Private Sub mstToolsPXECD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstToolsPXECD.Click
        msg = "Creates a CD-image that can be used to create a PXE BOOT-CD for computers that do not have support for PXE boot in BIOS."
        style = MsgBoxStyle.OkCancel
        title = "Create a PXE boot CD"
        response = MsgBox(msg, style, title)
        Select Case response
            Case MsgBoxResult.Ok
                Dim savedialog As New SaveFileDialog
                Dim strCDiso As String


                'Netboot.iso

                strCDiso = "Netboot"

                'Show Save dialog
                With savedialog
                    .Filter = "CD-R ISO images (*.iso)|*.iso"
                    .DefaultExt = "iso"
                    .FileName = strCDiso
                End With
                If savedialog.ShowDialog() = DialogResult.OK Then
                    'save to savedialog.FileName
                    strCDiso = savedialog.FileName
                    ' The bundled ISO is copied with overwrite on, since the Save dialog asks
                    ' about existing files by default. Copy errors are not caught here.
                    File.Copy(strAppdir & "\data\netboot.iso", strCDiso, True)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' End stops the program at once, without raising the forms' closing events.
    ''' </summary>
    Private Sub mstFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstFileExit.Click
        End
    End Sub

    ''' <summary>
    ''' A local response hides the field of the same name, so this handler leaves the shared field
    ''' unchanged.
    ''' </summary>
    Private Sub mstToolsPXEFloppy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstToolsPXEFloppy.Click
        Dim response As MsgBoxResult

        msg = "Creates a floppy that can be used on computers that do not have support for PXE boot in BIOS. Please insert a blank floppy disk in drive A:"
        style = MsgBoxStyle.OkCancel
        title = "Create a PXE boot floppy"
        response = MsgBox(msg, style, title)
        Select Case response
            Case MsgBoxResult.Ok
                ' Each path is wrapped in quotes so a folder with spaces stays whole: a folder of
                ' C:\A B gives "C:\A B\diskwrite\DiskWrite.exe" "C:\A B\data\netboot.img". Shell
                ' returns without waiting for the writer to finish.
                Shell("""" & strAppdir & "\diskwrite\DiskWrite.exe"" """ & strAppdir & "\data\netboot.img""", AppWinStyle.NormalFocus)
        End Select

    End Sub

    Private Sub mstHelpInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstHelpInfo.Click
        Call frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the homepage with the system's default handler for the URL. If that raises an error,
    ''' it starts Internet Explorer directly with the same address.
    ''' </summary>
    Private Sub PelmeNiaHompageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PelmeNiaHompageToolStripMenuItem.Click
        On Error GoTo L0
        System.Diagnostics.Process.Start("http://pelmeNia.com")
        On Error GoTo -1
        Exit Sub
L0:
        ' GoTo 0 turns the handler off, so a failure in the fallback is not caught here.
        On Error GoTo 0
        System.Diagnostics.Process.Start("IExplore.exe", "http://pelmeNia.com")

    End Sub

    Private Sub mstToolsClientPXE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstToolsClientPXE.Click
        ' WizardMode is set before the wizard opens. Show is modeless, so the main window stays
        ' usable while the wizard is open.
        WizardMode = WizardTask.CREATE_NETWORK_DISTRIBUTION

        frmWizard.Show()
    End Sub

    Private Sub mstToolsClientCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstToolsClientCD.Click
        WizardMode = WizardTask.CREATE_CD_DISTRIBUTION

        frmWizard.Show()
    End Sub

    Private Sub mstToolsDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mstToolsDHCP.Click

        WizardMode = WizardTask.DHCP_CONFIG
        frmWizard.Show()
    End Sub

    ''' <summary>
    ''' Opens the client configuration form without blocking, using its default instance.
    ''' </summary>
    Private Sub ConfigFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigFilesToolStripMenuItem.Click
        frmClientConfig.Show()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so no event runs it.
    ''' </summary>
    Private Sub FolderBrowserDialog1_HelpRequest(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Does the same as the homepage menu item.
    ''' </summary>
    Private Sub llbHomepage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbHomepage.LinkClicked
        On Error GoTo L0
        System.Diagnostics.Process.Start("http://pelmeNia.com")
        On Error GoTo -1
        Exit Sub
L0:
        On Error GoTo 0
        'This will not work in Windows 98 or 95. In those OSes, use this:
        System.Diagnostics.Process.Start("IExplore.exe", "http://pelmeNia.com")
    End Sub

    ''' <summary>
    ''' Ends the program at once, like File &gt; Exit.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    ''' <summary>
    ''' Does the same as the floppy menu item.
    ''' </summary>
    Private Sub llbPXEBoot_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbPXEBoot.LinkClicked
        Dim response As MsgBoxResult

        msg = "Creates a floppy that can be used on computers that do not have support for PXE boot in BIOS. Please insert a blank floppy disk in drive A:"
        style = MsgBoxStyle.OkCancel
        title = "Create a PXE boot floppy"
        response = MsgBox(msg, style, title)
        Select Case response
            Case MsgBoxResult.Ok
                Shell("""" & strAppdir & "\diskwrite\DiskWrite.exe"" """ & strAppdir & "\data\netboot.img""", AppWinStyle.NormalFocus)
        End Select

    End Sub

    ''' <summary>
    ''' Does the same as the CD-image menu item, but uses the shared response field.
    ''' </summary>
    Private Sub llbCDboot_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbCDboot.LinkClicked
        msg = "Creates a CD-image that can be used to create a PXE BOOT-CD for computers that do not have support for PXE boot in BIOS."
        style = MsgBoxStyle.OkCancel
        title = "Create a PXE boot CD"
        response = MsgBox(msg, style, title)
        Select Case response
            Case MsgBoxResult.Ok
                Dim savedialog As New SaveFileDialog
                Dim strCDiso As String


                'Netboot.iso

                strCDiso = "Netboot"

                'Show Save dialog
                With savedialog
                    .Filter = "CD-R ISO images (*.iso)|*.iso"
                    .DefaultExt = "iso"
                    .FileName = strCDiso
                End With
                If savedialog.ShowDialog() = DialogResult.OK Then
                    'save to savedialog.FileName
                    strCDiso = savedialog.FileName
                    File.Copy(strAppdir & "\data\netboot.iso", strCDiso, True)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Does the same as the network-client menu item.
    ''' </summary>
    Private Sub llbNetClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbNetClient.LinkClicked
        WizardMode = WizardTask.CREATE_NETWORK_DISTRIBUTION

        frmWizard.Show()
    End Sub

    ''' <summary>
    ''' Does the same as the CD-client menu item.
    ''' </summary>
    Private Sub llbCDClient_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbCDClient.LinkClicked
        WizardMode = WizardTask.CREATE_CD_DISTRIBUTION

        frmWizard.Show()
    End Sub

    ''' <summary>
    ''' Does the same as the DHCP menu item.
    ''' </summary>
    Private Sub llbDHCP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbDHCP.LinkClicked

        WizardMode = WizardTask.DHCP_CONFIG
        frmWizard.Show()
    End Sub

    ''' <summary>
    ''' Opens the settings key for writing and creates it if it is absent. When a key is obtained,
    ''' it returns without writing any value. Either an error or a Nothing result reaches L0, which
    ''' reports the failure and closes the application.
    ''' </summary>
    Private Sub mstOldClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim key As RegistryKey
        On Error GoTo L0
        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config", True)
        If key Is Nothing Then
            key = Registry.LocalMachine.CreateSubKey("SOFTWARE\PelmeNia\ts-config")
        End If
        If key Is Nothing = False Then
            Exit Sub
        End If
L0:
        ' Clears the active error before the message box is shown.
        On Error GoTo -1
        MessageBox.Show("Failed to write to registry. Aborting.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Application.Exit closes all forms and stops the message loop, unlike End, which stops
        ' the program at once.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Has the same body as mstOldClient_Click, and likewise has no Handles clause.
    ''' </summary>
    Private Sub chkOldClient_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim key As RegistryKey
        On Error GoTo L0
        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config", True)
        If key Is Nothing Then
            key = Registry.LocalMachine.CreateSubKey("SOFTWARE\PelmeNia\ts-config")
        End If
        If key Is Nothing = False Then
            Exit Sub
        End If
L0:
        On Error GoTo -1
        MessageBox.Show("Failed to write to registry. Aborting.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Application.Exit()
    End Sub
End Class
