' Answers the modal dialogs that a click opens, in order, from a timer on the form's thread.
' Each step is a button's text, optionally with "|" and the text to type into the dialog's
' empty TextBox or plain ComboBox (the file name box of Mono's file dialog, an InputBox).
Friend Class Dialogs
    Implements IDisposable
    Private ReadOnly steps As New Queue(Of String)
    Private ReadOnly answered As New List(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50}
    ' Caption, then the message text where the dialog is a message box, of each dialog answered.
    Public ReadOnly Seen As New List(Of String)

    Sub New(ParamArray answers As String())
        For Each a As String In answers
            steps.Enqueue(a)
        Next
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        Dim dlg As Form = Application.OpenForms(Application.OpenForms.Count - 1)
        If TypeOf dlg Is Main OrElse answered.Contains(dlg) Then Exit Sub
        answered.Add(dlg)
        Dim text = dlg.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Seen.Add(dlg.Text & If(text Is Nothing, "", ":" & CStr(text.GetValue(dlg))))
        ' A dialog that the test did not expect is closed, so the click returns and the test fails.
        If steps.Count = 0 Then
            dlg.Close()
            Exit Sub
        End If
        Dim parts As String() = steps.Dequeue().Split("|"c)
        Dim controls As List(Of Control) = All(dlg)
        If parts.Length > 1 Then
            controls.First(Function(c) (TypeOf c Is TextBox OrElse c.GetType() Is GetType(ComboBox)) AndAlso c.Text = "").Text = parts(1)
        End If
        ' Clicked after this tick returns, so a dialog that the click opens (an overwrite prompt)
        ' is answered by a later tick.
        dlg.BeginInvoke(New MethodInvoker(AddressOf CType(controls.First(Function(c) TypeOf c Is Button AndAlso c.Text.Replace("&", "") = parts(0)), Button).PerformClick))
    End Sub

    Private Shared Function All(parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each c As Control In parent.Controls
            found.Add(c)
            found.AddRange(All(c))
        Next
        Return found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
