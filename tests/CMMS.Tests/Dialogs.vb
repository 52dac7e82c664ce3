''' <summary>
''' Answers the next message box the program shows, as a user would click its button, so that a
''' test can go through a job that asks for confirmation. Shown keeps the caption and text of each
''' box answered (Mono's message box keeps its text in the field msgbox_text).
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
                        Dim Message = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Shown.Add(Box.Text & ": " & If(Message Is Nothing, "", Message.GetValue(Box)))
                        Box.DialogResult = Answer
                        Exit For
                    End If
                Next
            End Sub
        Clock.Start()
    End Sub
End Module
