''' <summary>
''' Answers the next message box the program shows, as a user would click its button, so that a
''' test can go through a job that asks for confirmation.
''' </summary>
Public Module Dialogs
    Public Shown As New List(Of String)

    Public Sub AnswerNext(Answer As DialogResult)
        Dim Clock As New Timer With {.Interval = 50}
        AddHandler Clock.Tick,
            Sub()
                For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Box.Modal Then
                        Clock.Stop()
                        Shown.Add(String.Join(" ", Box.Controls.Cast(Of Control).Select(Function(Item) Item.Text)) & " " & Box.Text)
                        Box.DialogResult = Answer
                        Exit For
                    End If
                Next
            End Sub
        Clock.Start()
    End Sub
End Module
