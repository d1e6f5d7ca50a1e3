Imports System.Reflection

' Drives the program's forms as a user would: calls their own handlers and answers the modal
' windows they open from a timer on the UI thread.
Friend Module Ui

    Private Const ALL As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    ' Calls a form's own event handler, as a click on its control does.
    Friend Sub Click(ByVal target As Object, ByVal sHandler As String)
        target.GetType().GetMethod(sHandler, ALL).Invoke(target, New Object() {target, EventArgs.Empty})
    End Sub

    ' Calls a private method of the object's class or of a class it inherits.
    Friend Function CallPrivate(ByVal target As Object, ByVal sMethod As String, ByVal ParamArray args() As Object) As Object
        Dim t As Type = target.GetType()
        While t.GetMethod(sMethod, ALL Or BindingFlags.DeclaredOnly) Is Nothing
            t = t.BaseType
        End While
        Return t.GetMethod(sMethod, ALL Or BindingFlags.DeclaredOnly).Invoke(target, args)
    End Function

    Friend Function GetPrivate(ByVal target As Object, ByVal sField As String) As Object
        Dim t As Type = target.GetType()
        While t.GetField(sField, ALL) Is Nothing
            t = t.BaseType
        End While
        Return t.GetField(sField, ALL).GetValue(target)
    End Function

    ' The text of a message box, or a form's caption.
    Friend Function TextOf(ByVal f As Form) As String
        Dim fi As FieldInfo = f.GetType().GetField("msgbox_text", ALL)
        If fi IsNot Nothing Then Return CStr(fi.GetValue(f))
        Return f.Text
    End Function

    Friend Function Reply(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    ' Types a path into a file dialog and presses its Open or Save button.
    Friend Function ChooseFile(ByVal dlg As FileDialog, ByVal sPath As String) As Action(Of Form)
        Return Sub(f)
                   CType(GetPrivate(dlg, "fileNameComboBox"), ComboBox).Text = sPath
                   CallPrivate(dlg, "OnClickOpenSaveButton", dlg, EventArgs.Empty)
               End Sub
    End Function

    Friend Class Answers
        Implements IDisposable

        Public ReadOnly Seen As New List(Of String)
        Private ReadOnly m_qAnswers As Queue(Of Action(Of Form))
        Private ReadOnly m_tmr As New Timer With {.Interval = 30}
        ' Forms whose answer is still running: a window they open is answered first.
        Private ReadOnly m_hsBusy As New HashSet(Of Form)
        ' Only the newest set of answers answers: one made inside an answer holds the windows
        ' that answer opens, and the set around it waits until it is disposed.
        Private Shared s_newest As Answers
        Private ReadOnly m_outer As Answers

        Public Sub New(ByVal answers() As Action(Of Form))
            m_qAnswers = New Queue(Of Action(Of Form))(answers)
            m_outer = s_newest
            s_newest = Me
            AddHandler m_tmr.Tick, AddressOf Tick
            m_tmr.Start()
        End Sub

        Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
            If s_newest IsNot Me Then Exit Sub
            Dim top As Form = Nothing
            For Each f As Form In Application.OpenForms
                If f.Visible AndAlso f.Modal Then top = f
            Next
            If top Is Nothing OrElse m_hsBusy.Contains(top) Then Exit Sub
            m_hsBusy.Add(top)
            Seen.Add(TextOf(top))
            Dim answer As Action(Of Form) = Reply(DialogResult.Cancel)
            If m_qAnswers.Count > 0 Then answer = m_qAnswers.Dequeue()
            ' Run after this tick, so that a window the answer opens is answered in turn.
            top.BeginInvoke(New MethodInvoker(Sub()
                                                  Try
                                                      answer(top)
                                                  Finally
                                                      m_hsBusy.Remove(top)
                                                  End Try
                                              End Sub))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            s_newest = m_outer
            m_tmr.Stop()
            m_tmr.Dispose()
        End Sub
    End Class

    Friend Function Answer(ByVal ParamArray answers() As Action(Of Form)) As Answers
        Return New Answers(answers)
    End Function

End Module
