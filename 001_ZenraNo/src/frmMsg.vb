''' <summary>
''' A dialog that returns Yes or No to its caller and, on load, splits the amount in lblIznos into a
''' base and the remainder.
''' </summary>
Public Class frmMsg


    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub frmMsg_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Dividing by 1.2 treats the amount as base plus a fifth: 120 gives 100, leaving 20.
        lblOsnovica.Text = FormatNumber(CDbl(lblIznos.Text) / 1.2)
        ' The base is read back from its formatted label, so the remainder uses the rounded base.
        lblPDV.Text = FormatNumber(CDbl(lblIznos.Text) - CDbl(lblOsnovica.Text))
    End Sub
End Class
