' Form that resolves the application directory when it loads and then lets the user save the
' bundled netboot.iso under a name of their choice. On load, if the PelmeNia registry key exists
' under LocalMachine, the user must be an administrator or the program ends. The directory is then
' read from that key's appdir value, or taken from the startup path. OK copies data\netboot.iso
' from that directory.
Imports Microsoft.Win32
Public Class frmSave

    ''' <summary>
    ''' These fields hide the Globals variables of the same names, so this form only reads and
    ''' writes its own copies.
    ''' </summary>
    Dim strAppdir As String
    Dim strTFTPdir As String
    Dim isoName As String
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim mySFD As SaveFileDialog
        mySFD = New SaveFileDialog

        isoName = "Netboot"
        mySFD.Filter = "CD-R ISO images (*.iso)|*.iso"
        mySFD.DefaultExt = "iso"

        mySFD.FileName = isoName

        If mySFD.ShowDialog() = DialogResult.OK Then
            isoName = mySFD.FileName
            ' True overwrites any existing file at the chosen path.
            System.IO.File.Copy(strAppdir + "\data\netboot.iso", isoName, True)
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim key As RegistryKey


        'First make sure we are running as administrator
        On Error GoTo failedCheck
        ' If the key is absent, the admin check is skipped. Any error in this block also jumps to
        ' failedCheck.
        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config")
        If key IsNot Nothing Then
            ' This makes CurrentPrincipal a WindowsPrincipal, which the cast below depends on.
            AppDomain.CurrentDomain.SetPrincipalPolicy(System.Security.Principal.PrincipalPolicy.WindowsPrincipal)
            Dim p As System.Security.Principal.WindowsPrincipal
            p = CType(System.Threading.Thread.CurrentPrincipal, System.Security.Principal.WindowsPrincipal)
            If Not p.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator) Then
                MessageBox.Show("You do not have adminstrator privileges. This is required in order to run PelmeNia the first time.", "PelmeNia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End
            End If
            key.Close()
        End If
failedCheck:

        'see if we have a saved path
        On Error GoTo -1
        ' The GoTo -1 above clears any error already being handled; without it this new handler
        ' would not catch later errors.
        On Error GoTo gotAppDir
        key = Registry.LocalMachine.OpenSubKey("SOFTWARE\PelmeNia\ts-config")
        If key Is Nothing = False Then
            If key.GetValue("appdir") Is Nothing = False Then
                strAppdir = key.GetValue("appdir")
            End If
            key.Close()
        End If

gotAppDir:

        ' This turns off error trapping so that later errors propagate normally.
        On Error GoTo 0

        If strAppdir Is Nothing Then
            strAppdir = Application.StartupPath
        End If

        Console.WriteLine("Appdir=" & strAppdir)
    End Sub
End Class
