Imports System.Collections.Generic

''' <summary>
''' Drives the program's forms as a user does, on the test's own thread, in the app folder that
''' tsconfig.sh lays out beside the tests.
''' </summary>
Friend Module Ui
    Friend ReadOnly AppFolder As String = Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
    Friend Const ConfigKey As String = "SOFTWARE\PelmeNia\ts-config"

    ''' <summary>
    ''' Starts from the settings the installer leaves (appdir), and the given ones, in the app folder.
    ''' </summary>
    Friend Sub ResetSettings(ByVal ParamArray values() As Object)
        ClearSettings()
        Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(ConfigKey)
        key.SetValue("appdir", AppFolder)
        For i As Integer = 0 To values.Length - 1 Step 2
            key.SetValue(values(i), values(i + 1))
        Next
        Environment.CurrentDirectory = AppFolder
        Globals.strAppdir = Nothing
        For Each leftover As String In {"A.img", "browser.log", "TFTP_root\client"}
            File.Delete(Path.Combine(AppFolder, leftover))
        Next
    End Sub

    ''' <summary>
    ''' Closes the forms and removes the settings that a test leaves.
    ''' </summary>
    Friend Sub ClearSettings()
        For Each leftover As Form In OpenForms()
            leftover.Dispose()
        Next
        Registry.LocalMachine.DeleteSubKeyTree(ConfigKey, False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\TFTPD32", False)
        Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\TS TFTP").DeleteValue("Status", False)
    End Sub

    ''' <summary>The main window as the program starts it, without the update check.</summary>
    Friend Function StartMain() As frmMain
        Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(ConfigKey)
        If key.GetValue("CheckUpdate") Is Nothing Then key.SetValue("CheckUpdate", 0)
        Dim main As New frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Opens the wizard from a main window menu item, and closes the main window.</summary>
    Friend Function StartWizard(ByVal menuItem As Func(Of frmMain, ToolStripMenuItem)) As frmWizard
        Dim main As frmMain = StartMain()
        Dim wizard As frmWizard = OpenWizard(main, menuItem)
        main.Close()
        Return wizard
    End Function

    ''' <summary>Opens the wizard from a menu item of the given main window.</summary>
    Friend Function OpenWizard(ByVal main As frmMain, ByVal menuItem As Func(Of frmMain, ToolStripMenuItem)) As frmWizard
        menuItem(main).PerformClick()
        Application.DoEvents()
        Return OpenForms().OfType(Of frmWizard)().Single()
    End Function

    Friend Function OpenForms() As Form()
        Dim forms(Application.OpenForms.Count - 1) As Form
        CType(Application.OpenForms, ICollection).CopyTo(forms, 0)
        Return forms
    End Function

    ''' <summary>Clicks the wizard's Next button the given number of times.</summary>
    Friend Sub ClickNext(ByVal wizard As frmWizard, Optional ByVal times As Integer = 1)
        For i As Integer = 1 To times
            wizard.cmdNext.PerformClick()
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' The titles of the modal dialogs answered so far.
    ''' </summary>
    Friend ReadOnly Answered As New List(Of String)

    ''' <summary>
    ''' Answers the modal dialogs that the next action opens, in turn: a DialogResult is the button a
    ''' message box is answered with; a String is typed as the file name into a file dialog, which
    ''' is then saved.
    ''' </summary>
    Friend Sub Answer(ByVal ParamArray replies() As Object)
        Dim pending As New Queue(Of Object)(replies)
        Dim timer As New Timer With {.Interval = 100}
        Answered.Clear()
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = OpenForms().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog Is Nothing Then Exit Sub
                Dim reply As Object = pending.Dequeue()
                Answered.Add(dialog.Text & ": " & String.Join(" ", dialog.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
                If TypeOf reply Is String Then
                    Dim controls As IEnumerable(Of Control) = dialog.Controls.Cast(Of Control)()
                    controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = reply
                    controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                Else
                    dialog.DialogResult = reply
                End If
                If pending.Count = 0 Then timer.Dispose()
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Waits up to ten seconds for a file that another process writes.</summary>
    Friend Function WaitForFile(ByVal file As String) As Boolean
        For i As Integer = 1 To 100
            If IO.File.Exists(file) AndAlso New FileInfo(file).Length > 0 Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    ''' <summary>Calls a private member of the program's own code.</summary>
    Friend Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Function
End Module
