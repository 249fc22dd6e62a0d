''' <summary>
''' Runs a test on a UI thread of its own and answers the modal dialogs that the forms open
''' there (MsgBox, InputBox, FolderBrowserDialog): a timer looks at the open forms, records what
''' each dialog says and closes it. InputBox gets Card; the folder dialog is cancelled.
''' </summary>
Module Dialogs
    Public Said As New List(Of String)
    Public Card As String = ""
    Private WithEvents Watch As Timer

    Public Sub Run(test As Action)
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Said.Clear()
                Watch = New Timer With {.Interval = 50, .Enabled = True}
                Try
                    test()
                Catch ex As Exception
                    failure = ex
                Finally
                    Watch.Dispose()
                    For Each form In Application.OpenForms.Cast(Of Form).ToArray()
                        form.Dispose()
                    Next
                End Try
            End Sub)
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray()
            Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim input = dialog.Controls.OfType(Of TextBox).FirstOrDefault()
            If message IsNot Nothing Then
                Said.Add(message.GetValue(dialog))
                dialog.DialogResult = DialogResult.OK
            ElseIf input IsNot Nothing Then
                Said.Add(dialog.Controls.OfType(Of Label).First().Text)
                input.Text = Card
                dialog.DialogResult = DialogResult.OK
            Else
                Said.Add(dialog.Text)
                dialog.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub
End Module
