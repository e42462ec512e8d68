Public Class Form1Tests

    ' Shows Form1, clicks 食文化判定 and answers each message box in turn (Yes, No, then OK on
    ' the result), returning every box's caption and message in the order they were shown.
    Private Shared Function Play(ParamArray answers() As String) As String()
        Dim seen As New List(Of String)
        Dim form As New algo1.Form1()
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms
                    If dialog IsNot form AndAlso dialog.Visible Then
                        Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)
                        seen.Add(dialog.Text & ":" & message)
                        Dim answer = If(seen.Count <= answers.Length, answers(seen.Count - 1), "OK")
                        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = answer).PerformClick()
                        Return
                    End If
                Next
            End Sub
        form.Show()
        timer.Start()
        CType(form.Controls("Button1"), Button).PerformClick()
        timer.Dispose()
        form.Close()
        Return seen.ToArray()
    End Function

    <Fact>
    Public Sub YesThenNoLeadsToWashoku()
        Assert.Equal({"質問:朝はご飯と味噌汁", "質問:昼は餃子", "判定結果:あなたの食文化は和食派"}, Play("Yes", "No"))
    End Sub

    <Fact>
    Public Sub NoThenYesLeadsToItalian()
        Assert.Equal({"質問:朝はご飯と味噌汁", "質問:昼はパスタ", "判定結果:あなたの食文化はイタリアン"}, Play("No", "Yes"))
    End Sub

End Class
