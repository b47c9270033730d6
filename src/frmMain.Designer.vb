<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mstMain = New System.Windows.Forms.MenuStrip
        Me.mstFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mstFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mstTools = New System.Windows.Forms.ToolStripMenuItem
        Me.CreateCDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mstToolsPXECD = New System.Windows.Forms.ToolStripMenuItem
        Me.mstToolsPXEFloppy = New System.Windows.Forms.ToolStripMenuItem
        Me.mstToolsClient = New System.Windows.Forms.ToolStripMenuItem
        Me.mstToolsClientPXE = New System.Windows.Forms.ToolStripMenuItem
        Me.mstToolsClientCD = New System.Windows.Forms.ToolStripMenuItem
        Me.mstToolsDHCP = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mstHelpInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.PelmeNiaHompageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDHCPconfig = New System.Windows.Forms.Label
        Me.llbDHCP = New System.Windows.Forms.LinkLabel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.llbNetClient = New System.Windows.Forms.LinkLabel
        Me.llbCDClient = New System.Windows.Forms.LinkLabel
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.llbHomepage = New System.Windows.Forms.LinkLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.llbCDboot = New System.Windows.Forms.LinkLabel
        Me.llbPXEBoot = New System.Windows.Forms.LinkLabel
        Me.btnClose = New System.Windows.Forms.Button
        Me.mstMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'mstMain
        '
        Me.mstMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstFile, Me.mstTools, Me.HelpToolStripMenuItem})
        Me.mstMain.Location = New System.Drawing.Point(0, 0)
        Me.mstMain.Name = "mstMain"
        Me.mstMain.Size = New System.Drawing.Size(510, 24)
        Me.mstMain.TabIndex = 0
        Me.mstMain.Text = "MenuStrip1"
        '
        'mstFile
        '
        Me.mstFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstFileExit})
        Me.mstFile.Name = "mstFile"
        Me.mstFile.Size = New System.Drawing.Size(35, 20)
        Me.mstFile.Text = "File"
        '
        'mstFileExit
        '
        Me.mstFileExit.Name = "mstFileExit"
        Me.mstFileExit.Size = New System.Drawing.Size(103, 22)
        Me.mstFileExit.Text = "Exit"
        '
        'mstTools
        '
        Me.mstTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateCDToolStripMenuItem, Me.mstToolsClient, Me.mstToolsDHCP, Me.ConfigFilesToolStripMenuItem})
        Me.mstTools.Name = "mstTools"
        Me.mstTools.Size = New System.Drawing.Size(44, 20)
        Me.mstTools.Text = "Tools"
        '
        'CreateCDToolStripMenuItem
        '
        Me.CreateCDToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstToolsPXECD, Me.mstToolsPXEFloppy})
        Me.CreateCDToolStripMenuItem.Name = "CreateCDToolStripMenuItem"
        Me.CreateCDToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CreateCDToolStripMenuItem.Text = "Create PXE boot media"
        '
        'mstToolsPXECD
        '
        Me.mstToolsPXECD.Name = "mstToolsPXECD"
        Me.mstToolsPXECD.Size = New System.Drawing.Size(129, 22)
        Me.mstToolsPXECD.Text = "CD..."
        '
        'mstToolsPXEFloppy
        '
        Me.mstToolsPXEFloppy.Name = "mstToolsPXEFloppy"
        Me.mstToolsPXEFloppy.Size = New System.Drawing.Size(129, 22)
        Me.mstToolsPXEFloppy.Text = "Floppy..."
        '
        'mstToolsClient
        '
        Me.mstToolsClient.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstToolsClientPXE, Me.mstToolsClientCD})
        Me.mstToolsClient.Name = "mstToolsClient"
        Me.mstToolsClient.Size = New System.Drawing.Size(195, 22)
        Me.mstToolsClient.Text = "Create Client"
        '
        'mstToolsClientPXE
        '
        Me.mstToolsClientPXE.Name = "mstToolsClientPXE"
        Me.mstToolsClientPXE.Size = New System.Drawing.Size(145, 22)
        Me.mstToolsClientPXE.Text = "PXE Client..."
        '
        'mstToolsClientCD
        '
        Me.mstToolsClientCD.Name = "mstToolsClientCD"
        Me.mstToolsClientCD.Size = New System.Drawing.Size(145, 22)
        Me.mstToolsClientCD.Text = "CD Client..."
        '
        'mstToolsDHCP
        '
        Me.mstToolsDHCP.Name = "mstToolsDHCP"
        Me.mstToolsDHCP.Size = New System.Drawing.Size(195, 22)
        Me.mstToolsDHCP.Text = "DHCP..."
        '
        'ConfigFilesToolStripMenuItem
        '
        Me.ConfigFilesToolStripMenuItem.Name = "ConfigFilesToolStripMenuItem"
        Me.ConfigFilesToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ConfigFilesToolStripMenuItem.Text = "Config Files"
        Me.ConfigFilesToolStripMenuItem.Visible = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mstHelpInfo, Me.PelmeNiaHompageToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'mstHelpInfo
        '
        Me.mstHelpInfo.Name = "mstHelpInfo"
        Me.mstHelpInfo.Size = New System.Drawing.Size(194, 22)
        Me.mstHelpInfo.Text = "About PelmeNia"
        '
        'PelmeNiaHompageToolStripMenuItem
        '
        Me.PelmeNiaHompageToolStripMenuItem.Name = "PelmeNiaHompageToolStripMenuItem"
        Me.PelmeNiaHompageToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.PelmeNiaHompageToolStripMenuItem.Text = "PelmeNia Hompage"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.llbHomepage)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(510, 353)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.lblDHCPconfig)
        Me.Panel4.Controls.Add(Me.llbDHCP)
        Me.Panel4.Location = New System.Drawing.Point(257, 13)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(239, 100)
        Me.Panel4.TabIndex = 27
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "PelmeNia Tools:"
        '
        'lblDHCPconfig
        '
        Me.lblDHCPconfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDHCPconfig.Location = New System.Drawing.Point(3, 50)
        Me.lblDHCPconfig.Name = "lblDHCPconfig"
        Me.lblDHCPconfig.Size = New System.Drawing.Size(233, 49)
        Me.lblDHCPconfig.TabIndex = 11
        Me.lblDHCPconfig.Text = "Enables you to change your DHCP brand and location."
        '
        'llbDHCP
        '
        Me.llbDHCP.Location = New System.Drawing.Point(3, 34)
        Me.llbDHCP.Name = "llbDHCP"
        Me.llbDHCP.Size = New System.Drawing.Size(128, 16)
        Me.llbDHCP.TabIndex = 5
        Me.llbDHCP.TabStop = True
        Me.llbDHCP.Text = "DHCP options"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.llbNetClient)
        Me.Panel3.Controls.Add(Me.llbCDClient)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Location = New System.Drawing.Point(12, 175)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(239, 157)
        Me.Panel3.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Create Thin Clients:"
        '
        'llbNetClient
        '
        Me.llbNetClient.Location = New System.Drawing.Point(3, 26)
        Me.llbNetClient.Name = "llbNetClient"
        Me.llbNetClient.Size = New System.Drawing.Size(128, 16)
        Me.llbNetClient.TabIndex = 3
        Me.llbNetClient.TabStop = True
        Me.llbNetClient.Text = "Create network client:"
        '
        'llbCDClient
        '
        Me.llbCDClient.Location = New System.Drawing.Point(3, 83)
        Me.llbCDClient.Name = "llbCDClient"
        Me.llbCDClient.Size = New System.Drawing.Size(128, 16)
        Me.llbCDClient.TabIndex = 4
        Me.llbCDClient.TabStop = True
        Me.llbCDClient.Text = "Create CD client:"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(3, 99)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(226, 43)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "Configure and compile a thin client and store it in a CD ISO file. The CD will be" & _
            " bootable."
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(226, 41)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Configure and compile a thin client, that can be be booted from network using PXE" & _
            "."
        '
        'llbHomepage
        '
        Me.llbHomepage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llbHomepage.Location = New System.Drawing.Point(289, 328)
        Me.llbHomepage.Name = "llbHomepage"
        Me.llbHomepage.Size = New System.Drawing.Size(128, 16)
        Me.llbHomepage.TabIndex = 6
        Me.llbHomepage.TabStop = True
        Me.llbHomepage.Text = "http://pelmeNia.com"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.llbCDboot)
        Me.Panel2.Controls.Add(Me.llbPXEBoot)
        Me.Panel2.Location = New System.Drawing.Point(12, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(239, 156)
        Me.Panel2.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PXE Boot Media:"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(3, 115)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(226, 40)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = "Create a CD that can be used on computers that do not have support for PXE boot in" & _
            " BIOS."
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(3, 50)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(226, 49)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Creates a floppy that can be used on computers that do not have support for PXE b" & _
            "oot in BIOS."
        '
        'llbCDboot
        '
        Me.llbCDboot.Location = New System.Drawing.Point(3, 99)
        Me.llbCDboot.Name = "llbCDboot"
        Me.llbCDboot.Size = New System.Drawing.Size(130, 16)
        Me.llbCDboot.TabIndex = 2
        Me.llbCDboot.TabStop = True
        Me.llbCDboot.Text = "Create a PXE boot CD:"
        '
        'llbPXEBoot
        '
        Me.llbPXEBoot.Location = New System.Drawing.Point(3, 34)
        Me.llbPXEBoot.Name = "llbPXEBoot"
        Me.llbPXEBoot.Size = New System.Drawing.Size(157, 16)
        Me.llbPXEBoot.TabIndex = 1
        Me.llbPXEBoot.TabStop = True
        Me.llbPXEBoot.Text = "Create a PXE boot floppy:"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(423, 323)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 377)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.mstMain)
        Me.MainMenuStrip = Me.mstMain
        Me.Name = "frmMain"
        Me.Text = "PelmeNia"
        Me.mstMain.ResumeLayout(False)
        Me.mstMain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mstMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mstFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstHelpInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreateCDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstToolsPXECD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstToolsPXEFloppy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstToolsClient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PelmeNiaHompageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstToolsClientPXE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstToolsClientCD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mstToolsDHCP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblDHCPconfig As System.Windows.Forms.Label
    Friend WithEvents llbHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents llbDHCP As System.Windows.Forms.LinkLabel
    Friend WithEvents llbCDClient As System.Windows.Forms.LinkLabel
    Friend WithEvents llbNetClient As System.Windows.Forms.LinkLabel
    Friend WithEvents llbCDboot As System.Windows.Forms.LinkLabel
    Friend WithEvents llbPXEBoot As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
