' The forms' message boxes and the program's globals are shared, so test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a piece of a form's code that may show message boxes, and answers each box that opens (with its
''' first button) so the test goes on; returns the text of every box shown.
''' </summary>
Public Module Dialogs
    Public Function Messages(ByVal action As Action) As List(Of String)
        Dim shown As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Modal AndAlso f.GetType().Name = "MessageBoxForm" Then
                                           shown.Add(MessageText(f))
                                           FirstButton(f).PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return shown
    End Function

    Private Function FirstButton(ByVal f As Form) As Button
        Return CType(f.GetType().GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Button())(0)
    End Function

    Private Function MessageText(ByVal f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, "", CStr(field.GetValue(f)))
    End Function
End Module
