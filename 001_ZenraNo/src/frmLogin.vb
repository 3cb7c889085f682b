''' <summary>
''' Checks the typed sign-in name and password against partnerlogin; on a match it stores the
''' partner's fields and admin flag for the rest of the program and closes with OK.
''' </summary>
Public Class frmLogin

    Private Sub cmdPrijava_Click(sender As Object, e As EventArgs) Handles cmdPrijava.Click
        Dim dt As DataTable = GetDS("SELECT partnerid, FullName, username, Uplatilac, isadmin FROM partnerlogin WHERE username=@username AND password=@password",
                                    "@username", txtKorisnik.Text, "@password", txtLozinka.Text).Tables(0)
        If txtKorisnik.Text = "" OrElse dt.Rows.Count = 0 Then
            MsgBox("Pogrešno korisničko ime ili lozinka!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If
        ' Joins the first four selected columns with "#", as "1#Partner Jedan DOO#partner1#Partner
        ' Jedan DOO, Beograd"; field 0 is later read as the partner id.
        sKorisnik = String.Join("#", dt.Rows(0).ItemArray.Take(4))
        bIsAdminOn = CBool(dt.Rows(0)("isadmin"))
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
