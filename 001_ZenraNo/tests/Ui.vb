Imports System.Reflection

''' <summary>
''' Drives the program's own windows from a timer on the test's thread, as a user would: each
''' step is tried on every tick until it returns True. Steps start clicks with BeginInvoke, so a
''' dialog that a click opens runs in its own loop and the next step can answer it.
''' </summary>
Public Module Ui
    Public Sub Run(start As Action, ParamArray steps() As Func(Of Boolean))
        Dim i As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        Dim until As Date = Now.AddSeconds(30)
        AddHandler t.Tick, Sub()
                               If i < steps.Length AndAlso steps(i)() Then i += 1
                               ' A dialog that no step answers is cancelled in the end, so the test fails and does not hang.
                               If Now > until Then Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList().ForEach(Sub(x) x.DialogResult = DialogResult.Cancel)
                           End Sub
        t.Start()
        Try
            start()
        Finally
            t.Dispose()
        End Try
        Assert.Equal(steps.Length, i)
    End Sub

    ''' <summary>The shown window of type T on this thread, or Nothing.</summary>
    Public Function Find(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault(Function(f) f.Visible AndAlso Not f.InvokeRequired)
    End Function

    ''' <summary>A step that adds the text of the message box shown to shown and answers it.</summary>
    Public Function Reply(shown As List(Of String), result As DialogResult) As Func(Of Boolean)
        Return Function()
                   Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm")
                   If f Is Nothing Then Return False
                   shown.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                   f.DialogResult = result
                   Return True
               End Function
    End Function

    ''' <summary>A private field or handler of the program's own classes.</summary>
    Public Function Field(o As Object, name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    Public Sub CallPrivate(o As Object, name As String, ParamArray args() As Object)
        o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Sub
End Module

Public Module Waiting
    ''' <summary>Lets the program's timers run until condition holds (at most twenty seconds).</summary>
    Public Sub Settle(condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(20)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(condition())
    End Sub
End Module
