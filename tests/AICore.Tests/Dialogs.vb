<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the message boxes a form raises while a test drives it: each one is closed with the
''' default button and its text is kept in Shown. Typed input (InputBox) gets Answer.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Public Property Answer As String = ""
    ''' <summary>Called with any other modal window, such as a login, to fill it in.</summary>
    Public Property OnDialog As Action(Of Form)
    Private ReadOnly _timer As New Timer With {.Interval = 50}

    Public Sub New()
        AddHandler _timer.Tick, AddressOf Tick
        _timer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If form.Modal AndAlso (form.GetType.Name.Contains("MessageBox") OrElse form.GetType Is GetType(Form)) Then
                Dim field = form.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Shown.Add(If(field IsNot Nothing, CStr(field.GetValue(form)), form.Text))
                Dim input = form.Controls.OfType(Of TextBox).FirstOrDefault()
                If input IsNot Nothing Then input.Text = Answer
                If form.AcceptButton IsNot Nothing Then
                    form.AcceptButton.PerformClick()
                Else
                    form.DialogResult = DialogResult.OK
                End If
            ElseIf form.Modal AndAlso OnDialog IsNot Nothing Then
                OnDialog.Invoke(form)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class
