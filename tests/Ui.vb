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
    ''' answers (OK once they run out). onTick, when given, is posted at every tick to run outside
    ''' the tick, since a timer does not tick again inside its own handler, and not again until it
    ''' has returned.
    ''' </summary>
    Function Answering(act As Action, answers As DialogResult(), Optional onTick As Action = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim posted As Boolean
        Dim t As New Timer With {.Interval = 1}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In New ArrayList(Application.OpenForms)
                    If f.GetType().DeclaringType Is GetType(MessageBox) AndAlso f.Visible AndAlso answered.Add(f) Then
                        texts.Add(CStr(BoxText.GetValue(f)))
                        f.DialogResult = If(texts.Count <= answers.Length, answers(texts.Count - 1), DialogResult.OK)
                    End If
                Next
                If onTick IsNot Nothing AndAlso Not posted AndAlso Application.OpenForms.Count > 0 Then
                    posted = True
                    Application.OpenForms(0).BeginInvoke(New MethodInvoker(
                        Sub()
                            onTick()
                            posted = False
                        End Sub))
                End If
            End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Opens the menu the way the program does, pressing START on its splash.</summary>
    Function OpenMenu() As Frm_main
        Dim menu As New Frm_main
        Answering(AddressOf menu.Show, {},
            Sub()
                For Each splash In Application.OpenForms.OfType(Of Opening)().ToList()
                    splash.cmdStart.PerformClick()
                Next
            End Sub)
        Return menu
    End Function

End Module
