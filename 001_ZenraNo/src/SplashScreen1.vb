Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' Form1 shows this window on a second thread and hides it from its own; the change is handed
    ''' to the thread that owns the window.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(value As Boolean)
        If InvokeRequired Then
            BeginInvoke(New Action(Of Boolean)(AddressOf SetVisibleCore), value)
        Else
            MyBase.SetVisibleCore(value)
        End If
    End Sub

End Class
