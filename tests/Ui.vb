Imports System.Reflection

''' <summary>
''' Test helper: runs a step of the program while a WinForms timer answers the message boxes it
''' opens, the way a user would, and records their texts.
''' </summary>
Module Ui

    Private ReadOnly BoxText As FieldInfo = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic) _
        .GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)

    ''' <summary>
    ''' Runs act. Each message box that opens meanwhile is recorded and answered with the next of
    ''' answers (OK once they run out); onTick, when given, runs at every tick as well.
    ''' </summary>
    Function Answering(act As Action, answers As DialogResult(), Optional onTick As Action = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 1}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In New ArrayList(Application.OpenForms)
                    If f.GetType().DeclaringType Is GetType(MessageBox) AndAlso f.Visible AndAlso answered.Add(f) Then
                        texts.Add(CStr(BoxText.GetValue(f)))
                        f.DialogResult = If(texts.Count <= answers.Length, answers(texts.Count - 1), DialogResult.OK)
                    End If
                Next
                If onTick IsNot Nothing Then onTick()
            End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return texts
    End Function

End Module
