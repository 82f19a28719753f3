Namespace My
    ' Starts the program: the application framework shows Main and ends when it closes.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Torchlight_II_Editor.Main
        End Sub
    End Class
End Namespace
