Option Strict Off

Imports System.Management
Imports Microsoft.Win32

Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizard))
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.pnlStepIntro = New System.Windows.Forms.Panel
        Me.chkCheckForUpdates = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.pnlStepClient = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.radStandaloneCD = New System.Windows.Forms.RadioButton
        Me.radNetboot = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.radCreateFloppy = New System.Windows.Forms.RadioButton
        Me.radCreatebootCD = New System.Windows.Forms.RadioButton
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.radDHCPconfig = New System.Windows.Forms.RadioButton
        Me.lblDHCPconfig = New System.Windows.Forms.Label
        Me.pnlStepServer = New System.Windows.Forms.Panel
        Me.Label49 = New System.Windows.Forms.Label
        Me.chkOld = New System.Windows.Forms.CheckBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.radRDP = New System.Windows.Forms.RadioButton
        Me.radICA = New System.Windows.Forms.RadioButton
        Me.chkDomain = New System.Windows.Forms.CheckBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.txtDomain = New System.Windows.Forms.TextBox
        Me.lblDomain = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.lblThisComputer = New System.Windows.Forms.Label
        Me.radServerAnother = New System.Windows.Forms.RadioButton
        Me.radThisComputer = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtServerIP = New System.Windows.Forms.TextBox
        Me.lblServerIP = New System.Windows.Forms.Label
        Me.radServer2000 = New System.Windows.Forms.RadioButton
        Me.radServer2003 = New System.Windows.Forms.RadioButton
        Me.pnlStepLogo = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.radImageBoot = New System.Windows.Forms.RadioButton
        Me.radTextBoot = New System.Windows.Forms.RadioButton
        Me.Label23 = New System.Windows.Forms.Label
        Me.pnlLogos = New System.Windows.Forms.Panel
        Me.radImage4 = New System.Windows.Forms.RadioButton
        Me.radImage3 = New System.Windows.Forms.RadioButton
        Me.radImage2 = New System.Windows.Forms.RadioButton
        Me.radImage1 = New System.Windows.Forms.RadioButton
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.pnlStepGraph = New System.Windows.Forms.Panel
        Me.Label36 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.radGraph8bit = New System.Windows.Forms.RadioButton
        Me.radGraph16bit = New System.Windows.Forms.RadioButton
        Me.radGraph24bit = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.radGraph1280 = New System.Windows.Forms.RadioButton
        Me.radGraph640 = New System.Windows.Forms.RadioButton
        Me.radGraph800 = New System.Windows.Forms.RadioButton
        Me.radGraph1024 = New System.Windows.Forms.RadioButton
        Me.radGraphTinyX = New System.Windows.Forms.RadioButton
        Me.cboGraphThisDriver = New System.Windows.Forms.ComboBox
        Me.radGraphThisDriver = New System.Windows.Forms.RadioButton
        Me.radGraphAuto = New System.Windows.Forms.RadioButton
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.pnlStepNet = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNetClientGateway = New System.Windows.Forms.TextBox
        Me.txtNetClientMask = New System.Windows.Forms.TextBox
        Me.txtNetClientIP = New System.Windows.Forms.TextBox
        Me.radNetClientIP = New System.Windows.Forms.RadioButton
        Me.radNetUseDHCP = New System.Windows.Forms.RadioButton
        Me.cboNetThisDriver = New System.Windows.Forms.ComboBox
        Me.radNetThisDriver = New System.Windows.Forms.RadioButton
        Me.radNetAuto = New System.Windows.Forms.RadioButton
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.pnlStepSound = New System.Windows.Forms.Panel
        Me.radSndNo = New System.Windows.Forms.RadioButton
        Me.cboSndThisDriver = New System.Windows.Forms.ComboBox
        Me.radSndThisDriver = New System.Windows.Forms.RadioButton
        Me.radSndAuto = New System.Windows.Forms.RadioButton
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.pnlStepMisc = New System.Windows.Forms.Panel
        Me.chkRefresh = New System.Windows.Forms.CheckBox
        Me.chkSerialMousefix1 = New System.Windows.Forms.CheckBox
        Me.chkSerialMousefix = New System.Windows.Forms.CheckBox
        Me.ChkMiscConfigfile = New System.Windows.Forms.CheckBox
        Me.chkMiscNoaccel = New System.Windows.Forms.CheckBox
        Me.chkMiscFlippedFix = New System.Windows.Forms.CheckBox
        Me.chkMiscMousefix = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.chkMiscCDredirect = New System.Windows.Forms.CheckBox
        Me.chkMiscFloppyRedirect = New System.Windows.Forms.CheckBox
        Me.chkMiscDailyreboot = New System.Windows.Forms.CheckBox
        Me.chkMiscAutoplay = New System.Windows.Forms.CheckBox
        Me.chkMiscReconnect = New System.Windows.Forms.CheckBox
        Me.cboKeyboard = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.cboTimezone = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.pnlStepISO = New System.Windows.Forms.Panel
        Me.cmdISOChoose = New System.Windows.Forms.Button
        Me.txtISOChoose = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.pnlBevel = New System.Windows.Forms.Panel
        Me.ttpHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.radFirsttimeWantMSDHCP = New System.Windows.Forms.RadioButton
        Me.radFirsttimeHaveDHCP = New System.Windows.Forms.RadioButton
        Me.pnlStepFloppy = New System.Windows.Forms.Panel
        Me.cmdWriteFloppy = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlStepTFTP = New System.Windows.Forms.Panel
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.pnlStepFinished = New System.Windows.Forms.Panel
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.llbHomepage = New System.Windows.Forms.LinkLabel
        Me.pnlFirstTime = New System.Windows.Forms.Panel
        Me.radFirsttimeBuiltinDHCP = New System.Windows.Forms.RadioButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.radFirsttimeHaveControl = New System.Windows.Forms.RadioButton
        Me.radFirsttimeHaveNoControl = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.radFirsttimeOtherDHCP = New System.Windows.Forms.RadioButton
        Me.radFirsttimeMSDHCP = New System.Windows.Forms.RadioButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.pnlStepNIC = New System.Windows.Forms.Panel
        Me.cboNIC = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.btnDebug = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnInfo = New System.Windows.Forms.Button
        Me.pnlStepIntro.SuspendLayout()
        Me.pnlStepClient.SuspendLayout()
        Me.pnlStepServer.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlStepLogo.SuspendLayout()
        Me.pnlLogos.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStepGraph.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlStepNet.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlStepSound.SuspendLayout()
        Me.pnlStepMisc.SuspendLayout()
        Me.pnlStepISO.SuspendLayout()
        Me.pnlStepFloppy.SuspendLayout()
        Me.pnlStepTFTP.SuspendLayout()
        Me.pnlStepFinished.SuspendLayout()
        Me.pnlFirstTime.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlStepNIC.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(440, 296)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(112, 23)
        Me.cmdNext.TabIndex = 0
        Me.cmdNext.Text = "Next >"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Location = New System.Drawing.Point(320, 296)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(112, 23)
        Me.cmdPrevious.TabIndex = 1
        Me.cmdPrevious.Text = "< Previous"
        '
        'pnlStepIntro
        '
        Me.pnlStepIntro.Controls.Add(Me.chkCheckForUpdates)
        Me.pnlStepIntro.Controls.Add(Me.Label11)
        Me.pnlStepIntro.Controls.Add(Me.Label10)
        Me.pnlStepIntro.Controls.Add(Me.Label9)
        Me.pnlStepIntro.Controls.Add(Me.Label8)
        Me.pnlStepIntro.Controls.Add(Me.Label1)
        Me.pnlStepIntro.Controls.Add(Me.Label12)
        Me.pnlStepIntro.Controls.Add(Me.lblVersion)
        Me.pnlStepIntro.Enabled = False
        Me.pnlStepIntro.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepIntro.Name = "pnlStepIntro"
        Me.pnlStepIntro.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepIntro.TabIndex = 3
        Me.pnlStepIntro.Visible = False
        '
        'chkCheckForUpdates
        '
        Me.chkCheckForUpdates.Location = New System.Drawing.Point(32, 256)
        Me.chkCheckForUpdates.Name = "chkCheckForUpdates"
        Me.chkCheckForUpdates.Size = New System.Drawing.Size(256, 16)
        Me.chkCheckForUpdates.TabIndex = 7
        Me.chkCheckForUpdates.Text = "Check for updates"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(24, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(496, 16)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Please see the accompanying documentation for more information."
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(24, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(504, 32)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "For network boot, the client must either have a network card that supports PXE bo" & _
            "oting, or be booted with a special floppy or CD."
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(24, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(520, 40)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(24, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(504, 32)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "The client can boot from network or from a CD. For CD-boot, this application crea" & _
            "tes an .iso file which needs to be burned to a CD-R disc. Use the CD to boot the" & _
            " client PC."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(504, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "AnywhereTS config"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(24, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(304, 16)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Click Next to begin."
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(464, 264)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVersion.Size = New System.Drawing.Size(80, 16)
        Me.lblVersion.TabIndex = 5
        Me.lblVersion.Text = "Version  X.YY"
        '
        'pnlStepClient
        '
        Me.pnlStepClient.Controls.Add(Me.Label21)
        Me.pnlStepClient.Controls.Add(Me.radStandaloneCD)
        Me.pnlStepClient.Controls.Add(Me.radNetboot)
        Me.pnlStepClient.Controls.Add(Me.Label3)
        Me.pnlStepClient.Controls.Add(Me.Label2)
        Me.pnlStepClient.Controls.Add(Me.radCreateFloppy)
        Me.pnlStepClient.Controls.Add(Me.radCreatebootCD)
        Me.pnlStepClient.Controls.Add(Me.Label35)
        Me.pnlStepClient.Controls.Add(Me.Label45)
        Me.pnlStepClient.Controls.Add(Me.Label46)
        Me.pnlStepClient.Controls.Add(Me.radDHCPconfig)
        Me.pnlStepClient.Controls.Add(Me.lblDHCPconfig)
        Me.pnlStepClient.Enabled = False
        Me.pnlStepClient.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepClient.Name = "pnlStepClient"
        Me.pnlStepClient.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepClient.TabIndex = 4
        Me.pnlStepClient.Visible = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(64, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(456, 16)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Configure and compile a thin client, that can be be booted from network using PXE" & _
            "."
        '
        'radStandaloneCD
        '
        Me.radStandaloneCD.Location = New System.Drawing.Point(24, 104)
        Me.radStandaloneCD.Name = "radStandaloneCD"
        Me.radStandaloneCD.Size = New System.Drawing.Size(392, 16)
        Me.radStandaloneCD.TabIndex = 1
        Me.radStandaloneCD.Text = "Create a client that boots from CD"
        Me.ttpHelp.SetToolTip(Me.radStandaloneCD, "This creates a self contained thin client on a CD, without need for network boot." & _
                " Will need a new CD for every upgrade.")
        '
        'radNetboot
        '
        Me.radNetboot.Checked = True
        Me.radNetboot.Location = New System.Drawing.Point(24, 64)
        Me.radNetboot.Name = "radNetboot"
        Me.radNetboot.Size = New System.Drawing.Size(392, 16)
        Me.radNetboot.TabIndex = 0
        Me.radNetboot.TabStop = True
        Me.radNetboot.Text = "Create a client that boots from network"
        Me.ttpHelp.SetToolTip(Me.radNetboot, "Will boot client from the network for simple management. Requires PXE network car" & _
                "d in the client, or the boot CD or boot floppy.")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(40, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "What do you want to do?"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Menu"
        '
        'radCreateFloppy
        '
        Me.radCreateFloppy.Location = New System.Drawing.Point(24, 144)
        Me.radCreateFloppy.Name = "radCreateFloppy"
        Me.radCreateFloppy.Size = New System.Drawing.Size(400, 16)
        Me.radCreateFloppy.TabIndex = 2
        Me.radCreateFloppy.Text = "Create a PXE boot floppy"
        Me.ttpHelp.SetToolTip(Me.radCreateFloppy, "This creates a self contained thin client on a CD, without need for network boot." & _
                " Will need a new CD for every upgrade.")
        '
        'radCreatebootCD
        '
        Me.radCreatebootCD.Location = New System.Drawing.Point(24, 184)
        Me.radCreatebootCD.Name = "radCreatebootCD"
        Me.radCreatebootCD.Size = New System.Drawing.Size(136, 16)
        Me.radCreatebootCD.TabIndex = 3
        Me.radCreatebootCD.Text = "Create a PXE boot CD"
        Me.ttpHelp.SetToolTip(Me.radCreatebootCD, "This creates a self contained thin client on a CD, without need for network boot." & _
                " Will need a new CD for every upgrade.")
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(64, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(456, 16)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "Configure and compile a thin client and store it in a CD ISO file. The CD will be" & _
            " bootable."
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(64, 160)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(488, 16)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "Creates a floppy that can be used on computers that do not have support for PXE b" & _
            "oot in BIOS."
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(64, 200)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(488, 16)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = "Create a CD that can be used on computers that do not have support for PXE boot in" & _
            " BIOS."
        '
        'radDHCPconfig
        '
        Me.radDHCPconfig.Location = New System.Drawing.Point(24, 224)
        Me.radDHCPconfig.Name = "radDHCPconfig"
        Me.radDHCPconfig.Size = New System.Drawing.Size(384, 16)
        Me.radDHCPconfig.TabIndex = 4
        Me.radDHCPconfig.Text = "Change DHCP options"
        Me.ttpHelp.SetToolTip(Me.radDHCPconfig, "This creates a self contained thin client on a CD, without need for network boot." & _
                " Will need a new CD for every upgrade.")
        '
        'lblDHCPconfig
        '
        Me.lblDHCPconfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDHCPconfig.Location = New System.Drawing.Point(64, 240)
        Me.lblDHCPconfig.Name = "lblDHCPconfig"
        Me.lblDHCPconfig.Size = New System.Drawing.Size(456, 16)
        Me.lblDHCPconfig.TabIndex = 5
        Me.lblDHCPconfig.Text = "Enables you to change your DHCP brand and location."
        '
        'pnlStepServer
        '
        Me.pnlStepServer.Controls.Add(Me.Label49)
        Me.pnlStepServer.Controls.Add(Me.chkOld)
        Me.pnlStepServer.Controls.Add(Me.Panel8)
        Me.pnlStepServer.Controls.Add(Me.chkDomain)
        Me.pnlStepServer.Controls.Add(Me.Panel7)
        Me.pnlStepServer.Controls.Add(Me.lblThisComputer)
        Me.pnlStepServer.Controls.Add(Me.radServerAnother)
        Me.pnlStepServer.Controls.Add(Me.radThisComputer)
        Me.pnlStepServer.Controls.Add(Me.Label16)
        Me.pnlStepServer.Controls.Add(Me.Label17)
        Me.pnlStepServer.Controls.Add(Me.Panel1)
        Me.pnlStepServer.Enabled = False
        Me.pnlStepServer.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepServer.Name = "pnlStepServer"
        Me.pnlStepServer.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepServer.TabIndex = 7
        Me.pnlStepServer.Visible = False
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(274, 63)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(274, 45)
        Me.Label49.TabIndex = 14
        Me.Label49.Text = "Certain client hardware has some problems with the new client version. In some ca" & _
            "ses the old client version is a better solution depending on the hardware."
        Me.Label49.Visible = False
        '
        'chkOld
        '
        Me.chkOld.AutoSize = True
        Me.chkOld.Location = New System.Drawing.Point(342, 41)
        Me.chkOld.Name = "chkOld"
        Me.chkOld.Size = New System.Drawing.Size(107, 17)
        Me.chkOld.TabIndex = 13
        Me.chkOld.Text = "Old client version"
        Me.chkOld.UseVisualStyleBackColor = True
        Me.chkOld.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.radRDP)
        Me.Panel8.Controls.Add(Me.radICA)
        Me.Panel8.Location = New System.Drawing.Point(354, 129)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(194, 57)
        Me.Panel8.TabIndex = 12
        Me.Panel8.Visible = False
        '
        'radRDP
        '
        Me.radRDP.AutoSize = True
        Me.radRDP.Checked = True
        Me.radRDP.Location = New System.Drawing.Point(8, 32)
        Me.radRDP.Name = "radRDP"
        Me.radRDP.Size = New System.Drawing.Size(150, 17)
        Me.radRDP.TabIndex = 1
        Me.radRDP.TabStop = True
        Me.radRDP.Text = "MS Terminal Server (RDP)"
        Me.radRDP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.radRDP.UseVisualStyleBackColor = True
        '
        'radICA
        '
        Me.radICA.AutoSize = True
        Me.radICA.Location = New System.Drawing.Point(8, 9)
        Me.radICA.Name = "radICA"
        Me.radICA.Size = New System.Drawing.Size(107, 17)
        Me.radICA.TabIndex = 0
        Me.radICA.Text = "Citrix Server (ICA)"
        Me.radICA.UseVisualStyleBackColor = True
        '
        'chkDomain
        '
        Me.chkDomain.AutoSize = True
        Me.chkDomain.Location = New System.Drawing.Point(21, 205)
        Me.chkDomain.Name = "chkDomain"
        Me.chkDomain.Size = New System.Drawing.Size(131, 17)
        Me.chkDomain.TabIndex = 11
        Me.chkDomain.Text = "Specify Domain Name"
        Me.chkDomain.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.txtDomain)
        Me.Panel7.Controls.Add(Me.lblDomain)
        Me.Panel7.Controls.Add(Me.Label47)
        Me.Panel7.Location = New System.Drawing.Point(21, 222)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(428, 56)
        Me.Panel7.TabIndex = 9
        '
        'txtDomain
        '
        Me.txtDomain.AcceptsReturn = True
        Me.txtDomain.Enabled = False
        Me.txtDomain.Location = New System.Drawing.Point(3, 21)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(168, 20)
        Me.txtDomain.TabIndex = 2
        '
        'lblDomain
        '
        Me.lblDomain.Enabled = False
        Me.lblDomain.Location = New System.Drawing.Point(3, 5)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(168, 16)
        Me.lblDomain.TabIndex = 8
        Me.lblDomain.Text = "Domain Name"
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(177, 4)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(248, 45)
        Me.Label47.TabIndex = 7
        Me.Label47.Text = "Certain AD environments will need a specific domain name, this option applies to " & _
            "more complex environments and is not always necessary."
        '
        'lblThisComputer
        '
        Me.lblThisComputer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThisComputer.Location = New System.Drawing.Point(17, 69)
        Me.lblThisComputer.Name = "lblThisComputer"
        Me.lblThisComputer.Size = New System.Drawing.Size(464, 16)
        Me.lblThisComputer.TabIndex = 6
        Me.lblThisComputer.Text = "(Error message)"
        Me.lblThisComputer.Visible = False
        '
        'radServerAnother
        '
        Me.radServerAnother.Location = New System.Drawing.Point(20, 94)
        Me.radServerAnother.Name = "radServerAnother"
        Me.radServerAnother.Size = New System.Drawing.Size(168, 16)
        Me.radServerAnother.TabIndex = 1
        Me.radServerAnother.Text = "Another server"
        '
        'radThisComputer
        '
        Me.radThisComputer.Checked = True
        Me.radThisComputer.Location = New System.Drawing.Point(21, 53)
        Me.radThisComputer.Name = "radThisComputer"
        Me.radThisComputer.Size = New System.Drawing.Size(104, 16)
        Me.radThisComputer.TabIndex = 0
        Me.radThisComputer.TabStop = True
        Me.radThisComputer.Text = "This computer"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(40, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(400, 16)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Which Server will the clients connect to?"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(32, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(392, 24)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Client configuration: Server"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtServerIP)
        Me.Panel1.Controls.Add(Me.lblServerIP)
        Me.Panel1.Controls.Add(Me.radServer2000)
        Me.Panel1.Controls.Add(Me.radServer2003)
        Me.Panel1.Location = New System.Drawing.Point(21, 114)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(319, 88)
        Me.Panel1.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(147, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(168, 46)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Certain configuration options will differ depending on which server OS the client" & _
            " connects to."
        '
        'txtServerIP
        '
        Me.txtServerIP.Enabled = False
        Me.txtServerIP.Location = New System.Drawing.Point(3, 64)
        Me.txtServerIP.Name = "txtServerIP"
        Me.txtServerIP.Size = New System.Drawing.Size(168, 20)
        Me.txtServerIP.TabIndex = 2
        '
        'lblServerIP
        '
        Me.lblServerIP.Enabled = False
        Me.lblServerIP.Location = New System.Drawing.Point(0, 45)
        Me.lblServerIP.Name = "lblServerIP"
        Me.lblServerIP.Size = New System.Drawing.Size(168, 16)
        Me.lblServerIP.TabIndex = 8
        Me.lblServerIP.Text = "Server IP or name"
        '
        'radServer2000
        '
        Me.radServer2000.Enabled = False
        Me.radServer2000.Location = New System.Drawing.Point(5, 28)
        Me.radServer2000.Name = "radServer2000"
        Me.radServer2000.Size = New System.Drawing.Size(168, 16)
        Me.radServer2000.TabIndex = 1
        Me.radServer2000.Text = "Windows 2000 Server"
        '
        'radServer2003
        '
        Me.radServer2003.Checked = True
        Me.radServer2003.Enabled = False
        Me.radServer2003.Location = New System.Drawing.Point(5, 12)
        Me.radServer2003.Name = "radServer2003"
        Me.radServer2003.Size = New System.Drawing.Size(168, 16)
        Me.radServer2003.TabIndex = 0
        Me.radServer2003.TabStop = True
        Me.radServer2003.Text = "Windows Server 2003"
        '
        'pnlStepLogo
        '
        Me.pnlStepLogo.Controls.Add(Me.Label14)
        Me.pnlStepLogo.Controls.Add(Me.radImageBoot)
        Me.pnlStepLogo.Controls.Add(Me.radTextBoot)
        Me.pnlStepLogo.Controls.Add(Me.Label23)
        Me.pnlStepLogo.Controls.Add(Me.pnlLogos)
        Me.pnlStepLogo.Controls.Add(Me.Label22)
        Me.pnlStepLogo.Enabled = False
        Me.pnlStepLogo.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepLogo.Name = "pnlStepLogo"
        Me.pnlStepLogo.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepLogo.TabIndex = 8
        Me.pnlStepLogo.Visible = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(40, 264)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(488, 16)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Not all graphic adapters support boot images. If you have problems, try without im" & _
            "age."
        '
        'radImageBoot
        '
        Me.radImageBoot.Location = New System.Drawing.Point(64, 88)
        Me.radImageBoot.Name = "radImageBoot"
        Me.radImageBoot.Size = New System.Drawing.Size(168, 16)
        Me.radImageBoot.TabIndex = 1
        Me.radImageBoot.Text = "Image"
        '
        'radTextBoot
        '
        Me.radTextBoot.Checked = True
        Me.radTextBoot.Location = New System.Drawing.Point(64, 64)
        Me.radTextBoot.Name = "radTextBoot"
        Me.radTextBoot.Size = New System.Drawing.Size(104, 16)
        Me.radTextBoot.TabIndex = 0
        Me.radTextBoot.TabStop = True
        Me.radTextBoot.Text = "Text boot"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(32, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(400, 24)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Client configuration: Display during boot"
        '
        'pnlLogos
        '
        Me.pnlLogos.Controls.Add(Me.radImage4)
        Me.pnlLogos.Controls.Add(Me.radImage3)
        Me.pnlLogos.Controls.Add(Me.radImage2)
        Me.pnlLogos.Controls.Add(Me.radImage1)
        Me.pnlLogos.Controls.Add(Me.PictureBox4)
        Me.pnlLogos.Controls.Add(Me.PictureBox3)
        Me.pnlLogos.Controls.Add(Me.PictureBox2)
        Me.pnlLogos.Controls.Add(Me.PictureBox1)
        Me.pnlLogos.Location = New System.Drawing.Point(80, 112)
        Me.pnlLogos.Name = "pnlLogos"
        Me.pnlLogos.Size = New System.Drawing.Size(456, 128)
        Me.pnlLogos.TabIndex = 2
        '
        'radImage4
        '
        Me.radImage4.Enabled = False
        Me.radImage4.Location = New System.Drawing.Point(344, 88)
        Me.radImage4.Name = "radImage4"
        Me.radImage4.Size = New System.Drawing.Size(104, 32)
        Me.radImage4.TabIndex = 3
        Me.radImage4.Text = "Please wait"
        Me.ttpHelp.SetToolTip(Me.radImage4, """Please wait, system loading""")
        '
        'radImage3
        '
        Me.radImage3.Enabled = False
        Me.radImage3.Location = New System.Drawing.Point(232, 88)
        Me.radImage3.Name = "radImage3"
        Me.radImage3.Size = New System.Drawing.Size(104, 32)
        Me.radImage3.TabIndex = 2
        Me.radImage3.Text = "Windows Professional"
        '
        'radImage2
        '
        Me.radImage2.Enabled = False
        Me.radImage2.Location = New System.Drawing.Point(120, 88)
        Me.radImage2.Name = "radImage2"
        Me.radImage2.Size = New System.Drawing.Size(104, 32)
        Me.radImage2.TabIndex = 1
        Me.radImage2.Text = "Windows 2000"
        '
        'radImage1
        '
        Me.radImage1.Checked = True
        Me.radImage1.Enabled = False
        Me.radImage1.Location = New System.Drawing.Point(8, 88)
        Me.radImage1.Name = "radImage1"
        Me.radImage1.Size = New System.Drawing.Size(104, 32)
        Me.radImage1.TabIndex = 0
        Me.radImage1.TabStop = True
        Me.radImage1.Text = "Windows Server 2003"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(344, 8)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 75)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 16
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(232, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 75)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(120, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 75)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 14
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 75)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(40, 40)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(464, 16)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Do you want the client to display an image during boot?"
        '
        'pnlStepGraph
        '
        Me.pnlStepGraph.Controls.Add(Me.Label36)
        Me.pnlStepGraph.Controls.Add(Me.Panel5)
        Me.pnlStepGraph.Controls.Add(Me.Panel6)
        Me.pnlStepGraph.Controls.Add(Me.radGraphTinyX)
        Me.pnlStepGraph.Controls.Add(Me.cboGraphThisDriver)
        Me.pnlStepGraph.Controls.Add(Me.radGraphThisDriver)
        Me.pnlStepGraph.Controls.Add(Me.radGraphAuto)
        Me.pnlStepGraph.Controls.Add(Me.Label19)
        Me.pnlStepGraph.Controls.Add(Me.Label20)
        Me.pnlStepGraph.Enabled = False
        Me.pnlStepGraph.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepGraph.Name = "pnlStepGraph"
        Me.pnlStepGraph.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepGraph.TabIndex = 9
        Me.pnlStepGraph.Visible = False
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(48, 152)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(464, 16)
        Me.Label36.TabIndex = 44
        Me.Label36.Text = "Please select the client screen resolution and color depth."
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.radGraph8bit)
        Me.Panel5.Controls.Add(Me.radGraph16bit)
        Me.Panel5.Controls.Add(Me.radGraph24bit)
        Me.Panel5.Location = New System.Drawing.Point(168, 176)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(104, 80)
        Me.Panel5.TabIndex = 5
        '
        'radGraph8bit
        '
        Me.radGraph8bit.Location = New System.Drawing.Point(0, 56)
        Me.radGraph8bit.Name = "radGraph8bit"
        Me.radGraph8bit.Size = New System.Drawing.Size(88, 16)
        Me.radGraph8bit.TabIndex = 2
        Me.radGraph8bit.Text = "256 colors"
        '
        'radGraph16bit
        '
        Me.radGraph16bit.Location = New System.Drawing.Point(0, 40)
        Me.radGraph16bit.Name = "radGraph16bit"
        Me.radGraph16bit.Size = New System.Drawing.Size(80, 16)
        Me.radGraph16bit.TabIndex = 1
        Me.radGraph16bit.Text = "16 bit color"
        '
        'radGraph24bit
        '
        Me.radGraph24bit.Checked = True
        Me.radGraph24bit.Location = New System.Drawing.Point(0, 24)
        Me.radGraph24bit.Name = "radGraph24bit"
        Me.radGraph24bit.Size = New System.Drawing.Size(80, 16)
        Me.radGraph24bit.TabIndex = 0
        Me.radGraph24bit.TabStop = True
        Me.radGraph24bit.Text = "24 bit color"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.radGraph1280)
        Me.Panel6.Controls.Add(Me.radGraph640)
        Me.Panel6.Controls.Add(Me.radGraph800)
        Me.Panel6.Controls.Add(Me.radGraph1024)
        Me.Panel6.Location = New System.Drawing.Point(64, 176)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(80, 80)
        Me.Panel6.TabIndex = 4
        '
        'radGraph1280
        '
        Me.radGraph1280.Location = New System.Drawing.Point(0, 8)
        Me.radGraph1280.Name = "radGraph1280"
        Me.radGraph1280.Size = New System.Drawing.Size(80, 16)
        Me.radGraph1280.TabIndex = 0
        Me.radGraph1280.Text = "1280x1024"
        '
        'radGraph640
        '
        Me.radGraph640.Location = New System.Drawing.Point(0, 56)
        Me.radGraph640.Name = "radGraph640"
        Me.radGraph640.Size = New System.Drawing.Size(72, 16)
        Me.radGraph640.TabIndex = 3
        Me.radGraph640.Text = "640x480"
        '
        'radGraph800
        '
        Me.radGraph800.Location = New System.Drawing.Point(0, 40)
        Me.radGraph800.Name = "radGraph800"
        Me.radGraph800.Size = New System.Drawing.Size(72, 16)
        Me.radGraph800.TabIndex = 2
        Me.radGraph800.Text = "800x600"
        '
        'radGraph1024
        '
        Me.radGraph1024.Checked = True
        Me.radGraph1024.Location = New System.Drawing.Point(0, 24)
        Me.radGraph1024.Name = "radGraph1024"
        Me.radGraph1024.Size = New System.Drawing.Size(72, 16)
        Me.radGraph1024.TabIndex = 1
        Me.radGraph1024.TabStop = True
        Me.radGraph1024.Text = "1024x768"
        '
        'radGraphTinyX
        '
        Me.radGraphTinyX.Location = New System.Drawing.Point(64, 120)
        Me.radGraphTinyX.Name = "radGraphTinyX"
        Me.radGraphTinyX.Size = New System.Drawing.Size(104, 16)
        Me.radGraphTinyX.TabIndex = 0
        Me.radGraphTinyX.Text = "Use TinyX"
        Me.ttpHelp.SetToolTip(Me.radGraphTinyX, "TinyX uses Vesa and is best for computers with less than 32MB internal memory")
        Me.radGraphTinyX.Visible = False
        '
        'cboGraphThisDriver
        '
        Me.cboGraphThisDriver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGraphThisDriver.Enabled = False
        Me.cboGraphThisDriver.Location = New System.Drawing.Point(176, 94)
        Me.cboGraphThisDriver.Name = "cboGraphThisDriver"
        Me.cboGraphThisDriver.Size = New System.Drawing.Size(264, 21)
        Me.cboGraphThisDriver.TabIndex = 2
        '
        'radGraphThisDriver
        '
        Me.radGraphThisDriver.Location = New System.Drawing.Point(64, 96)
        Me.radGraphThisDriver.Name = "radGraphThisDriver"
        Me.radGraphThisDriver.Size = New System.Drawing.Size(104, 16)
        Me.radGraphThisDriver.TabIndex = 1
        Me.radGraphThisDriver.Text = "This driver only"
        '
        'radGraphAuto
        '
        Me.radGraphAuto.Checked = True
        Me.radGraphAuto.Location = New System.Drawing.Point(64, 72)
        Me.radGraphAuto.Name = "radGraphAuto"
        Me.radGraphAuto.Size = New System.Drawing.Size(104, 16)
        Me.radGraphAuto.TabIndex = 0
        Me.radGraphAuto.TabStop = True
        Me.radGraphAuto.Text = "Autodetect"
        Me.ttpHelp.SetToolTip(Me.radGraphAuto, "This will include all available drivers, resulting in a slower boot, but works on" & _
                " many different computers")
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(40, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(464, 16)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Please select the client graphics card driver."
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(32, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(392, 24)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Client configuration: Graphics"
        '
        'pnlStepNet
        '
        Me.pnlStepNet.Controls.Add(Me.Label29)
        Me.pnlStepNet.Controls.Add(Me.Panel3)
        Me.pnlStepNet.Controls.Add(Me.cboNetThisDriver)
        Me.pnlStepNet.Controls.Add(Me.radNetThisDriver)
        Me.pnlStepNet.Controls.Add(Me.radNetAuto)
        Me.pnlStepNet.Controls.Add(Me.Label28)
        Me.pnlStepNet.Controls.Add(Me.Label27)
        Me.pnlStepNet.Enabled = False
        Me.pnlStepNet.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepNet.Name = "pnlStepNet"
        Me.pnlStepNet.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepNet.TabIndex = 10
        Me.pnlStepNet.Visible = False
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(48, 144)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(464, 16)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "Please select how to assign IP address."
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label48)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txtNetClientGateway)
        Me.Panel3.Controls.Add(Me.txtNetClientMask)
        Me.Panel3.Controls.Add(Me.txtNetClientIP)
        Me.Panel3.Controls.Add(Me.radNetClientIP)
        Me.Panel3.Controls.Add(Me.radNetUseDHCP)
        Me.Panel3.Location = New System.Drawing.Point(64, 176)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(352, 80)
        Me.Panel3.TabIndex = 3
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(227, 26)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(49, 13)
        Me.Label48.TabIndex = 6
        Me.Label48.Text = "Gateway"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(122, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Subnet Mask"
        '
        'txtNetClientGateway
        '
        Me.txtNetClientGateway.Enabled = False
        Me.txtNetClientGateway.Location = New System.Drawing.Point(230, 48)
        Me.txtNetClientGateway.Name = "txtNetClientGateway"
        Me.txtNetClientGateway.Size = New System.Drawing.Size(100, 20)
        Me.txtNetClientGateway.TabIndex = 4
        Me.txtNetClientGateway.Text = strTFTPServerIP
        '
        'txtNetClientMask
        '
        Me.txtNetClientMask.Enabled = False
        Me.txtNetClientMask.Location = New System.Drawing.Point(124, 48)
        Me.txtNetClientMask.Name = "txtNetClientMask"
        Me.txtNetClientMask.Size = New System.Drawing.Size(100, 20)
        Me.txtNetClientMask.TabIndex = 3
        Me.txtNetClientMask.Text = "255.255.255.0"
        '
        'txtNetClientIP
        '
        Me.txtNetClientIP.Enabled = False
        Me.txtNetClientIP.Location = New System.Drawing.Point(16, 48)
        Me.txtNetClientIP.Name = "txtNetClientIP"
        Me.txtNetClientIP.Size = New System.Drawing.Size(100, 20)
        Me.txtNetClientIP.TabIndex = 2
        '
        'radNetClientIP
        '
        Me.radNetClientIP.Location = New System.Drawing.Point(0, 24)
        Me.radNetClientIP.Name = "radNetClientIP"
        Me.radNetClientIP.Size = New System.Drawing.Size(104, 16)
        Me.radNetClientIP.TabIndex = 1
        Me.radNetClientIP.Text = "This IP address"
        Me.ttpHelp.SetToolTip(Me.radNetClientIP, "Assigning a fixed IP address of course only works for a single client")
        '
        'radNetUseDHCP
        '
        Me.radNetUseDHCP.Checked = True
        Me.radNetUseDHCP.Location = New System.Drawing.Point(0, 0)
        Me.radNetUseDHCP.Name = "radNetUseDHCP"
        Me.radNetUseDHCP.Size = New System.Drawing.Size(200, 16)
        Me.radNetUseDHCP.TabIndex = 0
        Me.radNetUseDHCP.TabStop = True
        Me.radNetUseDHCP.Text = "Use DHCP"
        '
        'cboNetThisDriver
        '
        Me.cboNetThisDriver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNetThisDriver.Enabled = False
        Me.cboNetThisDriver.Items.AddRange(New Object() {"3Com 3C359 Token Link Velocity XL adapter", "3Com 3c501 EtherLink (3c501)", "3Com 3c503 EtherLink II (3c503)", "3Com 3c505 EtherLink Plus (3c505)", "3Com 3c507 EtherLink 16 (3c507)", "3Com 3c509/3c529 (MCA)/3c579 EtherLink III (3c509)", "3Com 3c515 ISA Fast EtherLink (3c515)", "3Com 3c574 Etherlink XL 10/100 PCMCIA (3c574_cs)", "3Com 3c589 Etherlink III PCMCIA (3c589_cs)", "3Com 3c590/3c900 (592/595/597) Vortex/Boomerang (3c59x)", "3Com 3cr990 Typhoon (typhoon)", "Adaptec Starfire/DuraLAN (starfire)", "Alteon AceNIC/3Com 3C985/NetGear GA620 Gigabit (acenic)", "AMD 8111 (new PCI lance) (amd8111e)", "AMD LANCE and PCnet (AT1500 and NE2100) (lance)", "AMD PCnet32 PCI (pcnet32)", "Ansel Communications EISA 3200 (ac3200)", "Asix AX88190 PCMCIA (axnet_cs)", "AT&T/Lucent old WaveLAN Pcmcia wireless (wavelan_cs)", "AT1700/1720 (at1700)", "Atheros 802.11 wireless LAN", "Aviator/Raytheon 2.4MHz wireless (ray_cs)", "Broadcom 4400 ethernet (b44)", "Broadcom NetXtremeII BCM5706/5708", "Broadcom Tigon3 (tg3)", "Cabletron E21xx (e2100)", "Chelsio 10Gb Ethernet", "Cisco/Aironet 34X/35X/4500/4800 PCMCIA (airo_cs)", "Crystal Semiconductor CS89x0 (cs89x0)", "Davicom DM910x/DM980x (dmfe)", "DEC DEPCA (depca)", "DECchip & DIGITAL EtherWORKS PCI/EISA (de4x5)", "DECchip Tulip dc21x4x PCI (tulip)", "DECchip Tulip Early PCI (dc2104x)", "Digi Intl. RightSwitch SE-X (dgrs)", "D-Link DL2000-based Gigabit Ethernet (dl2k)", "Fujitsu FMV-J18x PCMCIA (fmvj18x_cs)", "Hermes/Lucent/Agere/Orinoco PCMCIA Wireless (orinoco_cs)", "HP 10/100VG PCLAN (ISA (hp100)", "HP PCLAN (27245 and other 27xxx) (hp)", "HP PCLAN+ (27247B and 27252A) (hp-plus)", "IBM Lanstreamer chipset PCI adapter", "IBM Olympic chipset PCI adapter", "IBM PCMCIA tokenring adapter (ibmtr_cs)", "IBM Tropic chipset based adapter", "ICL EtherTeam 16i/32 (eth16i)", "Intel EtherExpress 16 (eexpress)", "Intel EtherExpressPro/100 (e100)", "Intel EtherExpressPro/100 (eepro100)", "Intel EtherExpressPro/1000 Gigabit Ethernet (e1000)", "Intel EtherExpressPro/EtherExpress 10 (i82595) (eepro)", "Intel EtherWORKS 3 DE203 , DE204, DE205 (ewrk3)", "Intel LP486E on board Ethernet (lp486e)", "Intel PRO/10GbE", "Madge Smart 16/4 PCI Mk2", "Marvell Yukon Chipset / SysKonnect SK-98xx (sk98lin)", "Myson MTD-8xx PCI Ethernet (fealnx)", "National Semiconductor DP8381x PCI Ethernet (natsemi)", "National Semiconductor DP83820 (ns83820)", "NE2000 (NS8390) PCMCIA (pcnet_cs)", "NE2000 PCI compatible (ne2k-pci)", "NE2000/NE1000 compatible (ne)", "New Media PCMCIA (nmclan_cs)", "nForce Ethernet (forcedeth)", "Packet Engines Hamachi GNIC-II (hamachi)", "Packet Engines Yellowfin Gigabit-NIC (yellowfin)", "Prism/Lucent/Agere/Orinoco PCI Wireless (orinoco_pci)", "Proteon ISA", "Racal-Interlan (Micom) NI cards (ni5010)", "Racal-Interlan (Micom) NI cards (ni52)", "Racal-Interlan (Micom) NI cards (ni65)", "RealTek RTL-8139 C+ PCI Fast Ethernet Adapter (8139cp)", "RealTek RTL-8139 PCI Fast Ethernet Adapter (8139too)", "RealTek RTL-8169 Gigabit Ethernet (r8169)", "S2IO 10Gbe XFrame NIC", "SiS 900/7016 PCI Fast Ethernet Adapter (sis900)", "SMC 9194 (smc9194)", "SMC 91Cxx PCMCIA (smc91c92_cs)", "SMC EtherPower II (epic100)", "SMC Ultra (smc-ultra)", "Sundance Alta (sundance)", "SysKonnect TR4/16 ISA", "TI ThunderLAN (tlan)", "WD80*3 (wd)", "VIA Rhine I and II (via-rhine)", "VIA Velocity (via-velocity)", "Winbond W89c840 Ethernet (winbond-840)", "Xircom 16-bit PCMCIA xirc2ps_cs", "Xircom Netwave AirSurfer Pcmcia wireless (netwave_cs)", "Xircom PCMCIA (xircom_cb)", "Xircom Tulip-like CardBus (xircom_tulip_cb)"})
        Me.cboNetThisDriver.Location = New System.Drawing.Point(176, 96)
        Me.cboNetThisDriver.Name = "cboNetThisDriver"
        Me.cboNetThisDriver.Size = New System.Drawing.Size(264, 21)
        Me.cboNetThisDriver.TabIndex = 2
        '
        'radNetThisDriver
        '
        Me.radNetThisDriver.Location = New System.Drawing.Point(64, 96)
        Me.radNetThisDriver.Name = "radNetThisDriver"
        Me.radNetThisDriver.Size = New System.Drawing.Size(104, 16)
        Me.radNetThisDriver.TabIndex = 1
        Me.radNetThisDriver.Text = "This driver only"
        '
        'radNetAuto
        '
        Me.radNetAuto.Checked = True
        Me.radNetAuto.Location = New System.Drawing.Point(64, 72)
        Me.radNetAuto.Name = "radNetAuto"
        Me.radNetAuto.Size = New System.Drawing.Size(104, 16)
        Me.radNetAuto.TabIndex = 0
        Me.radNetAuto.TabStop = True
        Me.radNetAuto.Text = "Autodetect"
        Me.ttpHelp.SetToolTip(Me.radNetAuto, "This will include all available drivers, resulting in a slower boot, but works on" & _
                " many different computers")
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(32, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(392, 24)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Client configuration: Network"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(40, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(464, 16)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Please select the client network card driver."
        '
        'pnlStepSound
        '
        Me.pnlStepSound.Controls.Add(Me.radSndNo)
        Me.pnlStepSound.Controls.Add(Me.cboSndThisDriver)
        Me.pnlStepSound.Controls.Add(Me.radSndThisDriver)
        Me.pnlStepSound.Controls.Add(Me.radSndAuto)
        Me.pnlStepSound.Controls.Add(Me.Label31)
        Me.pnlStepSound.Controls.Add(Me.Label32)
        Me.pnlStepSound.Enabled = False
        Me.pnlStepSound.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepSound.Name = "pnlStepSound"
        Me.pnlStepSound.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepSound.TabIndex = 11
        Me.pnlStepSound.Visible = False
        '
        'radSndNo
        '
        Me.radSndNo.Location = New System.Drawing.Point(64, 152)
        Me.radSndNo.Name = "radSndNo"
        Me.radSndNo.Size = New System.Drawing.Size(104, 16)
        Me.radSndNo.TabIndex = 3
        Me.radSndNo.Text = "No sound"
        '
        'cboSndThisDriver
        '
        Me.cboSndThisDriver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSndThisDriver.Enabled = False
        Me.cboSndThisDriver.Items.AddRange(New Object() {"AC97 intergrated device with ALi M5451 Audio Controller (snd-ali5451)", "AC97 intergrated device with ATI chipsets (snd-atiixp)", "AC97 intergrated device with Intel/SiS/nVidia/AMD chipsets (snd-intel8x0)", "AC97 intergrated device with VIA chipsets (snd-via82xx)", "AD1848 (Analog Devices) or CS4248 (Cirrus Logic) (snd-ad1848)", "AMD InterWave based soundcards Gravis UltraSound Plug & Play (snd-interwave)", "AMD InterWave based soundcards with a TEA6330T bass and (snd-interwave-stb)", "Analog Devices SoundPort AD1816A (snd-ad1816a)", "Aureal Advantage soundcards (snd-au8810)", "Aureal Vortex 2 soundcards (snd-au8830)", "Aureal Vortex soundcards (snd-au8820)", "Avance Logic ALS100, ALS110, ALS120 and ALS200 chips (snd-als100)", "Avance Logic ALS4000 chips (snd-als4000)", "Aztech AZF3328 (PCI168) soundcards (snd-azt3328)", "Aztech Sound Galaxy soundcards (snd-sgalaxy)", "Aztech Systems AZT2320 chip (snd-azt2320)", "Cirrus Logic CS4281 chips (snd-cs4281)", "Cirrus Logic CS4610/CS4612/CS4614/CS4615/CS4622/ (snd-cs46xx)", "C-Media CMI8330 chip (snd-cmi8330)", "C-Media CMI8338 or CMI8738 chips (snd-cmipci)", "Creative Sound Blaster 1.0 2.0/Pro (8-bit) or 100% compatible (snd-sb8)", "CS4231 chips from Cirrus Logic (snd-cs4231)", "CS4232 chips from Cirrus Logic (snd-cs4232)", "CS4235,CS4236,CS4237B,CS4238B,CS4239 chips from Cirrus Logic (snd-cs4236)", "Diamond Technologies DT-019X or Avance Logic ALS-007 chips (snd-dt019x)", "Digigram miXart soundcards (snd-mixart)", "Digigram VX222 soundcards (snd-vx222)", "Emu10k1X (Dell OEM Version)", "Ensoniq AudioPCI ES1370 chips (snd-ens1370)", "Ensoniq AudioPCI ES1371 chips and Sound Blaster PCI 64 or 128 (snd-ens1371)", "Ensoniq SoundScape PnP soundcards (snd-sscape)", "ESS AudioDrive ES18xx chips (snd-es18xx)", "ESS AudioDrive ES688 or ES1688 chips (snd-es1688)", "ESS AudioDrive ES968 chips (snd-es968)", "ESS Maestro 1/2/2E chips (snd-es1968)", "ESS Maestro 3 (Allegro) chips (snd-maestro3)", "ESS Solo-1 (ES1938, ES1946, ES1969) chips (snd-es1938)", "ForteMedia FM801 chip (snd-fm801)", "ICE/VT1724/1720 (Envy24HT/PT) chips (snd-ice1724)", "ICE1712 (Envy24) chip (snd-ice1712)", "Intel HD Audio", "Korg 1212IO soundcards (snd-korg1212)", "NeoMagic NM256AV/ZX chips (snd-nm256)", "Opti 82C92x chips and using a CS4231 codec (snd-opti92x-cs4231)", "Opti 82C92x or OTI-601 chips and using an AD1848 codec (snd-opti92x-ad1848)", "Opti 82C93x chips (snd-opti93x)", "RME Digi32, Digi32 PRO and Digi32/8 (snd-rme32)", "RME Digi96, Digi96/8 and Digi96/8 PRO/PAD/PST soundcards (snd-rme96)", "RME Hammerfall (RME Digi9652/Digi9636) soundcards (snd-rme9652)", "RME Hammerfall DSP Audio soundcards (snd-hdsp)", "S3 SonicVibes chip (snd-sonicvibes)", "Sound Blaster 16 soundcards (including Plug and Play version) (snd-sb16)", "Sound Blaster AWE soundcards (including Plug and Play version) (snd-sbawe)", "Sound Blaster PCI 512, Live!, Audigy and (snd-emu10k1)", "Trident 4D-Wave DX/NX or SiS 7018 chips (snd-trident)", "Turtle Beach Maui, Tropez, Tropez+ based on the Wavefront chip (snd-wavefront)", "Yamaha OPL3-SA2 and OPL3-SA3 chips (snd-opl3sa2)", "Yamaha PCI chips YMF724,YMF724F,YMF740,YMF740C,YMF744,YMF754 (snd-ymfpci)"})
        Me.cboSndThisDriver.Location = New System.Drawing.Point(176, 111)
        Me.cboSndThisDriver.Name = "cboSndThisDriver"
        Me.cboSndThisDriver.Size = New System.Drawing.Size(264, 21)
        Me.cboSndThisDriver.TabIndex = 2
        '
        'radSndThisDriver
        '
        Me.radSndThisDriver.Location = New System.Drawing.Point(64, 112)
        Me.radSndThisDriver.Name = "radSndThisDriver"
        Me.radSndThisDriver.Size = New System.Drawing.Size(104, 16)
        Me.radSndThisDriver.TabIndex = 1
        Me.radSndThisDriver.Text = "This driver only"
        '
        'radSndAuto
        '
        Me.radSndAuto.Checked = True
        Me.radSndAuto.Location = New System.Drawing.Point(64, 72)
        Me.radSndAuto.Name = "radSndAuto"
        Me.radSndAuto.Size = New System.Drawing.Size(104, 16)
        Me.radSndAuto.TabIndex = 0
        Me.radSndAuto.TabStop = True
        Me.radSndAuto.Text = "Autodetect"
        Me.ttpHelp.SetToolTip(Me.radSndAuto, "This will include all available drivers, resulting in a slower boot, but works on" & _
                " many different computers")
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(40, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(464, 16)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Please select the client sound card driver."
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(32, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(392, 24)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Client configuration: Sound"
        '
        'pnlStepMisc
        '
        Me.pnlStepMisc.Controls.Add(Me.chkRefresh)
        Me.pnlStepMisc.Controls.Add(Me.chkSerialMousefix1)
        Me.pnlStepMisc.Controls.Add(Me.chkSerialMousefix)
        Me.pnlStepMisc.Controls.Add(Me.ChkMiscConfigfile)
        Me.pnlStepMisc.Controls.Add(Me.chkMiscNoaccel)
        Me.pnlStepMisc.Controls.Add(Me.chkMiscFlippedFix)
        Me.pnlStepMisc.Controls.Add(Me.chkMiscMousefix)
        Me.pnlStepMisc.Controls.Add(Me.Label25)
        Me.pnlStepMisc.Controls.Add(Me.chkMiscCDredirect)
        Me.pnlStepMisc.Controls.Add(Me.chkMiscFloppyRedirect)
        Me.pnlStepMisc.Controls.Add(Me.chkMiscDailyreboot)
        Me.pnlStepMisc.Controls.Add(Me.chkMiscAutoplay)
        Me.pnlStepMisc.Controls.Add(Me.chkMiscReconnect)
        Me.pnlStepMisc.Controls.Add(Me.cboKeyboard)
        Me.pnlStepMisc.Controls.Add(Me.Label41)
        Me.pnlStepMisc.Controls.Add(Me.cboTimezone)
        Me.pnlStepMisc.Controls.Add(Me.Label42)
        Me.pnlStepMisc.Controls.Add(Me.Label34)
        Me.pnlStepMisc.Enabled = False
        Me.pnlStepMisc.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepMisc.Name = "pnlStepMisc"
        Me.pnlStepMisc.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepMisc.TabIndex = 12
        Me.pnlStepMisc.Visible = False
        '
        'chkRefresh
        '
        Me.chkRefresh.Location = New System.Drawing.Point(320, 186)
        Me.chkRefresh.Name = "chkRefresh"
        Me.chkRefresh.Size = New System.Drawing.Size(176, 16)
        Me.chkRefresh.TabIndex = 81
        Me.chkRefresh.Text = "Force 60 Herz"
        Me.ttpHelp.SetToolTip(Me.chkRefresh, "Fixes graphic driver problems with the cursor")
        Me.chkRefresh.Visible = False
        '
        'chkSerialMousefix1
        '
        Me.chkSerialMousefix1.Location = New System.Drawing.Point(360, 58)
        Me.chkSerialMousefix1.Name = "chkSerialMousefix1"
        Me.chkSerialMousefix1.Size = New System.Drawing.Size(176, 16)
        Me.chkSerialMousefix1.TabIndex = 80
        Me.chkSerialMousefix1.Text = "Serial Mouse pointer fix com2"
        Me.ttpHelp.SetToolTip(Me.chkSerialMousefix1, "Fixes graphic driver problems with the cursor")
        Me.chkSerialMousefix1.Visible = False
        '
        'chkSerialMousefix
        '
        Me.chkSerialMousefix.Location = New System.Drawing.Point(360, 40)
        Me.chkSerialMousefix.Name = "chkSerialMousefix"
        Me.chkSerialMousefix.Size = New System.Drawing.Size(176, 16)
        Me.chkSerialMousefix.TabIndex = 79
        Me.chkSerialMousefix.Text = "Serial Mouse pointer fix com 1"
        Me.ttpHelp.SetToolTip(Me.chkSerialMousefix, "Fixes graphic driver problems with the cursor")
        Me.chkSerialMousefix.Visible = False
        '
        'ChkMiscConfigfile
        '
        Me.ChkMiscConfigfile.Location = New System.Drawing.Point(360, 21)
        Me.ChkMiscConfigfile.Name = "ChkMiscConfigfile"
        Me.ChkMiscConfigfile.Size = New System.Drawing.Size(176, 16)
        Me.ChkMiscConfigfile.TabIndex = 78
        Me.ChkMiscConfigfile.Text = "External Configfile"
        Me.ttpHelp.SetToolTip(Me.ChkMiscConfigfile, "Fixes graphic driver problems with the cursor")
        Me.ChkMiscConfigfile.Visible = False
        '
        'chkMiscNoaccel
        '
        Me.chkMiscNoaccel.Location = New System.Drawing.Point(320, 256)
        Me.chkMiscNoaccel.Name = "chkMiscNoaccel"
        Me.chkMiscNoaccel.Size = New System.Drawing.Size(216, 16)
        Me.chkMiscNoaccel.TabIndex = 11
        Me.chkMiscNoaccel.Text = "Force no graphics acceleration"
        Me.ttpHelp.SetToolTip(Me.chkMiscNoaccel, "May fix video related problems")
        '
        'chkMiscFlippedFix
        '
        Me.chkMiscFlippedFix.Location = New System.Drawing.Point(320, 232)
        Me.chkMiscFlippedFix.Name = "chkMiscFlippedFix"
        Me.chkMiscFlippedFix.Size = New System.Drawing.Size(168, 16)
        Me.chkMiscFlippedFix.TabIndex = 10
        Me.chkMiscFlippedFix.Text = "Flipped characters fix"
        Me.ttpHelp.SetToolTip(Me.chkMiscFlippedFix, "Fixes a driver issue with characters being flipped")
        '
        'chkMiscMousefix
        '
        Me.chkMiscMousefix.Location = New System.Drawing.Point(320, 208)
        Me.chkMiscMousefix.Name = "chkMiscMousefix"
        Me.chkMiscMousefix.Size = New System.Drawing.Size(176, 16)
        Me.chkMiscMousefix.TabIndex = 9
        Me.chkMiscMousefix.Text = "Mouse pointer fix"
        Me.ttpHelp.SetToolTip(Me.chkMiscMousefix, "Fixes graphic driver problems with the cursor")
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(316, 151)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(232, 32)
        Me.Label25.TabIndex = 77
        Me.Label25.Text = "Hardware problem fixes. Enable only if you need."
        '
        'chkMiscCDredirect
        '
        Me.chkMiscCDredirect.Checked = True
        Me.chkMiscCDredirect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMiscCDredirect.Location = New System.Drawing.Point(64, 240)
        Me.chkMiscCDredirect.Name = "chkMiscCDredirect"
        Me.chkMiscCDredirect.Size = New System.Drawing.Size(168, 16)
        Me.chkMiscCDredirect.TabIndex = 8
        Me.chkMiscCDredirect.Text = "Client's CDROM is D:"
        Me.ttpHelp.SetToolTip(Me.chkMiscCDredirect, "Map client CDROM drive to Windows session drive D:. Requires a logon script on th" & _
                "e server.")
        '
        'chkMiscFloppyRedirect
        '
        Me.chkMiscFloppyRedirect.Checked = True
        Me.chkMiscFloppyRedirect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMiscFloppyRedirect.Location = New System.Drawing.Point(64, 216)
        Me.chkMiscFloppyRedirect.Name = "chkMiscFloppyRedirect"
        Me.chkMiscFloppyRedirect.Size = New System.Drawing.Size(176, 16)
        Me.chkMiscFloppyRedirect.TabIndex = 7
        Me.chkMiscFloppyRedirect.Text = "Client's floppy is A:"
        Me.ttpHelp.SetToolTip(Me.chkMiscFloppyRedirect, "Map client floppy disk to Windows session drive A:. Requires a logon script on th" & _
                "e server.")
        '
        'chkMiscDailyreboot
        '
        Me.chkMiscDailyreboot.Checked = True
        Me.chkMiscDailyreboot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMiscDailyreboot.Location = New System.Drawing.Point(64, 136)
        Me.chkMiscDailyreboot.Name = "chkMiscDailyreboot"
        Me.chkMiscDailyreboot.Size = New System.Drawing.Size(136, 16)
        Me.chkMiscDailyreboot.TabIndex = 4
        Me.chkMiscDailyreboot.Text = "Daily reboot"
        Me.ttpHelp.SetToolTip(Me.chkMiscDailyreboot, "Will reboot client after 24h when idle or user logs out of session")
        '
        'chkMiscAutoplay
        '
        Me.chkMiscAutoplay.Checked = True
        Me.chkMiscAutoplay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMiscAutoplay.Location = New System.Drawing.Point(64, 184)
        Me.chkMiscAutoplay.Name = "chkMiscAutoplay"
        Me.chkMiscAutoplay.Size = New System.Drawing.Size(184, 16)
        Me.chkMiscAutoplay.TabIndex = 6
        Me.chkMiscAutoplay.Text = "Autoplay inserted Audio CDs"
        Me.ttpHelp.SetToolTip(Me.chkMiscAutoplay, "When a Audio CD is inserted in the client, it will automatically start playing. ")
        '
        'chkMiscReconnect
        '
        Me.chkMiscReconnect.Checked = True
        Me.chkMiscReconnect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMiscReconnect.Location = New System.Drawing.Point(64, 160)
        Me.chkMiscReconnect.Name = "chkMiscReconnect"
        Me.chkMiscReconnect.Size = New System.Drawing.Size(176, 16)
        Me.chkMiscReconnect.TabIndex = 5
        Me.chkMiscReconnect.Text = "Use ""reconnect?"" prompt"
        Me.ttpHelp.SetToolTip(Me.chkMiscReconnect, "Using a reconnect prompt will prevent non-logged in clients from using server res" & _
                "ources")
        '
        'cboKeyboard
        '
        Me.cboKeyboard.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKeyboard.Items.AddRange(New Object() {"Arabic", "Croatian", "Czech", "Danish", "Dutch", "English-Great Britian", "English-New Zealand", "English-United States", "English-United States International", "Estonian", "French", "French-Belgium", "French-Canada", "French-Switzerland", "German", "German-Switzerland", "Hungarian", "Italian", "Japanese", "Latin", "Latvian", "Lithuanian", "Macedonian", "Norwegian", "Polish", "Portuguise", "Portuguise-Brazil", "Romanian", "Russian", "Slovenian", "Spanish", "Swedish", "Swedish-Finland", "Thai", "Turkish"})
        Me.cboKeyboard.Location = New System.Drawing.Point(216, 91)
        Me.cboKeyboard.Name = "cboKeyboard"
        Me.cboKeyboard.Size = New System.Drawing.Size(136, 21)
        Me.cboKeyboard.TabIndex = 1
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(64, 96)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(144, 16)
        Me.Label41.TabIndex = 3
        Me.Label41.Text = "Keyboard layout"
        '
        'cboTimezone
        '
        Me.cboTimezone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimezone.Items.AddRange(New Object() {"GMT-12", "GMT-11", "GMT-10", "GMT-9", "GMT-8", "GMT-7", "GMT-6", "GMT-5", "GMT-4", "GMT-3", "GMT-2", "GMT-1", "GMT+0", "GMT+1", "GMT+2", "GMT+3", "GMT+4", "GMT+5", "GMT+6", "GMT+7", "GMT+8", "GMT+9", "GMT+10", "GMT+11", "GMT+12", "GMT+13", "GMT+14"})
        Me.cboTimezone.Location = New System.Drawing.Point(216, 67)
        Me.cboTimezone.Name = "cboTimezone"
        Me.cboTimezone.Size = New System.Drawing.Size(136, 21)
        Me.cboTimezone.TabIndex = 0
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(64, 72)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(144, 16)
        Me.Label42.TabIndex = 2
        Me.Label42.Text = "Time Zone"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(32, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(392, 24)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Client configuration: Miscellany"
        '
        'pnlStepISO
        '
        Me.pnlStepISO.Controls.Add(Me.cmdISOChoose)
        Me.pnlStepISO.Controls.Add(Me.txtISOChoose)
        Me.pnlStepISO.Controls.Add(Me.Label33)
        Me.pnlStepISO.Controls.Add(Me.Label51)
        Me.pnlStepISO.Enabled = False
        Me.pnlStepISO.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepISO.Name = "pnlStepISO"
        Me.pnlStepISO.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepISO.TabIndex = 13
        Me.pnlStepISO.Visible = False
        '
        'cmdISOChoose
        '
        Me.cmdISOChoose.Location = New System.Drawing.Point(416, 86)
        Me.cmdISOChoose.Name = "cmdISOChoose"
        Me.cmdISOChoose.Size = New System.Drawing.Size(120, 23)
        Me.cmdISOChoose.TabIndex = 1
        Me.cmdISOChoose.Text = "Choose location"
        '
        'txtISOChoose
        '
        Me.txtISOChoose.Location = New System.Drawing.Point(72, 88)
        Me.txtISOChoose.Name = "txtISOChoose"
        Me.txtISOChoose.Size = New System.Drawing.Size(328, 20)
        Me.txtISOChoose.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(40, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(256, 24)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "Please pick a name for the ISO file.."
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(32, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(392, 24)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Create a bootable CD"
        '
        'pnlBevel
        '
        Me.pnlBevel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBevel.Location = New System.Drawing.Point(-8, -7)
        Me.pnlBevel.Name = "pnlBevel"
        Me.pnlBevel.Size = New System.Drawing.Size(568, 296)
        Me.pnlBevel.TabIndex = 14
        Me.pnlBevel.Visible = False
        '
        'ttpHelp
        '
        Me.ttpHelp.AutomaticDelay = 200
        Me.ttpHelp.AutoPopDelay = 20000
        Me.ttpHelp.InitialDelay = 200
        Me.ttpHelp.ReshowDelay = 0
        '
        'radFirsttimeWantMSDHCP
        '
        Me.radFirsttimeWantMSDHCP.Location = New System.Drawing.Point(96, 160)
        Me.radFirsttimeWantMSDHCP.Name = "radFirsttimeWantMSDHCP"
        Me.radFirsttimeWantMSDHCP.Size = New System.Drawing.Size(240, 16)
        Me.radFirsttimeWantMSDHCP.TabIndex = 3
        Me.radFirsttimeWantMSDHCP.Text = "I want to install a MS DHCP server"
        '
        'radFirsttimeHaveDHCP
        '
        Me.radFirsttimeHaveDHCP.Checked = True
        Me.radFirsttimeHaveDHCP.Location = New System.Drawing.Point(96, 80)
        Me.radFirsttimeHaveDHCP.Name = "radFirsttimeHaveDHCP"
        Me.radFirsttimeHaveDHCP.Size = New System.Drawing.Size(168, 16)
        Me.radFirsttimeHaveDHCP.TabIndex = 5
        Me.radFirsttimeHaveDHCP.TabStop = True
        Me.radFirsttimeHaveDHCP.Text = "I have a DHCP server"
        '
        'pnlStepFloppy
        '
        Me.pnlStepFloppy.Controls.Add(Me.cmdWriteFloppy)
        Me.pnlStepFloppy.Controls.Add(Me.Label37)
        Me.pnlStepFloppy.Controls.Add(Me.Label6)
        Me.pnlStepFloppy.Controls.Add(Me.Label4)
        Me.pnlStepFloppy.Controls.Add(Me.Label5)
        Me.pnlStepFloppy.Enabled = False
        Me.pnlStepFloppy.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepFloppy.Name = "pnlStepFloppy"
        Me.pnlStepFloppy.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepFloppy.TabIndex = 16
        Me.pnlStepFloppy.Visible = False
        '
        'cmdWriteFloppy
        '
        Me.cmdWriteFloppy.Location = New System.Drawing.Point(408, 240)
        Me.cmdWriteFloppy.Name = "cmdWriteFloppy"
        Me.cmdWriteFloppy.Size = New System.Drawing.Size(120, 24)
        Me.cmdWriteFloppy.TabIndex = 5
        Me.cmdWriteFloppy.Text = "Write floppy"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(40, 104)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(496, 16)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "Please insert a non write-protected floppy in drive A: and click Write floppy."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(40, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(256, 24)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "All contents of the disk will be erased"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(40, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(496, 40)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Create a bootable floppy that will PXE boot the client computer. This is useful i" & _
            "f the BIOS/network adapter on the client computer does not support PXE"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(392, 24)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Create PXE boot floppy"
        '
        'pnlStepTFTP
        '
        Me.pnlStepTFTP.Controls.Add(Me.Label24)
        Me.pnlStepTFTP.Controls.Add(Me.Label40)
        Me.pnlStepTFTP.Controls.Add(Me.Label43)
        Me.pnlStepTFTP.Enabled = False
        Me.pnlStepTFTP.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepTFTP.Name = "pnlStepTFTP"
        Me.pnlStepTFTP.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepTFTP.TabIndex = 17
        Me.pnlStepTFTP.Visible = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(40, 112)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(424, 16)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "Click Next to store your new configuration."
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(40, 40)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(496, 24)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Update network boot for your configuration"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(32, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(392, 24)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Network boot"
        '
        'pnlStepFinished
        '
        Me.pnlStepFinished.Controls.Add(Me.Label44)
        Me.pnlStepFinished.Controls.Add(Me.Label39)
        Me.pnlStepFinished.Controls.Add(Me.Label38)
        Me.pnlStepFinished.Enabled = False
        Me.pnlStepFinished.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepFinished.Name = "pnlStepFinished"
        Me.pnlStepFinished.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepFinished.TabIndex = 18
        Me.pnlStepFinished.Visible = False
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(88, 96)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(336, 24)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Finished!"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(32, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(392, 24)
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Finish"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(88, 128)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(336, 24)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Click finish to return to menu."
        '
        'llbHomepage
        '
        Me.llbHomepage.Location = New System.Drawing.Point(24, 304)
        Me.llbHomepage.Name = "llbHomepage"
        Me.llbHomepage.Size = New System.Drawing.Size(128, 16)
        Me.llbHomepage.TabIndex = 19
        Me.llbHomepage.TabStop = True
        Me.llbHomepage.Text = "http://thinclient.example"
        '
        'pnlFirstTime
        '
        Me.pnlFirstTime.Controls.Add(Me.radFirsttimeBuiltinDHCP)
        Me.pnlFirstTime.Controls.Add(Me.Panel4)
        Me.pnlFirstTime.Controls.Add(Me.Panel2)
        Me.pnlFirstTime.Controls.Add(Me.radFirsttimeHaveDHCP)
        Me.pnlFirstTime.Controls.Add(Me.radFirsttimeWantMSDHCP)
        Me.pnlFirstTime.Controls.Add(Me.Label13)
        Me.pnlFirstTime.Controls.Add(Me.Label18)
        Me.pnlFirstTime.Enabled = False
        Me.pnlFirstTime.Location = New System.Drawing.Point(0, 0)
        Me.pnlFirstTime.Name = "pnlFirstTime"
        Me.pnlFirstTime.Size = New System.Drawing.Size(560, 288)
        Me.pnlFirstTime.TabIndex = 20
        Me.pnlFirstTime.Visible = False
        '
        'radFirsttimeBuiltinDHCP
        '
        Me.radFirsttimeBuiltinDHCP.Location = New System.Drawing.Point(96, 192)
        Me.radFirsttimeBuiltinDHCP.Name = "radFirsttimeBuiltinDHCP"
        Me.radFirsttimeBuiltinDHCP.Size = New System.Drawing.Size(336, 16)
        Me.radFirsttimeBuiltinDHCP.TabIndex = 14
        Me.radFirsttimeBuiltinDHCP.Text = "I want to use the built-in AnywhereTS DHCP server"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.radFirsttimeHaveControl)
        Me.Panel4.Controls.Add(Me.radFirsttimeHaveNoControl)
        Me.Panel4.Location = New System.Drawing.Point(264, 96)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(240, 48)
        Me.Panel4.TabIndex = 13
        '
        'radFirsttimeHaveControl
        '
        Me.radFirsttimeHaveControl.Checked = True
        Me.radFirsttimeHaveControl.Location = New System.Drawing.Point(8, 8)
        Me.radFirsttimeHaveControl.Name = "radFirsttimeHaveControl"
        Me.radFirsttimeHaveControl.Size = New System.Drawing.Size(208, 16)
        Me.radFirsttimeHaveControl.TabIndex = 8
        Me.radFirsttimeHaveControl.TabStop = True
        Me.radFirsttimeHaveControl.Text = "Have administration rights over it"
        '
        'radFirsttimeHaveNoControl
        '
        Me.radFirsttimeHaveNoControl.Location = New System.Drawing.Point(8, 24)
        Me.radFirsttimeHaveNoControl.Name = "radFirsttimeHaveNoControl"
        Me.radFirsttimeHaveNoControl.Size = New System.Drawing.Size(224, 16)
        Me.radFirsttimeHaveNoControl.TabIndex = 7
        Me.radFirsttimeHaveNoControl.Text = "Do not have administration rights"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.radFirsttimeOtherDHCP)
        Me.Panel2.Controls.Add(Me.radFirsttimeMSDHCP)
        Me.Panel2.Location = New System.Drawing.Point(112, 96)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(144, 48)
        Me.Panel2.TabIndex = 12
        '
        'radFirsttimeOtherDHCP
        '
        Me.radFirsttimeOtherDHCP.Location = New System.Drawing.Point(4, 24)
        Me.radFirsttimeOtherDHCP.Name = "radFirsttimeOtherDHCP"
        Me.radFirsttimeOtherDHCP.Size = New System.Drawing.Size(120, 16)
        Me.radFirsttimeOtherDHCP.TabIndex = 4
        Me.radFirsttimeOtherDHCP.Text = "Have other DHCP server"
        '
        'radFirsttimeMSDHCP
        '
        Me.radFirsttimeMSDHCP.Checked = True
        Me.radFirsttimeMSDHCP.Location = New System.Drawing.Point(4, 8)
        Me.radFirsttimeMSDHCP.Name = "radFirsttimeMSDHCP"
        Me.radFirsttimeMSDHCP.Size = New System.Drawing.Size(136, 16)
        Me.radFirsttimeMSDHCP.TabIndex = 3
        Me.radFirsttimeMSDHCP.TabStop = True
        Me.radFirsttimeMSDHCP.Text = "Have MS DHCP"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(40, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(480, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Network boot requires a DHCP server. What kind of DHCP do you have / want?"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(32, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(408, 24)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Server configuration: DHCP"
        '
        'pnlStepNIC
        '
        Me.pnlStepNIC.Controls.Add(Me.cboNIC)
        Me.pnlStepNIC.Controls.Add(Me.Label26)
        Me.pnlStepNIC.Controls.Add(Me.Label30)
        Me.pnlStepNIC.Enabled = False
        Me.pnlStepNIC.Location = New System.Drawing.Point(0, 0)
        Me.pnlStepNIC.Name = "pnlStepNIC"
        Me.pnlStepNIC.Size = New System.Drawing.Size(560, 288)
        Me.pnlStepNIC.TabIndex = 21
        Me.pnlStepNIC.Visible = False
        '
        'cboNIC
        '
        Me.cboNIC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNIC.Location = New System.Drawing.Point(56, 112)
        Me.cboNIC.Name = "cboNIC"
        Me.cboNIC.Size = New System.Drawing.Size(440, 21)
        Me.cboNIC.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(40, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(496, 48)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "This computer has several network adapters. Please select the adapter that connec" & _
            "ts to your thin clients."
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(32, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(392, 24)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Server: Network adapter selection "
        '
        'btnDebug
        '
        Me.btnDebug.Location = New System.Drawing.Point(152, 296)
        Me.btnDebug.Name = "btnDebug"
        Me.btnDebug.Size = New System.Drawing.Size(88, 24)
        Me.btnDebug.TabIndex = 22
        Me.btnDebug.Text = "Debug"
        Me.btnDebug.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(200, 296)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(112, 24)
        Me.btnExit.TabIndex = 22
        Me.btnExit.Text = "Exit"
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(320, 296)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(112, 23)
        Me.btnInfo.TabIndex = 1
        Me.btnInfo.Text = "Info"
        '
        'frmWizard
        '
        Me.ClientSize = New System.Drawing.Size(560, 325)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDebug)
        Me.Controls.Add(Me.llbHomepage)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.btnInfo)
        Me.Controls.Add(Me.pnlStepMisc)
        Me.Controls.Add(Me.pnlStepISO)
        Me.Controls.Add(Me.pnlStepGraph)
        Me.Controls.Add(Me.pnlStepFloppy)
        Me.Controls.Add(Me.pnlStepFinished)
        Me.Controls.Add(Me.pnlStepSound)
        Me.Controls.Add(Me.pnlBevel)
        Me.Controls.Add(Me.pnlStepNIC)
        Me.Controls.Add(Me.pnlFirstTime)
        Me.Controls.Add(Me.pnlStepIntro)
        Me.Controls.Add(Me.pnlStepTFTP)
        Me.Controls.Add(Me.pnlStepClient)
        Me.Controls.Add(Me.pnlStepLogo)
        Me.Controls.Add(Me.pnlStepNet)
        Me.Controls.Add(Me.pnlStepServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmWizard"
        Me.Text = "AnywhereTS-config"
        Me.pnlStepIntro.ResumeLayout(False)
        Me.pnlStepClient.ResumeLayout(False)
        Me.pnlStepServer.ResumeLayout(False)
        Me.pnlStepServer.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlStepLogo.ResumeLayout(False)
        Me.pnlLogos.ResumeLayout(False)
        Me.pnlLogos.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStepGraph.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.pnlStepNet.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlStepSound.ResumeLayout(False)
        Me.pnlStepMisc.ResumeLayout(False)
        Me.pnlStepISO.ResumeLayout(False)
        Me.pnlStepISO.PerformLayout()
        Me.pnlStepFloppy.ResumeLayout(False)
        Me.pnlStepTFTP.ResumeLayout(False)
        Me.pnlStepFinished.ResumeLayout(False)
        Me.pnlFirstTime.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlStepNIC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
