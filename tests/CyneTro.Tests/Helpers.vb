Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's forms as it joins them, on fresh settings, and answers the dialogs that
''' they open while a test's action runs.
''' </summary>
Friend Module Helpers

    Friend Sub ResetSettings()
        For Each strApp As String In {"TelreNix", "ZensavoSoftware"}
            Try
                DeleteSetting(strApp)
            Catch ex As ArgumentException
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Fresh settings, then the calculator started behind the licence by the program's own call.
    ''' </summary>
    Friend Function StartCalculator(Optional ByVal bolFresh As Boolean = True) As Form1
        If bolFresh Then
            ResetSettings()
            fncLicenseOption("CalculatorEnabled", True, 1)
        End If
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Friend Sub Press(ByVal form As Form1, ByVal ParamArray buttons() As Button)
        For Each b As Button In buttons
            Assert.True(b.Enabled, b.Name & " is disabled at " & form.TextBox1.Text)
            b.PerformClick()
        Next
    End Sub

    Friend Sub KeyUp(ByVal form As Form, ByVal ParamArray keys() As Keys)
        Dim onKeyUp As MethodInfo = GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each k As Keys In keys
            onKeyUp.Invoke(form, New Object() {New KeyEventArgs(k)})
        Next
    End Sub

    ''' <summary>
    ''' Runs action while a timer closes each message box it opens, and hands any other form it
    ''' opens, once, to answer. Gives the texts of the message boxes.
    ''' </summary>
    Friend Function Answering(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If seen.Contains(f) OrElse Not f.Visible Then Continue For
                    seen.Add(f)
                    If f.GetType().Name = "MessageBoxForm" Then
                        messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                        f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                    ElseIf answer IsNot Nothing Then
                        ' Posted, so that a dialog that the answer opens gets ticks of its own.
                        f.BeginInvoke(answer, f)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function

End Module
