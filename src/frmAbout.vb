''' <summary>
''' Shows the program version in a label when the about form loads.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If strVersion is Nothing, the label shows just "Version ".
        lblVersion.Text = "Version " & strVersion
    End Sub
End Class
