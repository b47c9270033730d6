' Holds the declarations for one part of a partial Windows Forms form: private state fields
' (integers, strings, booleans and two string arrays), two line-ending constants, a kernel32
' import, and WithEvents references to labels, panels, buttons, radio buttons, check boxes, combo
' boxes, text boxes, picture boxes, a tool tip and a link label. No method bodies appear here, so
' every field keeps its language default until other code in the class assigns it. Because the
' class is Partial, these members merge with any other declaration of frmWizard in the same
' assembly into one type, so a name declared here cannot be declared again there. Importing the
' System.IO.FileStream class makes its shared members usable without qualification, while
' Microsoft.Win32 and System.Management let registry and WMI types be named without their
' namespace.
Imports System.IO.FileStream
Imports Microsoft.Win32
Imports System.Management

Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No initializer is given, so this starts at 0, as do the other Integer fields below, until
    ''' some assignment changes it.
    ''' </summary>
    Private intStep As Integer
    ''' <summary>
    ''' TempFileCollection keeps a list of temporary file paths and deletes those not marked to keep
    ''' when Delete or Dispose is called on it; until this field is assigned it is Nothing, and any
    ''' member access on it throws NullReferenceException.
    ''' </summary>
    Private objTempdir As System.CodeDom.Compiler.TempFileCollection
    ''' <summary>
    ''' CrLf is the carriage-return plus line-feed pair and Lf is the lone line feed, so text built
    ''' with one ends lines in the Windows style and with the other in the Unix style; mixing them
    ''' in one output gives inconsistent line endings.
    ''' </summary>
    Const CrLf = vbCrLf
    Const Lf = vbLf
    ''' <summary>
    ''' String fields start as Nothing; concatenation with &amp; treats Nothing as an empty string,
    ''' but calling an instance member such as Length or Trim on an unassigned field throws
    ''' NullReferenceException.
    ''' </summary>
    Private strAppdir As String
    Private strTFTPdir As String
    Private intNoOfValidAdapters As Integer
    Private strTFTPSelectedAdapter As String
    Private strComputerIPAddress As String
    Private strVersion As String
    Private intDHCPcheck As Integer
    Private intOldStep As Integer
    Private intDHCPinst As Integer
    Private intCheckForUpdates As Integer

    ''' <summary>
    ''' Declared without bounds, both arrays are Nothing until a ReDim or an assignment gives them
    ''' storage, so reading Length or indexing before then throws; ReDim without Preserve also
    ''' discards any elements already stored.
    ''' </summary>
    Private Adapters() As String
    Private AdapterIP() As String


    ''' <summary>
    ''' Like the other strings, this starts as Nothing rather than as an empty value, so checks
    ''' against it need to handle Nothing explicitly.
    ''' </summary>
    Private strServerIP As String
    Private strDomain As String

    ''' <summary>
    ''' Boolean fields start as False until assigned, so any test on these before assignment takes
    ''' the False branch.
    ''' </summary>
    Private bolFirstTimeRun As Boolean
    Private bolInternalDHCP As Boolean
    Private bolActivatedFirstTime As Boolean

    ''' <summary>
    ''' A Declare statement is implicitly Shared and, through the "A" alias, calls the ANSI entry
    ''' point, so strings are converted to the system code page. Win32 expects lpszShortPath to be a
    ''' buffer already filled to cchBuffer characters. The return value is the short path length on
    ''' success, the required buffer size when the buffer is too small, and 0 on failure, so the
    ''' caller must compare it with cchBuffer before trimming the buffer to that length.
    ''' </summary>
    Declare Function GetShortPathName Lib "kernel32" Alias "GetShortPathNameA" (ByVal lpszLongPath As String, ByVal lpszShortPath As String, ByVal cchBuffer As Integer) As Integer
    ''' <summary>
    ''' These control fields sit outside the designer region but work like those inside it:
    ''' WithEvents lets methods with a Handles clause on a field receive that control's events, and
    ''' assigning a new control to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents chkDomain As System.Windows.Forms.CheckBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtDomain As System.Windows.Forms.TextBox
    Friend WithEvents lblDomain As System.Windows.Forms.Label
    Friend WithEvents ChkMiscConfigfile As System.Windows.Forms.CheckBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    ''' <summary>
    ''' RadioButtons with AutoCheck set clear one another only when they share the same parent
    ''' container, so the Panel each button is placed in decides which buttons form one exclusive
    ''' choice; moving a button to another panel changes that grouping.
    ''' </summary>
    Friend WithEvents radRDP As System.Windows.Forms.RadioButton
    Friend WithEvents radICA As System.Windows.Forms.RadioButton
    Friend WithEvents chkSerialMousefix As System.Windows.Forms.CheckBox
    Friend WithEvents chkSerialMousefix1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNetClientGateway As System.Windows.Forms.TextBox
    Friend WithEvents txtNetClientMask As System.Windows.Forms.TextBox
    Friend WithEvents chkOld As System.Windows.Forms.CheckBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents chkRefresh As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Declared apart from the other booleans, this also starts as False until assigned.
    ''' </summary>
    Private bolRestartComputer As Boolean
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' An IContainer holds components added to it so they can be disposed together through its
    ''' single Dispose call; components not added to it must be disposed separately.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cboKeyboard As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cboTimezone As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents pnlStepIntro As System.Windows.Forms.Panel
    Friend WithEvents pnlStepClient As System.Windows.Forms.Panel
    Friend WithEvents pnlStepServer As System.Windows.Forms.Panel
    Friend WithEvents pnlStepLogo As System.Windows.Forms.Panel
    Friend WithEvents pnlStepGraph As System.Windows.Forms.Panel
    Friend WithEvents pnlStepNet As System.Windows.Forms.Panel
    Friend WithEvents pnlStepSound As System.Windows.Forms.Panel
    Friend WithEvents pnlStepMisc As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip instance can serve many controls, each given its own text through SetToolTip;
    ''' its pop-up delays and active state apply to every control it serves.
    ''' </summary>
    Friend WithEvents ttpHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lblThisComputer As System.Windows.Forms.Label
    Friend WithEvents pnlLogos As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents radGraph8bit As System.Windows.Forms.RadioButton
    Friend WithEvents radGraph16bit As System.Windows.Forms.RadioButton
    Friend WithEvents radGraph24bit As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents pnlStepISO As System.Windows.Forms.Panel
    Friend WithEvents pnlStepFloppy As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents radThisComputer As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A TextBox returns an empty string rather than Nothing from Text when it is blank, so any
    ''' input read from it still needs to be parsed and validated before use as an address.
    ''' </summary>
    Friend WithEvents txtServerIP As System.Windows.Forms.TextBox
    Friend WithEvents radImageBoot As System.Windows.Forms.RadioButton
    Friend WithEvents radTextBoot As System.Windows.Forms.RadioButton
    Friend WithEvents radImage4 As System.Windows.Forms.RadioButton
    Friend WithEvents radImage3 As System.Windows.Forms.RadioButton
    Friend WithEvents radImage2 As System.Windows.Forms.RadioButton
    Friend WithEvents radImage1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents pnlStepFinished As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents pnlBevel As System.Windows.Forms.Panel
    Friend WithEvents pnlStepTFTP As System.Windows.Forms.Panel
    Friend WithEvents cmdWriteFloppy As System.Windows.Forms.Button
    Friend WithEvents radGraph1280 As System.Windows.Forms.RadioButton
    Friend WithEvents radGraph640 As System.Windows.Forms.RadioButton
    Friend WithEvents radGraph800 As System.Windows.Forms.RadioButton
    Friend WithEvents radGraph1024 As System.Windows.Forms.RadioButton
    Friend WithEvents radGraphTinyX As System.Windows.Forms.RadioButton
    Friend WithEvents radGraphThisDriver As System.Windows.Forms.RadioButton
    Friend WithEvents radGraphAuto As System.Windows.Forms.RadioButton
    Friend WithEvents cmdISOChoose As System.Windows.Forms.Button
    Friend WithEvents txtISOChoose As System.Windows.Forms.TextBox
    Friend WithEvents chkMiscFlippedFix As System.Windows.Forms.CheckBox
    Friend WithEvents chkMiscMousefix As System.Windows.Forms.CheckBox
    Friend WithEvents chkMiscCDredirect As System.Windows.Forms.CheckBox
    Friend WithEvents chkMiscFloppyRedirect As System.Windows.Forms.CheckBox
    Friend WithEvents chkMiscDailyreboot As System.Windows.Forms.CheckBox
    Friend WithEvents chkMiscAutoplay As System.Windows.Forms.CheckBox
    Friend WithEvents chkMiscReconnect As System.Windows.Forms.CheckBox
    Friend WithEvents radNetThisDriver As System.Windows.Forms.RadioButton
    Friend WithEvents radNetAuto As System.Windows.Forms.RadioButton
    Friend WithEvents txtNetClientIP As System.Windows.Forms.TextBox
    Friend WithEvents radNetClientIP As System.Windows.Forms.RadioButton
    Friend WithEvents radSndNo As System.Windows.Forms.RadioButton
    Friend WithEvents radSndThisDriver As System.Windows.Forms.RadioButton
    Friend WithEvents radSndAuto As System.Windows.Forms.RadioButton
    Friend WithEvents lblServerIP As System.Windows.Forms.Label
    Friend WithEvents radServerAnother As System.Windows.Forms.RadioButton
    Friend WithEvents radServer2000 As System.Windows.Forms.RadioButton
    Friend WithEvents radServer2003 As System.Windows.Forms.RadioButton
    Friend WithEvents radStandaloneCD As System.Windows.Forms.RadioButton
    Friend WithEvents radNetboot As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Each ComboBox reports SelectedIndex as -1 and SelectedItem as Nothing while no entry is
    ''' chosen, so code reading a selection has to handle that case before using the value.
    ''' </summary>
    Friend WithEvents cboGraphThisDriver As System.Windows.Forms.ComboBox
    Friend WithEvents cboSndThisDriver As System.Windows.Forms.ComboBox
    Friend WithEvents cboNetThisDriver As System.Windows.Forms.ComboBox
    Friend WithEvents chkMiscNoaccel As System.Windows.Forms.CheckBox
    Friend WithEvents radNetUseDHCP As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A LinkLabel only raises LinkClicked when its link is clicked; it opens nothing by itself, so
    ''' any navigation has to come from a handler for that event.
    ''' </summary>
    Friend WithEvents llbHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlFirstTime As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents radFirsttimeHaveDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents radFirsttimeOtherDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents radFirsttimeMSDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents radFirsttimeHaveControl As System.Windows.Forms.RadioButton
    Friend WithEvents radFirsttimeHaveNoControl As System.Windows.Forms.RadioButton
    Friend WithEvents radFirsttimeWantMSDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents radFirsttimeBuiltinDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents pnlStepNIC As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cboNIC As System.Windows.Forms.ComboBox
    Friend WithEvents radDHCPconfig As System.Windows.Forms.RadioButton
    Friend WithEvents radCreateFloppy As System.Windows.Forms.RadioButton
    Friend WithEvents radCreatebootCD As System.Windows.Forms.RadioButton
    Friend WithEvents btnDebug As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
#End Region

End Class
