''' <summary>
''' Animates Label1 toward the running total iCnt in either direction: each Timer1 tick adds iSteep
''' to the shown value until it passes iCnt, then snaps to iCnt. iTip must be set before Load; type
''' 1 sets a 400 step and a 10 ms interval but waits for Recalc to start, type 2 uses step 1, and
''' type 5 starts counting at once. Recalc grows the target, may override the step, and sets its
''' sign. The tick restores the step saved in iPomSteep when it stops.
''' </summary>
Public Class ctrlPanel2

    Public iCnt As Decimal
    Public iTip As Integer
    Dim iSteep As Decimal = 1
    ''' <summary>
    ''' Holds the step to restore when a count ends; starts at 1 because iSteep starts at 1.
    ''' </summary>
    Dim iPomSteep As Integer = CInt(iSteep)


    Private Sub ctrlPanel2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Select Case iTip
            Case 1
                iSteep = 400
                Label1.Text = FormatNumber(0)
                Timer1.Interval = 10
            Case 2
                iSteep = 1
                Label1.Text = 0
            Case 5
                iSteep = 1
                Label1.Text = 0
                Timer1.Interval = 10
                Timer1.Start()
        End Select


    End Sub
    Public Sub Recalc(ByVal dIznos As Decimal, Optional ByVal myIsteep As Integer = 0)

        ' dIznos may be negative, so the target can drop below the shown value.
        iCnt = iCnt + dIznos
        iPomSteep = CInt(iSteep)
        ' A zero myIsteep keeps the current step; otherwise the old step is saved before the
        ' override so the tick can put it back.
        If Not myIsteep = 0 Then
            iPomSteep = CInt(iSteep)
            iSteep = myIsteep
        End If

        ' For types 1 and 2 the step takes the sign of dIznos, so a negative amount counts down.
        ' Example for type 1 with the label at 1000: Recalc(-500) gives iCnt 500 and step -400;
        ' the ticks show 600, then 200, which is below 500, so the label snaps to 500.
        If iTip = 1 Or iTip = 2 Then
            If dIznos < 0 Then
                iSteep = System.Math.Abs(iSteep) * -1
            Else
                iSteep = System.Math.Abs(iSteep)
            End If
        End If

        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Select Case iTip
            Case 1
                Label1.Text = FormatNumber(CDbl(Label1.Text) + CDbl(iSteep))
                Label1.Refresh()
                ' The step's sign picks the stop test, so a count in either direction ends once it
                ' passes iCnt.
                If iSteep < 0 Then
                    If CDbl(Label1.Text) < CDbl(iCnt) Then
                        Timer1.Stop()
                        Label1.Text = FormatNumber(iCnt)
                        ' Puts back the step saved in Recalc. Its sign can be negative, but the
                        ' next Recalc sets the sign again for types 1 and 2.
                        iSteep = iPomSteep
                    End If
                Else
                    If CDbl(Label1.Text) > CDbl(iCnt) Then
                        Timer1.Stop()
                        Label1.Text = FormatNumber(iCnt)
                        iSteep = iPomSteep
                    End If
                End If


            Case 2
                Label1.Text = CDbl(Label1.Text) + CDbl(iSteep)
                Label1.Refresh()
                If iSteep < 0 Then
                    If CDbl(Label1.Text) < CDbl(iCnt) Then
                        Timer1.Stop()
                        Label1.Text = iCnt
                        iSteep = iPomSteep
                    End If

                Else
                    If CDbl(Label1.Text) > CDbl(iCnt) Then
                        Timer1.Stop()
                        Label1.Text = iCnt
                        iSteep = iPomSteep
                    End If
                End If


            ' Recalc never changes the step's sign for type 5, so this case only checks for
            ' counting past iCnt upward.
            Case 5
                Label1.Text = CDbl(Label1.Text) + CDbl(iSteep)
                Label1.Refresh()
                If CDbl(Label1.Text) > CDbl(iCnt) Then
                    Timer1.Stop()
                    Label1.Text = iCnt
                    iSteep = iPomSteep
                End If
        End Select

    End Sub
End Class
