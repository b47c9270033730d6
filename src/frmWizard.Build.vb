Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.CodeDom.Compiler
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Partial Public Class frmWizard
	Inherits System.Windows.Forms.Form
	
	Private Sub MakeDistro()
		
		Dim objTempRoot As New System.CodeDom.Compiler.TempFileCollection
		Dim strDistDir As String
		
		'This function will create either a standalone ISO image or a
		'NBI image.  The process has two stages:
		'       1/  Build a temp dir of the distribution files
		'       2/  Do work on those files (if PXE: build NBI image
		'               - if CD: build ISOLINUX image)
		
		Dim ImageToCopy As String
		
		Dim cur_cursor As System.Windows.Forms.Cursor
		cur_cursor = Me.Cursor
		Me.Cursor = Cursors.WaitCursor
		
		If objTempdir.Count > 0 Then objTempdir.Delete()
		
		strDistDir = objTempdir.BasePath
		
		Dim strRootDir As String
		strRootDir = objTempRoot.BasePath
		
		If Not Directory.Exists(strDistDir) Then Directory.CreateDirectory(strDistDir)
		If Not Directory.Exists(strRootDir) Then Directory.CreateDirectory(strRootDir)
		
		DoGraphicsDrv(objTempRoot)
		DoNetworkDrv(objTempRoot)
		DoSoundDrv(objTempRoot)
		MakeThinstationDefaults(objTempRoot)
		
		If radGraphTinyX.Checked Then ImageToCopy = "\data\xvesa" Else ImageToCopy = "\data\xorg"
		File.Copy(strAppdir & ImageToCopy, strDistDir & "\initrd", True)
		
		Shell("""" & strAppdir & "\mksquash\mksqfs.exe"" """ & strRootDir & """ """ & strDistDir & "\initrd""", AppWinStyle.MinimizedNoFocus, True)
		objTempdir.AddFile(strDistDir & "\initrd", False)
		objTempRoot.Delete()
		
		If radImageBoot.Checked Then AddBootImage(strDistDir & "\initrd")
		
		If radStandaloneCD.Checked Then CreateISO()
		
		If radNetboot.Checked Then
			
			On Error Resume Next
			
			ChDrive(strAppdir)
			ChDir(strAppdir)
			
			Shell("""perl\perl.exe"" """ & strAppdir & "\mknbi\mknbi-linux"" --relocseg=0x8000 --format=nbi --rootdir=/dev/ram0" & " --append=""" & KernelAppendString() & """ --target=linux --first32=""" & strAppdir & "\mknbi\first32"" --output=""" & strDistDir & "\client""  """ & strAppdir & "\data\vmlinuz"" """ & strDistDir & "\initrd""", AppWinStyle.MaximizedFocus, True)
			
			If File.Exists(strDistDir & "\client") = False Then
				Me.Cursor = cur_cursor
				MessageBox.Show("Internal error: Failed to create NBI image. Aborting.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
				Application.Exit()
			End If
			
			objTempdir.AddFile(strDistDir & "\client", False)
			
		End If
		
		Me.Cursor = cur_cursor
		
	End Sub
	
	Private Sub DoSoundDrv(ByVal objTempRoot As TempFileCollection)
		
		Dim strDriverPath As String
		strDriverPath = objTempRoot.BasePath & "\drivers"
		
		If radSndAuto.Checked = True Then
			
			Directory.CreateDirectory(strDriverPath)
			
			'If we guessed the identity of the card, then copy all the sound
			'drivers to the temp folder
			
			wizardSupport.CopyAllFiles(strAppdir & "\" & SelectedSoundAdaptersFile, strAppdir & "\data", strDriverPath, objTempRoot)
			
		ElseIf radSndThisDriver.Checked = True Then 
			
			Directory.CreateDirectory(strDriverPath)
			
			'if the user selected a particular sound card, then just copy
			'over the related driver files from the ZIP archive
			
			wizardSupport.CopyFiles(cboSndThisDriver.SelectedIndex, strAppdir & "\" & SelectedSoundAdaptersFile, strAppdir & "\data", strDriverPath, objTempRoot)
			
		End If
		
	End Sub
	
	Private Sub DoNetworkDrv(ByVal objTempRoot As TempFileCollection)
		
		Dim strDriverPath As String
		strDriverPath = objTempRoot.BasePath & "\drivers"
		
		
		If radNetAuto.Checked = True Then
			
			Directory.CreateDirectory(strDriverPath)
			
			'If we guessed the identity of the card, then copy all the NIC
			'drivers to the temp folder
			
			wizardSupport.CopyAllFiles(strAppdir & "\" & SelectedNicAdaptersFile, strAppdir & "\data", strDriverPath, objTempRoot)
			
		ElseIf radNetThisDriver.Checked = True Then 
			
			Directory.CreateDirectory(strDriverPath)
			
			'if the user selected a particular NIC card, then just copy
			'over the related driver files from the ZIP archive
			
			wizardSupport.CopyFiles(cboNetThisDriver.SelectedIndex, strAppdir & "\" & SelectedNicAdaptersFile, strAppdir & "\data", strDriverPath, objTempRoot)
		End If
		
	End Sub
	
	Private Sub DoGraphicsDrv(ByVal objTempRoot As TempFileCollection)
		
		Dim strDriverPath As String
		strDriverPath = objTempRoot.BasePath & "\x11_drv"
		
		If radGraphAuto.Checked = True Then
			
			Directory.CreateDirectory(strDriverPath)
			
			'If we guessed the identity of the card, then copy all the graphics
			'drivers to the temp folder
			
			wizardSupport.CopyAllFiles(strAppdir & "\" & SelectedGraphicsAdaptersFile, strAppdir & "\data", strDriverPath, objTempRoot)
			
		ElseIf radGraphThisDriver.Checked = True Then 
			
			Directory.CreateDirectory(strDriverPath)
			
			'if the user selected a particular graphics card, then just copy
			'over the related driver files from the ZIP archive
			
			wizardSupport.CopyFiles(cboGraphThisDriver.SelectedIndex, strAppdir & "\" & SelectedGraphicsAdaptersFile, strAppdir & "\data", strDriverPath, objTempRoot)
			
		End If
		
	End Sub
	
	Private Function GetModulePath(ByVal strModule As String) As String
		Return ""
	End Function
	
	Private Sub MakeThinstationDefaults(ByVal objTempRoot As TempFileCollection)
		'This function will generate the thinstation.conf configuration file using
		'the user's preferences and store it in the temp directory
		
		Dim arrLanguages() As String
		Dim strDefaultsDir As String
		Dim strGraphicsDepth As String
		Dim strGraphicsRes As String
		Dim strAdditionalOpts As String
		Dim strFloppyAndCD As String
		Const strShellEscape As String = """"
		
		arrLanguages = New String(34) {"ar", "hr", "cs", "da", "nl", "en_gb", "en_nz", "en_us", "en_in", "et", "fr", "fr_be", "fr_ca", "fr_ch", "de", "de_ch", "hu", "it", "ja", "la", "lv", "lt", "mk", "no", "pl", "pt", "pt_br", "ro", "ru", "sl", "es", "sv", "sv_fi", "th", "tr"}
		strDefaultsDir = objTempRoot.BasePath
		
		If radGraph1280.Checked Then strGraphicsRes = "1280x1024" _
		Else If radGraph1024.Checked Then strGraphicsRes = "1024x768" _
		Else If radGraph800.Checked Then strGraphicsRes = "800x600" _
		Else strGraphicsRes = "640x480"
		
		If radGraph24bit.Checked Then strGraphicsDepth = "24" _
		Else If radGraph16bit.Checked Then strGraphicsDepth = "16" _
		Else strGraphicsDepth = "16"
		
		' An earlier build that failed while writing the file leaves file 1 open.
		FileClose(1)
		FileOpen(1, strDefaultsDir & "\defaults", OpenMode.Output)
		Print(1, "# Automatically generated by PelmeNia 2.0b" & vbLf)
		Print(1, "# Do not edit; this file will be overwritten" & vbLf)
		
		If ChkMiscConfigfile.Checked Then
			Print(1, "NET_FILE_ENABLED=ON" & vbLf)
			Print(1, "NET_FILE_METHOD=tftp" & vbLf)
		Else
			Print(1, "NET_FILE_ENABLED=OFF" & vbLf)
		End If
		
		Print(1, "KEYBOARD_MAP=" & arrLanguages(cboKeyboard.SelectedIndex) & vbLf)
		Print(1, "SCREEN_RESOLUTION=""" & strGraphicsRes & """" & vbLf)
		Print(1, "SCREEN_COLOR_DEPTH=" & strGraphicsDepth & vbLf)
		
		Print(1, "MOUSE_DEVICE=/dev/ttyS1" & vbLf)
		Print(1, "MOUSE_RESOLUTION=100" & vbLf)
		Print(1, "NET_BASE_NAME=""pelmeNia""" & vbLf)
		Print(1, "NET_HOSTNAME=ATS*" & vbLf)
		
		If radNetUseDHCP.Checked Then
			Print(1, "NET_USE_DHCP=On" & vbLf)
		Else
			Print(1, "NET_USE_DHCP=Off" & vbLf)
			Print(1, "NET_IP_ADDRESS=""" & txtNetClientIP.Text & """" & vbLf)
			Print(1, "NET_MASK=""" & txtNetClientMask.Text & """" & vbLf)
			Print(1, "NET_GATEWAY=""" & txtNetClientGateway.Text & """" & vbLf)
		End If
		
		Print(1, "NET_USE_TFTP=Off" & vbLf)
		
		Print(1, "TIME_ZONE=""" & cboTimezone.Items.Item(cboTimezone.SelectedIndex) & """" & vbLf)
		Print(1, "AUTOSTART=On" & vbLf)
		Print(1, "AUDIO_LEVEL=100" & vbLf)
		Print(1, "USB_ENABLED=On" & vbLf)
		
		If chkMiscDailyreboot.Checked = True Then
			Print(1, "DAILY_REBOOT=On" & vbLf)
		Else
			Print(1, "DAILY_REBOOT=Off" & vbLf)
		End If
		
		If chkMiscReconnect.Checked = True Then
			Print(1, "RECONNECT_PROMPT=On" & vbLf)
		Else
			Print(1, "RECONNECT_PROMPT=Off" & vbLf)
		End If
		
		If chkMiscAutoplay.Checked = True Then
			Print(1, "AUTOPLAYCD=On" & vbLf)
		Else
			Print(1, "AUTOPLAYCD=Off" & vbLf)
		End If
		
		Print(1, "SCREEN=0" & vbLf)
		Print(1, "WORKSPACE=1" & vbLf)
		
		Print(1, "SCREEN_HORIZSYNC=""30-64 | *""" & vbLf)
		
		If chkRefresh.Checked Then
			Print(1, "X_DRIVER_OPTION4=NoDDC On" & vbLf)
			Print(1, "SCREEN_VERTREFRESH=60" & vbLf)
		Else
			Print(1, "SCREEN_VERTREFRESH=""56-87 | 60 | 56 | 70 | 72 | 75""" & vbLf)
		End If
		
		Print(1, "SESSION_0_SCREEN=0" & vbLf)

		If radRDP.Checked = True Then
			
			Print(1, "SESSION_0_TYPE=rdesktop" & vbLf)
			Print(1, "SESSION_0_RDESKTOP_SERVER=" & strServerIP & vbLf)
			
			If (radThisComputer.Checked And System.Environment.OSVersion.Version.Major = 5 And System.Environment.OSVersion.Version.Minor = 0) Or (radServerAnother.Checked And radServer2000.Checked) Then
				' running on 2000
				If strDomain <> "" Then
					Print(1, "SESSION_0_RDESKTOP_OPTIONS=" & strShellEscape & "-u '' -k " & arrLanguages(cboKeyboard.SelectedIndex) & " -a 8 -B -C -z -x l -n ATS_Client -d " & strDomain & " -N" & strShellEscape & vbLf)
				Else
					Print(1, "SESSION_0_RDESKTOP_OPTIONS=" & strShellEscape & "-u '' -k " & arrLanguages(cboKeyboard.SelectedIndex) & " -a 8 -B -C -z -x l -n ATS_Client -N" & strShellEscape & vbLf)
				End If
				' add sambashares for XP to enable file and printerbridge and CD redirection
				If chkMiscFloppyRedirect.Checked = True Or chkMiscCDredirect.Checked = True Then
					Print(1, "SAMBA_ENABLED=On" & vbLf)
					Print(1, "SAMBA_WORKGROUP=thinclient" & vbLf)
					Print(1, "SAMBA_SECURITY=USER" & vbLf)
					Print(1, "SAMBA_SERVER=ts*" & vbLf)
					Print(1, "SAMBA_HARDDISK=Off" & vbLf)
					Print(1, "SAMBA_USB=Off" & vbLf)
					Print(1, "SAMBA_PRINTER=Off" & vbLf)
					If chkMiscFloppyRedirect.Checked = True Then
						Print(1, "SAMBA_FLOPPY=On" & vbLf)
					Else
						Print(1, "SAMBA_FLOPPY=Off" & vbLf)
					End If
					If chkMiscCDredirect.Checked = True Then
						Print(1, "SAMBA_CDROM=On" & vbLf)
					Else
						Print(1, "SAMBA_CDROM=Off" & vbLf)
					End If
				End If
			Else
				' running nt4
				strAdditionalOpts = ""
				If radSndNo.Checked = False Then strAdditionalOpts = "-r sound"
				strFloppyAndCD = ""
				If chkMiscFloppyRedirect.Checked = True Then strFloppyAndCD = "-r disk:floppy=/mnt/floppy"
				If chkMiscCDredirect.Checked = True Then
					strFloppyAndCD = strFloppyAndCD & " -r disk:cdrom=/mnt/cdrom"
				End If
				If strDomain <> "" Then
					Print(1, "SESSION_0_RDESKTOP_OPTIONS=" & strShellEscape & "-u '' -k " & arrLanguages(cboKeyboard.SelectedIndex) & " -a " & strGraphicsDepth & " " & strAdditionalOpts & " " & strFloppyAndCD & " -B -C -z -x l -n ATS_Client -d " & strDomain & " -N" & strShellEscape & vbLf)
				Else
					Print(1, "SESSION_0_RDESKTOP_OPTIONS=" & strShellEscape & "-u '' -k " & arrLanguages(cboKeyboard.SelectedIndex) & " -a " & strGraphicsDepth & " " & strAdditionalOpts & " " & strFloppyAndCD & " -B -C -z -x l -n ATS_Client -N" & strShellEscape & vbLf)
				End If
			End If

		Else
			
			Print(1, "SESSION_0_TYPE=ICA" & vbLf)
			Print(1, "#SESSION_0_ICA_APPLICATION_SET=""Microsoft Word""" & vbLf)
			Print(1, "SESSION_0_ICA_APPSRV_USEFULLSCREEN=Yes" & vbLf)
			Print(1, "SESSION_0_TITLE=PelmeNia_ICA" & vbLf)
			Print(1, "ICA_USE_SERVER_KEYBOARD=ON" & vbLf)
			Print(1, "ICA_BROWSER_PROTOCOL=UDP" & vbLf)
			Print(1, "ICA_SERVER=" & strServerIP & vbLf)
			Print(1, "ICA_ENCRYPTION=Basic" & vbLf)
			Print(1, "ICA_COMPRESS=ON" & vbLf)
			Print(1, "ICA_AUDIO=ON" & vbLf)
			Print(1, "ICA_AUDIO_QUALITY=Low" & vbLf)
			Print(1, "ICA_PRINTER=OFF" & vbLf)
			Print(1, "ICA_SEAMLESS_WINDOW=OFF" & vbLf)
			
		End If
		
		If radGraphThisDriver.Checked Then
			Print(1, "X_DRIVER_NAME=""" & wizardSupport.LookupFile(cboGraphThisDriver.SelectedIndex, strAppdir & "\" & GraphicsAdaptersA) & """" & vbLf)
		End If
		
		If chkMiscFlippedFix.Checked Then Print(1, "X_DRIVER_OPTION1=" & strShellEscape & "XaaNoMono8x8PatternFillRect" & strShellEscape & vbLf)
		If chkMiscMousefix.Checked Then Print(1, "X_DRIVER_OPTION2=" & strShellEscape & "SWCursor" & strShellEscape & vbLf)
		If chkMiscNoaccel.Checked Then Print(1, "X_DRIVER_OPTION3=" & strShellEscape & "NoAccel" & strShellEscape & vbLf)
		
		FileClose(1)
		
		objTempRoot.AddFile(strDefaultsDir & "\defaults", False)
		
	End Sub
	
	Private Sub CreateISO()
		
		'create the directory structure for a CDROM image
		
		Dim strBaseDir As String
		Dim strCDDir As String
		
		strBaseDir = objTempdir.BasePath
		strCDDir = strBaseDir & "\cd"
		Directory.CreateDirectory(strCDDir)
		
		'create the ISOLINUX configuration file
		
		FileOpen(1, strCDDir & "\isolinux.cfg", OpenMode.Output)
		Print(1, "timeout 0" & VB.vbLf)
		Print(1, "default vmlinuz" & VB.vbLf)
		Print(1, "append " & KernelAppendString() & VB.vbLf)
		FileClose(1)
		objTempdir.AddFile(strCDDir & "\isolinux.cfg", False)
		
		'add the kernel image
		
		File.Copy(strAppdir & "\data\vmlinuz", strCDDir & "\vmlinuz")
		objTempdir.AddFile(strCDDir & "\vmlinuz", False)
		
		'add the booting image
		
		File.Copy(strAppdir & "\data\isolinux.bin", strCDDir & "\isolinux.bin")
		objTempdir.AddFile(strCDDir & "\isolinux.bin", False)
		
		'add the ramdisk
		
		File.Copy(strBaseDir & "\initrd", strCDDir & "\initrd")
		objTempdir.AddFile(strCDDir & "\initrd", False)
		
		Shell("""" & strAppdir & "\mkisofs\mkisofs.exe"" -o """ & strBaseDir & "\client.iso"" -b isolinux.bin -f -c boot.cat -no-emul-boot -boot-load-size 4 -boot-info-table """ & strCDDir & """", AppWinStyle.MinimizedNoFocus, True)
		objTempdir.AddFile(strBaseDir & "\client.iso", False)
		
		Return 
		
	End Sub
	
	Private Sub AddBootImage(ByVal strInitrd As String)
		'This function will append a boot splash image to the ramdisk
		
		Dim byteFromImg(2048) As Byte
		Dim intLength As Integer
		Dim binInput As IO.FileStream
		Dim binOutput As IO.FileStream
		Dim strBootImage As String
		
		If radTextBoot.Checked = True Then Return
		
		If radImage1.Checked = True Then strBootImage = "1" _
		Else If radImage2.Checked = True Then strBootImage = "2" _
		Else If radImage3.Checked = True Then strBootImage = "3" _
		Else strBootImage = "4"
		
		If radGraph1280.Checked Or radGraph1024.Checked Then strBootImage = strBootImage & "3" _
		Else If radGraph800.Checked Then strBootImage = strBootImage & "2" _
		Else strBootImage = strBootImage & "1"
		
		'open files
		
		binInput = File.Open(strAppdir & "\data\" & strBootImage & ".dat", FileMode.Open, FileAccess.Read)
		binOutput = File.Open(strInitrd, FileMode.Append, FileAccess.Write)
		
		Do 
			intLength = binInput.Read(byteFromImg, 0, 2048)
			binOutput.Write(byteFromImg, 0, intLength)
		Loop Until intLength <> 2048
		
		binInput.Close()
		binOutput.Close()
		
	End Sub
	
	Private Function KernelAppendString() As String
		'Return a string containing the kernel append line to be used
		'by the boot loader when configuring the booter for the client
		KernelAppendString = "initrd=initrd load_ramdisk=1 ramdisk_blocksize=4096 console=ttyS3" & " root=/dev/ram0" & " ramdisk_size=262144"
		
		If radImageBoot.Checked = True Then
			
			KernelAppendString = KernelAppendString & " splash=silent"
			
			If radGraph1280.Checked Or radGraph1024.Checked Then
				KernelAppendString = KernelAppendString & " vga=791"
			ElseIf radGraph800.Checked = True Then 
				KernelAppendString = KernelAppendString & " vga=788"
			Else
				KernelAppendString = KernelAppendString & " vga=785"
			End If
			
		End If
		
	End Function
	
	Private Sub WriteISOFile()
		
		If radStandaloneCD.Checked Then
			File.Copy(objTempdir.BasePath & "\client.iso", txtISOChoose.Text, True)
		Else
			File.Copy(strAppdir & "\data\netboot.iso", txtISOChoose.Text, True)
		End If
	End Sub
	
	Private Sub radNetboot_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles radNetboot.CheckedChanged
		
	End Sub
	
	Private Sub llbHomepage_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbHomepage.LinkClicked
		
		On Error GoTo errHandler
		Process.Start("http://www.thinclient-wizard.example")
		Exit Sub
		
errHandler: 
		On Error GoTo 0
		Process.Start("IExplore.exe", "http://www.thinclient-wizard.example")
	End Sub
	
	Private Function PortInUse(ByVal PortNumber As Integer) As Boolean
		On Error Resume Next
		
		Dim objWinsock
		objWinsock = CreateObject("MSWinsock.Winsock.1")
		If Err.Number > 0 Then
			Err.Raise(30000, , "Could not create winsock object")
			PortInUse = True
			Exit Function
		End If
		
		Err.Clear()
		
		objWinsock.LocalPort = PortNumber
		objWinsock.Listen()
		
		PortInUse = Err.Number = 10048
		objWinsock.Close()
		objWinsock = Nothing
	End Function
	
	Private Function UDPPortInUse(ByVal intPort As Integer) As Boolean
		' this function will return true if the port supplied is in use, else false
		' the port is expected to be a UDP port, like dhcp (67) or tftp (69)
		
		' Create UDP socket
		Dim newsock As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
		Dim localEndPoint As IPEndPoint
		Dim ipadd As System.Net.IPAddress
		
		Dim ipE As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry("localhost")
		ipadd = Array.Find(ipE.AddressList, Function(a) a.AddressFamily = AddressFamily.InterNetwork)
		localEndPoint = New IPEndPoint(ipadd, intPort)
		
		Dim bInUse As Boolean = False
		
		Try
			' Bind to local IP Address...
			newsock.Bind(localEndPoint)
			
			' So, it must be free...
		Catch exc As Exception
			bInUse = True
			Console.WriteLine(exc.ToString())
			' So, it must be in use...
		End Try
		
		newsock.Close()
		
		Console.WriteLine("Port " & intPort.ToString & " is " & bInUse.ToString)
		
		UDPPortInUse = bInUse
	End Function
	
	Private Function CheckForLocalTFTPD() As Boolean
		Return UDPPortInUse(69)
	End Function
	
	Private Function CheckForLocalDHCP() As Boolean
		Return UDPPortInUse(67)
	End Function
	
End Class
