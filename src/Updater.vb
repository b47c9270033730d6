Imports System.IO
Imports System.Threading
Imports System.Net
Imports System.Reflection
Module Updater

    Private response As MsgBoxResult
    Private msg As String
    Private title As String
    Private style As MsgBoxStyle

    ''' <summary>
    ''' ThreadStart takes no arguments, so this object carries the URL over to the new thread.
    ''' </summary>
    Private Class UpdaterArgs
        Public UpdateURL As String

        Public StartDelegate As StartUpdateDelegate

        Public Sub StartUpdateCheck()
            StartDelegate.Invoke(UpdateURL)
        End Sub
    End Class

    Delegate Sub StartUpdateDelegate(ByVal UpdateURL As String)

    ''' <summary>
    ''' Returns at once. The check runs on a foreground thread, which keeps the process alive until
    ''' it finishes.
    ''' </summary>
    Public Sub CheckForUpdate(ByVal UpdateURL As String)
        Dim myThread As Thread
        Dim myUpdaterArgs As New UpdaterArgs
        myUpdaterArgs.UpdateURL = UpdateURL
        myUpdaterArgs.StartDelegate = AddressOf ThreadCheckUpdate
        myThread = New Thread(New ThreadStart(AddressOf myUpdaterArgs.StartUpdateCheck))
        myThread.Name = "PelmeNiaUpdateCheck"
        myThread.Start()
    End Sub


    ''' <summary>
    ''' Get the length of a remote file via HTTP in bytes.
    ''' </summary>
    ''' <param name="URL">The URL of the remote file.</param>
    ''' <returns>Returns length of file in bytes if everything goes well, 
    ''' throws an exception otherwise.</returns>
    Public Function GetFileLength(ByVal URL As String) As Integer
        Try
            Dim fileReq As HttpWebRequest = HttpWebRequest.Create(URL)
            fileReq.Method = "GET"
            Dim fileResp As HttpWebResponse = fileReq.GetResponse()
            ' ContentLength is -1 when the server sends no length header.
            Dim contentLength As Integer = fileResp.ContentLength
            fileResp.Close()
            Return contentLength
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Gets the last modifed date/time of a remote file. Return the date/time as a .NET DateTime object
    ''' </summary>
    ''' <param name="URL">Absolute URL to file as a string.</param>
    ''' <returns>Last modified date/time of file. Throws an exception if all did not go well.</returns>
    Public Function GetFileDateTime(ByVal URL As String) As DateTime
        Try
            Dim fileReq As HttpWebRequest = HttpWebRequest.Create(URL)
            fileReq.Method = "GET"
            Dim fileResp As HttpWebResponse = fileReq.GetResponse()
            Dim lastModified As DateTime = fileResp.LastModified
            fileResp.Close()
            Return lastModified
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Sub ThreadCheckUpdate(ByVal UpdateURL As String)
        ' Any failure is caught below and ignored, including an HTTP error status thrown by
        ' GetResponse. An unreachable server therefore shows nothing.
        Try
            Dim updateSize As Integer
            updateSize = GetFileLength(UpdateURL)

            ' A missing length (-1) or a body of 0 to 2 bytes means no update. A 3-byte body
            ' brings up the prompt.
            If updateSize > 2 Then
                'version file is longer than 2 bytes, assume redirect worked, new version available
                If (MsgBox("A newer version is available. Would you like to visit the PelmeNia website to download it?", MsgBoxStyle.YesNo, "PelmeNia update check") = vbYes) Then
                    ' Answering Yes opens the site in the default browser and then ends the whole
                    ' application.
                    System.Diagnostics.Process.Start("http://www.thinclient.example")
                    End
                End If
            End If

        Catch ex As Exception

        End Try

        System.Threading.Thread.CurrentThread.Abort()
    End Sub
End Module
