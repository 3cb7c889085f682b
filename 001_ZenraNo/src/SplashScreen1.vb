Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' Form1 shows this window modally on a second thread and hides it from its own. The change is
    ''' handed to the thread that owns the window, and hiding ends the modal loop, so the windows it
    ''' disabled are enabled again.
    ''' </summary>
    Protected Overrides Sub SetVisibleCore(value As Boolean)
        If InvokeRequired Then
            BeginInvoke(New Action(Of Boolean)(AddressOf SetVisibleCore), value)
        ElseIf Not value AndAlso Modal AndAlso DialogResult = DialogResult.None Then
            DialogResult = DialogResult.OK
        Else
            MyBase.SetVisibleCore(value)
        End If
    End Sub

End Class
