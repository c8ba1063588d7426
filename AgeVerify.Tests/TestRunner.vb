''' <summary>
''' Runs every Fact of this assembly on one STA thread, as the forms need, and ends with the line
''' "N passed, N failed"; the exit code is the number of failures.
''' </summary>
Public Module TestRunner

    <STAThread()> Public Function Main() As Integer
        Dim passed As Integer = 0
        Dim failed As Integer = 0
        For Each testClass As Type In GetType(TestRunner).Assembly.GetTypes().OrderBy(Function(t) t.FullName)
            For Each test As Reflection.MethodInfo In testClass.GetMethods().Where(Function(m) m.IsDefined(GetType(FactAttribute), False))
                ' The device name that App.config ships is the one the reader stand-in knows.
                Environment.SetEnvironmentVariable("OPOS_MSR_DEVICES", "MSR")
                Try
                    test.Invoke(Activator.CreateInstance(testClass), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & testClass.Name & "." & test.Name)
                Catch ex As Reflection.TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & testClass.Name & "." & test.Name & ": " & ex.InnerException.ToString())
                End Try
            Next
        Next
        Console.WriteLine("{0} passed, {1} failed", passed, failed)
        Return failed
    End Function

    ''' <summary>A track 1 and track 2 swipe of a CA card for the given birth date.</summary>
    Public Function CardSwipe(ByVal birthDate As Date) As String
        Return "CAIRVINE^PERSON$TEST$TEST^1234 TEST STREET^  |999999011111111=2807" & birthDate.ToString("yyyyMMdd")
    End Function

    ''' <summary>Shows a new form for the test, then leaves it through its close button.</summary>
    Public Sub WithForm(Of T As {Form, New})(ByVal closeButton As Func(Of T, Button), ByVal test As Action(Of T))
        Dim form As New T
        form.Show()
        Try
            test(form)
        Finally
            If Not form.IsDisposed Then closeButton(form).PerformClick()
        End Try
    End Sub

    ''' <summary>Runs action on the first visible form that matches, from a timer, while a modal loop waits.</summary>
    Public Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal action As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each shown As Form In Application.OpenForms
                                       If shown.Visible AndAlso match(shown) Then
                                           timer.Stop()
                                           action(shown)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

End Module
