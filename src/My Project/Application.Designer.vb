Namespace My
    ' Makes MainWindow the program's main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.fifa11snowswitcher.MainWindow
        End Sub
    End Class
End Namespace
