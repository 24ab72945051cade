Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test drives the form the way a user would, by setting list selections and clicking buttons,
''' and then reads back what the list box shows.
''' </summary>
Public Class frmGetFilesTests

    ''' <summary>
    ''' Reads the list box rows back as strings so they can be compared with an expected array.
    ''' </summary>
    Private Shared Function Items(form As frmGetFiles) As String()
        Return form.Filelist.Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' Shows the form so that its load-time code fills the list from the given paths and names
    ''' before the test acts on it.
    ''' </summary>
    Private Shared Function Shown(paths As String(), names As String()) As frmGetFiles
        Dim form As New frmGetFiles With {.FilePathsList = paths.ToList(), .FilenamesList = names.ToList()}
        form.Show()
        Return form
    End Function

    Private Shared Sub DoubleClick(form As frmGetFiles, index As Integer)
        form.Filelist.SelectedIndex = index
        ' The form offers no public way to raise a double-click, so the protected
        ' OnMouseDoubleClick is called by reflection with a left-button event whose click count is
        ' 2.
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(form.Filelist, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
    End Sub

    <Fact>
    Public Sub StartListsEachNameWithItsCountAndDoneEndsTheProgram()
        Dim names As String() = Nothing
        Dim backEnabled As Boolean = True
        ' Main blocks in its message loop, so the form is checked from the first idle pass; the
        ' Nothing check stops later idle passes from acting again.
        Dim onIdle As EventHandler =
            Sub()
                If names IsNot Nothing OrElse Application.OpenForms.Count = 0 Then Exit Sub
                Dim form As frmGetFiles = CType(Application.OpenForms(0), frmGetFiles)
                names = Items(form)
                backEnabled = form.Button2.Enabled
                form.Button1.PerformClick()
            End Sub
        AddHandler Application.Idle, onIdle
        ' b.txt occurs once and a.txt twice, so the expected rows are 1 b.txt and 2 a.txt, each
        ' name shown with its count of paths.
        Global.FileSystemDB.My.MyApplication.Main({"C:\docs\b.txt", "C:\docs\a.txt", "D:\backup\a.txt"})
        RemoveHandler Application.Idle, onIdle

        Assert.Equal({"    1    b.txt", "    2    a.txt"}, names)
        Assert.False(backEnabled)
        ' Clicking Button1 must close every open form, or Main would not return here.
        Assert.Equal(0, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub DoubleClickOnANameListsItsPathsAndBackListsTheNamesAgain()
        Using form = Shown({"C:\docs\b.txt", "C:\docs\a.txt", "D:\backup\a.txt"}, {"a.txt", "b.txt"})
            ' Row 1 is a.txt, so both of its full paths replace the name rows.
            DoubleClick(form, 1)
            Assert.Equal({"C:\docs\a.txt", "D:\backup\a.txt"}, Items(form))
            Assert.True(form.Button2.Enabled)

            form.Button2.PerformClick()
            Assert.Equal({"    1    b.txt", "    2    a.txt"}, Items(form))
            Assert.False(form.Button2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOnAPathSelectsItInExplorerAndCloses()
        ' A fake Explorer.exe is put first on PATH in a fresh temporary folder so that starting
        ' Explorer runs this script instead; the script uses sh, chmod and a colon separator,
        ' which are Unix conventions.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim explorer As String = Path.Combine(folder, "Explorer.exe")
        Dim argsFile As String = explorer & ".args"
        ' Records Explorer's arguments; written whole by mv so that it is never read half written.
        File.WriteAllText(explorer, String.Format("#!/bin/sh{0}printf '%s|' ""$@"" > ""{1}.tmp"" && mv ""{1}.tmp"" ""{1}""{0}", vbLf, argsFile))
        Process.Start("chmod", "+x " & explorer).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & oldPath)
        Try
            Dim form = Shown({"C:\my docs\a.txt"}, {"a.txt"})
            ' The first double-click opens the only name, and the second double-click picks its
            ' single path.
            DoubleClick(form, 0)
            DoubleClick(form, 0)
            Assert.True(form.IsDisposed)
            ' The script runs in its own process, so the test waits up to 50 times 100 ms, or 5
            ' seconds, for the file.
            For wait = 1 To 50
                If File.Exists(argsFile) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' Each argument is followed by a bar, which shows three arguments, with the path and
            ' its space kept as one.
            Assert.Equal("/e,|/select,|C:\my docs\a.txt|", File.ReadAllText(argsFile))
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub DoubleClickOnAnEmptyListOrWithNothingSelectedDoesNothing()
        Using form = Shown({}, {})
            ' An index of -1 means no row is selected.
            DoubleClick(form, -1)
            Assert.Empty(Items(form))
        End Using
        Using form = Shown({"C:\docs\a.txt"}, {"a.txt"})
            DoubleClick(form, -1)
            Assert.Equal({"    1    a.txt"}, Items(form))
            Assert.False(form.Button2.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GetFilenameTakesTheLastPartDroppingATrailingBackslash()
        Dim form As New frmGetFiles
        Assert.Equal("a.txt", form.GetFilename("C:\docs\a.txt"))
        ' The trailing backslash is dropped first, so the folder name is what remains.
        Assert.Equal("docs", form.GetFilename("C:\docs\"))
        Assert.Equal("a.txt", form.GetFilename("a.txt"))
    End Sub

    <Fact>
    Public Sub GetExtensionTakesFromTheLastDotUnlessThereIsNoneOrItComesFirst()
        Dim form As New frmGetFiles
        Assert.Equal(".gz", form.GetExtension("C:\docs\b.tar.gz"))
        Assert.Equal("", form.GetExtension("README"))
        ' A dot in the first place does not count as the start of an extension.
        Assert.Equal("", form.GetExtension(".profile"))
    End Sub
End Class
