Option Explicit On

Imports Microsoft.VisualBasic.FileIO ' TextFieldParser
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Reads ';'-separated data files. Field 0 is the list text, field 1 is returned by LookupFile, and
''' fields 2 onward are file names to copy.
''' </summary>
Module wizardSupport

    ' Purpose : Populate a combo from a file
    ' Inputs  : cboList               - Name of combo to populate
    '           strFile               - Name of file to use to populate combo box

    Public Sub LoadComboBoxFromFile(ByRef cboList As ComboBox, _
                                    ByVal strFile As String)
        ' Combo position n corresponds to row n as read by the parser.
        Dim strCurrentRow() As String  ' Array for holding current row from data file

        ' Clear the combo box
        cboList.Items.Clear()

        ' Load the list of the files from the data file
        Using MyReader As New TextFieldParser(strFile)
            MyReader.TextFieldType = FieldType.Delimited
            MyReader.SetDelimiters(";")
            Do While Not MyReader.EndOfData
                Try
                    strCurrentRow = MyReader.ReadFields()

                    ' Add item to the combo box from the current row
                    cboList.Items.Add(strCurrentRow(0))

                Catch ex As MalformedLineException
                    MsgBox("Error in file " & strFile & ", line: '" & ex.Message & "'is not valid and will be skipped.")
                End Try
            Loop
        End Using
        ' Throws ArgumentOutOfRangeException when no row was added.
        cboList.SelectedIndex = 0
    End Sub

    ' Purpose : Copy a chosen list of files
    ' Inputs  : intIndex              - Index of row to copy
    '           strFile               - Name of control file
    '           strSourcePath         - Source path
    '           strDestPath           - Destination path
    '           objTempRoot           - Temp file collection

    Public Sub CopyFiles(ByVal intIndex As Integer, _
                         ByVal strFile As String, _
                         ByVal strSourcePath As String, _
                         ByVal strDestPath As String, _
                         ByVal objTempRoot As CodeDom.Compiler.TempFileCollection)

        Dim strCurrentRow() As String
        Dim i As Integer

        ' Load the list of the files from the data file

        Using MyReader As New TextFieldParser(strFile)

            MyReader.TextFieldType = FieldType.Delimited
            MyReader.SetDelimiters(";")

            ' Skips intIndex rows. A malformed row is not in the combo, so it does not count.
            While Not MyReader.EndOfData And i < intIndex
                Try
                    strCurrentRow = MyReader.ReadFields()
                    i = i + 1
                Catch ex As MalformedLineException
                    MsgBox("Error in file " & strFile & ", line: '" & ex.Message & "'is not valid and will be skipped.")
                End Try
            End While

            Try
                ' Reads row intIndex itself. For "Name;Label;a.sys;b.inf", a.sys and b.inf are
                ' copied.
                strCurrentRow = MyReader.ReadFields()

                ' Go through the files in that row of data
                For i = 2 To strCurrentRow.GetUpperBound(0)
                    ' Overwrites existing files. Each copy is added to objTempRoot with keepFile
                    ' False, so cleaning up the collection deletes it.
                    File.Copy(strSourcePath & "\" & strCurrentRow(i), strDestPath & "\" & strCurrentRow(i), True)
                    ' Also add it to the temp file collection
                    objTempRoot.AddFile(strDestPath & "\" & strCurrentRow(i), False)
                Next
            Catch ex As MalformedLineException
                MsgBox("Error in file " & strFile & ", line: '" & ex.Message & "'is not valid and will be skipped.")
            End Try

        End Using
    End Sub

    ' Purpose : Copies ALL the files in the file list
    ' Inputs  : strFile               - Name of file to load from
    '           strSourcePath         - Source path of files
    '           strDestPath           - Destination path of files

    Public Sub CopyAllFiles(ByVal strFile As String, _
                            ByVal strSourcePath As String, _
                            ByVal strDestPath As String, _
                            ByVal objTempRoot As CodeDom.Compiler.TempFileCollection)
        Dim strCurrentRow() As String
        Dim i As Integer

        Using MyReader As New TextFieldParser(strFile)

            MyReader.TextFieldType = FieldType.Delimited
            MyReader.SetDelimiters(";")

            While Not MyReader.EndOfData

                Try
                    strCurrentRow = MyReader.ReadFields()

                    ' Go through the files in that row of data
                    For i = 2 To strCurrentRow.GetUpperBound(0)
                        ' Only copy it if it isn't already there
                        If File.Exists(strDestPath & "\" & strCurrentRow(i)) = False Then
                            ' Files already present are not added to objTempRoot, so they survive
                            ' cleanup.
                            File.Copy(strSourcePath & "\" & strCurrentRow(i), strDestPath & "\" & strCurrentRow(i), True)
                            ' Also add it to the temp file collection
                            objTempRoot.AddFile(strDestPath & "\" & strCurrentRow(i), False)
                        End If
                    Next
                Catch ex As MalformedLineException
                    MsgBox("Error in file " & strFile & ", line: '" & ex.Message & "'is not valid and will be skipped.")
                End Try

                i = i + 1
            End While

        End Using
    End Sub

    ' Purpose : Looks up the file in a control file
    ' Inputs  : intIndex              - Index of file to look up
    '           strFile               - Name of control file
    ' Outputs : Desplaynavn

    Public Function LookupFile(ByVal intIndex As Integer, ByVal strFile As String) As String
        Dim strCurrentRow() As String
        Dim i As Integer

        ' Load the list of the files from the data file

        Using MyReader As New TextFieldParser(strFile)

            MyReader.TextFieldType = FieldType.Delimited
            MyReader.SetDelimiters(";")

            While Not MyReader.EndOfData And i < intIndex
                Try
                    strCurrentRow = MyReader.ReadFields()
                    i = i + 1
                Catch ex As MalformedLineException
                    MsgBox("Error in file " & strFile & ", line: '" & ex.Message & "'is not valid and will be skipped.")
                End Try
            End While

            Try
                strCurrentRow = MyReader.ReadFields()
                ' A row with fewer than two fields throws IndexOutOfRangeException, which is not
                ' caught here.
                Return strCurrentRow(1)
            Catch ex As MalformedLineException
                MsgBox("Error in file " & strFile & ", line: '" & ex.Message & "'is not valid and will be skipped.")
                Return ""
            End Try

        End Using
    End Function

End Module
