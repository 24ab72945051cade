' Shows a two-level picker: first each file name with how many paths in FilePathsList end in it,
' then, after a double-click, the full paths for that name. The caller must fill FilenamesList and
' FilePathsList before the form loads. The mode field tracks which level is shown, and Button2
' returns to the name list. Double-clicking a path opens Explorer with that file selected and
' closes the form.
Imports System.IO

Public Class frmGetFiles
    Public FilenamesList As List(Of String)
    Public FilePathsList As List(Of String)
    Public filetypes As List(Of String)
    Public FilenameDisplay As List(Of String)

    Public path As String
    ''' <summary>
    ''' 0 while the list shows counted names, 1 while it shows full paths.
    ''' </summary>
    Dim mode As Integer = 0

    Private Sub frmGetFiles_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        mode = 0
        Filelist.Items.Clear()

        'build filenames display list
        FilenameDisplay = New List(Of String)
        Dim instances As Integer
        Dim sLine As String

        For Each fn In FilenamesList
            instances = (From fp In FilePathsList Where GetFilename(fp) = fn).Count
            ' The count is right-aligned in five characters and followed by four spaces, so the
            ' name always starts at index 9; for example, 3 and "a.txt" give "    3    a.txt".
            sLine = String.Format("{0, 5}    {1}", instances, fn)
            FilenameDisplay.Add(sLine)
        Next

        Filelist.Items.AddRange(FilenameDisplay.ToArray())
        Filelist.Sorted = True
        Button2.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Public Function GetExtension(path As String) As String
        Dim position As Integer = path.LastIndexOf(".")
        ' Because the test is greater than zero, a name that starts with its only dot, such as
        ' ".cfg", returns an empty extension.
        If position > 0 Then
            Return path.Substring(position)
        Else
            Return ""
        End If
    End Function

    Public Function GetFilename(path As String) As String
        ' A trailing backslash is dropped so that a folder path yields its last folder name.
        If path.Substring(path.Length - 1) = "\" Then
            path = path.Substring(0, path.Length - 1)
        End If

        Dim position As Integer = path.LastIndexOf("\")
        If position > 0 Then
            Return path.Substring(position + 1)
        Else
            Return path
        End If
    End Function

    Private Sub Filelist_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Filelist.MouseDoubleClick
        If Filelist.Items.Count = 0 Then Exit Sub
        If Filelist.SelectedIndex = -1 Then Exit Sub

        Dim clickedItem As String = Filelist.SelectedItem.ToString

        If mode = 0 Then
            ' Removes the nine-character count prefix built in the Load handler.
            clickedItem = clickedItem.Substring(9)

            Dim myList As IEnumerable(Of String) = From fpath As String In FilePathsList Where GetFilename(fpath) = clickedItem Select fpath
            Filelist.Items.Clear()
            Filelist.Items.AddRange(myList.ToArray())

            mode = 1
            Button2.Enabled = True

        Else
            ' don't want command to wait, else command keeps looping
            ' Quotes keep a path with spaces as one argument.
            Dim outputLine As String = "/e, /select, """ + clickedItem + """"
            System.Diagnostics.Process.Start("Explorer.exe", outputLine)
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If mode = 1 Then
            Filelist.Items.Clear()
            Filelist.Items.AddRange(FilenameDisplay.ToArray())
            ' Turning Sorted off and on again re-sorts the restored items.
            Filelist.Sorted = False
            Filelist.Sorted = True
            Button2.Enabled = False
            mode = 0
        End If
    End Sub
End Class
