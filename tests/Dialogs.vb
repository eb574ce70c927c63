Imports System.Reflection

' The forms share one message queue a thread and the erase tests one store, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Meets the modal forms that the program opens, as a person at the screen would.
''' </summary>
Friend Module Dialogs
    ''' <summary>
    ''' Runs act while a timer meets the newest modal form on screen with the next of steps; a step
    ''' gives what to do with a form of its own, and Nothing to leave another for a later tick. A
    ''' form that no step meets is closed after about twenty seconds, so that the test fails instead
    ''' of waiting.
    ''' </summary>
    Sub Meet(ByVal act As Action, ByVal ParamArray steps() As Func(Of Form, Action))
        Dim done As Integer = 0
        Dim ticks As Integer = 0
        Dim pending As Boolean = False
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim shown As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                    If shown Is Nothing OrElse pending Then Return
                    ticks += 1
                    Dim meet As Action = If(done < steps.Length, steps(done)(shown), Nothing)
                    If meet IsNot Nothing Then
                        ' The step runs from the form's own message loop, not from this tick, as a
                        ' timer does not tick again while its tick runs: what the step does may open
                        ' the next step's form.
                        done += 1
                        pending = True
                        shown.BeginInvoke(Sub()
                                              pending = False
                                              meet()
                                          End Sub)
                    ElseIf ticks > 400 Then
                        shown.Close()
                    End If
                End Sub
            timer.Start()
            act()
        End Using
        Assert.Equal(steps.Length, done)
    End Sub

    ''' <summary>A step that answers a message box with answer, keeping its text in shown.</summary>
    Function Box(ByVal answer As DialogResult, ByVal shown As List(Of String)) As Func(Of Form, Action)
        Return Function(f As Form) As Action
                   Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                   If text Is Nothing Then Return Nothing
                   Return Sub()
                              shown.Add(CStr(text.GetValue(f)))
                              f.DialogResult = answer
                          End Sub
               End Function
    End Function

    ''' <summary>A step that meets a form of type T with act.</summary>
    Function OnForm(Of T As Form)(ByVal act As Action(Of T)) As Func(Of Form, Action)
        Return Function(f As Form) As Action
                   If Not TypeOf f Is T Then Return Nothing
                   Return Sub() act(DirectCast(f, T))
               End Function
    End Function
End Module
