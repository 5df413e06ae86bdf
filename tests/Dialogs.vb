Imports System.Reflection

' The jobs run one at a time: WinForms and xunit's parallel runs don't mix.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal boxes that a job opens. Under Mono a message box and a file dialog are forms
''' in Application.OpenForms, so a timer started before the job reads and closes each message box,
''' and types fileName into the dialog and presses its OK button.
''' </summary>
Friend Module Dialogs

    Function Answer(job As Action, Optional dialog As FileDialog = Nothing, Optional fileName As String = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If box.GetType().Name = "MessageBoxForm" Then
                        messages.Add(CStr(Field(box.GetType(), "msgbox_text", box)))
                        box.Close()
                    ElseIf dialog IsNot Nothing AndAlso box Is Field(GetType(CommonDialog), "form", dialog) Then
                        CType(Field(GetType(FileDialog), "fileNameComboBox", dialog), ComboBox).Text = fileName
                        CType(Field(GetType(FileDialog), "openSaveButton", dialog), Button).PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function

    Private Function Field(type As Type, name As String, target As Object) As Object
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

End Module
