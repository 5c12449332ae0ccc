Namespace My
    ' Starts the program with Form1's default instance as its main window.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.DaToolPls.Form1
        End Sub
    End Class
End Namespace
