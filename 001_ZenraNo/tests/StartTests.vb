Imports ZenraNo

''' <summary>Sign in, Form1, sign out.</summary>
Public Class StartTests
    ''' <summary>
    ''' Each test starts from the seeded database with the sign-in globals cleared by Reset.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
        TestDb.Seed()
    End Sub

    ''' <summary>
    ''' A step that fills in the sign-in window and clicks cmdPrijava later, so a refusal's message
    ''' box can be answered by the next step.
    ''' </summary>
    Private Shared Function SignIn(user As String, password As String) As Func(Of Boolean)
        Return Function()
                   Dim f As frmLogin = Find(Of frmLogin)()
                   If f Is Nothing Then Return False
                   f.txtKorisnik.Text = user
                   f.txtLozinka.Text = password
                   f.BeginInvoke(New Action(AddressOf f.cmdPrijava.PerformClick))
                   Return True
               End Function
    End Function

    ''' <summary>Closes the sign-in window with its cancel button, which ends Sub Main.</summary>
    Private Shared ReadOnly CloseSignIn As Func(Of Boolean) =
        Function()
            Dim f As frmLogin = Find(Of frmLogin)()
            If f Is Nothing Then Return False
            f.BeginInvoke(New Action(AddressOf f.Button1.PerformClick))
            Return True
        End Function

    <Fact>
    Public Sub SignInOpensForm1WithThePartnersDevicesAndSignOutReturnsToSignIn()
        Dim rows As Integer = -1
        Dim toolbar As String = ""
        ' Main runs on the test thread: sign in, read the grid and toolbar, sign out with
        ' ToolStripButton3, which brings back the sign-in window, then cancel it so Main returns.
        Run(AddressOf Module1.Main,
            SignIn("partner1", "lozinka1"),
            Function()
                Dim f As Form1 = Find(Of Form1)()
                If f Is Nothing Then Return False
                rows = f.dgvZakupci.RowCount
                toolbar = f.tsKorisnik.Text
                f.BeginInvoke(New Action(AddressOf f.ToolStripButton3.PerformClick))
                Return True
            End Function,
            CloseSignIn)
        Assert.Equal(2, rows)
        Assert.Equal("Partner Jedan DOO", toolbar)
        ' The partner's first four columns joined with "#".
        Assert.Equal("1#Partner Jedan DOO#partner1#Partner Jedan DOO, Beograd", sKorisnik)
        Assert.False(bIsAdminOn)
    End Sub

    <Fact>
    Public Sub WrongOrEmptyEntryIsRefusedAndTheWindowStays()
        Dim messages As New List(Of String)
        Run(AddressOf Module1.Main,
            SignIn("partner1", "pogresna"), Reply(messages, DialogResult.OK),
            SignIn("", ""), Reply(messages, DialogResult.OK),
            CloseSignIn)
        ' An empty name is refused like a wrong password, and sKorisnik stays empty.
        Assert.Equal({"Pogrešno korisničko ime ili lozinka!", "Pogrešno korisničko ime ili lozinka!"}, messages)
        Assert.Equal("", sKorisnik)
    End Sub
End Class
