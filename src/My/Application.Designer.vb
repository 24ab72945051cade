Option Strict On
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        'Sets the form's lists from the command line (full paths) before it loads.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Dim form As Global.FileSystemDB.frmGetFiles = Global.FileSystemDB.frmGetFiles
            form.FilePathsList = New List(Of String)(Me.CommandLineArgs)
            form.FilenamesList = form.FilePathsList.Select(Function(fp) form.GetFilename(fp)).Distinct().ToList()
            Me.MainForm = form
        End Sub
    End Class
End Namespace
