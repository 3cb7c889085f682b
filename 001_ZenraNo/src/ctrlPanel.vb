''' <summary>
''' Shows a count-up on Label1: each Timer1 tick adds iSteep to the shown value until it passes the
''' target iCnt, then snaps to iCnt. iTip must be set before Load, which picks the step and format
''' and, for types 5 and 6, a fast interval and an immediate start. Recalc adds to the target and
''' restarts the timer, so totals grow in steps.
''' </summary>
Public Class ctrlPanel

    Public iCnt As Decimal
    Public iTip As Integer

    Dim iSteep As Decimal = 1

    Private Sub ctrlPanel_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Select Case iTip
            Case 1
                iSteep = 2
                Label1.Text = FormatNumber(0)
            Case 2
                iSteep = 1
                Label1.Text = 0
            Case 5
                iSteep = 10
                Label1.Text = 0
                Timer1.Interval = 10
                Timer1.Start()
            Case 6
                iSteep = 80
                Label1.Text = 0
                Timer1.Interval = 20
                Timer1.Start()

        End Select


    End Sub
    Public Sub Recalc(ByVal dIznos As Decimal, Optional ByVal myIsteep As Integer = 0)

        ' Type 2 restarts its count from zero on each Recalc instead of continuing from the shown
        ' value.
        If iTip = 2 Then Label1.Text = 0
        ' A zero myIsteep keeps the current step.
        If Not myIsteep = 0 Then iSteep = myIsteep
        iCnt = iCnt + dIznos
        Timer1.Start()

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Select Case iTip
            Case 1
                Label1.Text = FormatNumber(CDbl(Label1.Text) + CDbl(iSteep))
                Label1.Refresh()
                ' The stop test runs after the step is added, so the label overshoots once and
                ' then snaps back. Example with iCnt 5 and step 2: 2, 4, 6 > 5, stop, show 5.
                If CDbl(Label1.Text) > CDbl(iCnt) Then
                    Timer1.Stop()
                    Label1.Text = FormatNumber(iCnt)
                End If

            Case 2
                Label1.Text = CDbl(Label1.Text) + CDbl(iSteep)
                Label1.Refresh()
                If CDbl(Label1.Text) > CDbl(iCnt) Then
                    Timer1.Stop()
                    Label1.Text = iCnt
                End If

            Case 5
                Label1.Text = CDbl(Label1.Text) + CDbl(iSteep)
                Label1.Refresh()
                If CDbl(Label1.Text) > CDbl(iCnt) Then
                    Timer1.Stop()
                    Label1.Text = iCnt
                End If

            Case 6
                Label1.Text = CDbl(Label1.Text) + CDbl(iSteep)
                Label1.Refresh()
                If CDbl(Label1.Text) > CDbl(iCnt) Then
                    Timer1.Stop()
                    Label1.Text = FormatNumber(iCnt)
                End If

        End Select


    End Sub
End Class
