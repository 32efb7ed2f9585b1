Imports System.Reflection

''' <summary>
''' Answers the message boxes and dialogs that the program opens while a test's action runs, the
''' way a user would, and keeps what each said.
''' </summary>
Public Module Dialogs

    ''' <summary>
    ''' Runs action; each modal window that opens meanwhile is handed to onForm when given, else
    ''' answered with the next of answers (OK once they run out). Returns the texts of the message
    ''' boxes in the order they showed.
    ''' </summary>
    Public Function Answer(ByVal action As Action, ByVal onForm As Func(Of Form, Boolean), ParamArray answers() As DialogResult) As List(Of String)
        Dim said As New List(Of String)
        Dim nextAnswer As Integer = 0
        Dim handled As New List(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If handled.Contains(f) OrElse Not f.Modal OrElse Not f.Visible Then Continue For
                    handled.Add(f)
                    Dim textField As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If textField IsNot Nothing Then
                        said.Add(CStr(textField.GetValue(f)))
                    ElseIf onForm IsNot Nothing AndAlso onForm(f) Then
                        Continue For
                    End If
                    f.DialogResult = If(nextAnswer < answers.Length, answers(nextAnswer), DialogResult.OK)
                    nextAnswer += 1
                Next
            End Sub
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return said
    End Function

    Public Function Answer(ByVal action As Action, ParamArray answers() As DialogResult) As List(Of String)
        Return Answer(action, Nothing, answers)
    End Function

End Module
