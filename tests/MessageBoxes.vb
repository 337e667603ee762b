''' <summary>
''' Answers the program's message boxes while it lives: each box's text is kept in Shown, and the
''' box is closed with the button whose text is the next of Answers; the last answers the rest.
''' </summary>
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Public Answers() As String = {"OK"}
    Private WithEvents timer As New Timer With {.Interval = 100, .Enabled = True}

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList
            If box.GetType.Name = "MessageBoxForm" Then
                Dim answer As String = Answers(Math.Min(Shown.Count, Answers.Length - 1))
                Shown.Add(box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                box.Controls.OfType(Of Button).First(Function(b) b.Text = answer).PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
