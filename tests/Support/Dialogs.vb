''' <summary>
''' Answers the message boxes that the code under test shows, as a user would: each text is kept in
''' Seen, and the box is closed with the next answer given (its button's DialogResult name: "OK",
''' "Cancel", "Yes", "No"), or with its default button when no answer is left.
''' </summary>
Public Module Dialogs
    Public ReadOnly Seen As New List(Of String)
    Public Echo As Boolean
    Private answers As New Queue(Of String)
    Private ReadOnly done As New HashSet(Of Form)
    Private watcher As Threading.Timer
    Private ReadOnly flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Public Sub Answer(ParamArray buttons() As String)
        SyncLock Seen
            Seen.Clear()
            answers = New Queue(Of String)(buttons)
        End SyncLock
        If watcher Is Nothing Then watcher = New Threading.Timer(AddressOf Look, Nothing, 200, 200)
    End Sub

    Private Sub Look(state As Object)
        Dim forms() As Form
        Try
            forms = Application.OpenForms.Cast(Of Form).ToArray()
        Catch
            Return
        End Try
        For Each f In forms
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.IsHandleCreated Then Continue For
            SyncLock Seen
                If Not done.Add(f) Then Continue For
                Dim text As String = f.GetType().GetField("msgbox_text", flags).GetValue(f)
                Seen.Add(text)
                If Echo Then Console.WriteLine("MSG: " & text.Replace(vbCrLf, " ").Replace(vbLf, " "))
                Dim buttons() As Button = f.GetType().GetField("buttons", flags).GetValue(f)
                Dim want As String = If(answers.Count > 0, answers.Dequeue(), "")
                Dim pick = buttons.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.DialogResult.ToString() = want)
                If pick Is Nothing Then pick = buttons.First(Function(b) b IsNot Nothing)
                f.BeginInvoke(New MethodInvoker(AddressOf pick.PerformClick))
            End SyncLock
        Next
    End Sub
End Module
