''' <summary>
''' Answers the modal boxes the program shows, in the order they come, as a user would click their
''' buttons, so that a test can go through a job that asks for confirmation. Shown keeps the caption
''' and text of each box answered (Mono's message box keeps its text in the field msgbox_text).
''' </summary>
Public Module Dialogs
    Public Shown As New List(Of String)
    Private ReadOnly Answers As New Queue(Of KeyValuePair(Of DialogResult, String))
    Private ReadOnly Answered As New HashSet(Of Form)
    Private WithEvents Clock As New Timer With {.Interval = 50}

    ''' <summary>In a file dialog, a FileName is typed into its file name box and Open or Save clicked.</summary>
    Public Sub AnswerNext(Answer As DialogResult, Optional FileName As String = Nothing)
        Answers.Enqueue(New KeyValuePair(Of DialogResult, String)(Answer, FileName))
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(Item) Item.Modal AndAlso Not Answered.Contains(Item)).ToList()
            If Answers.Count = 0 Then Exit For
            Dim Answer = Answers.Dequeue()
            Answered.Add(Box)
            Dim Message = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Shown.Add(Box.Text & ": " & If(Message Is Nothing, "", Message.GetValue(Box)))
            If Answer.Value Is Nothing Then
                Box.DialogResult = Answer.Key
            Else
                Box.Controls.OfType(Of ComboBox).First(Function(Item) Item.DropDownStyle <> ComboBoxStyle.DropDownList).Text = Answer.Value
                Box.Controls.OfType(Of Button).First(Function(Item) Item.Text = "Open" OrElse Item.Text = "Save").PerformClick()
            End If
        Next
        If Answers.Count = 0 Then Clock.Stop()
    End Sub
End Module
