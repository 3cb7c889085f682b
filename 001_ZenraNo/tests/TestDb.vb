Imports MySql.Data.MySqlClient

''' <summary>
''' The test database zenrano_test, made anew from db/schema.sql before every test, and the
''' program pointed at it.
''' </summary>
Public Module TestDb
    Public Const Cnn As String = "Server=localhost;Port=3306;Database=zenrano_test;Uid=zenrano;Pwd=zenrano;CharSet=utf8mb4;SslMode=None"
    ''' <summary>The folder the tests were built to.</summary>
    Public ReadOnly Bin As String = IO.Path.GetDirectoryName(GetType(TestDb).Assembly.Location)

    Public Sub Reset()
        Using c As New MySqlConnection(Cnn.Replace("Database=zenrano_test;", ""))
            c.Open()
            Call New MySqlCommand("DROP DATABASE IF EXISTS zenrano_test; CREATE DATABASE zenrano_test CHARACTER SET utf8mb4; USE zenrano_test;", c).ExecuteNonQuery()
            Call New MySqlScript(c, IO.File.ReadAllText(IO.Path.Combine(Bin, "schema.sql"))).Execute()
        End Using
        ZenraNo.Module1._MySQLCNN_donca = Cnn
        ZenraNo.Module1.sKorisnik = ""
        ZenraNo.Module1.bIsAdminOn = False
    End Sub

    ''' <summary>Runs sql with its parameters given as name, value pairs; returns the first cell.</summary>
    Public Function Exec(sql As String, ParamArray nameValues() As Object) As Object
        Using c As New MySqlConnection(Cnn)
            c.Open()
            Dim cmd As New MySqlCommand(sql, c)
            For i As Integer = 0 To nameValues.Length - 1 Step 2
                cmd.Parameters.AddWithValue(nameValues(i), nameValues(i + 1))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Two partners (1 "partner1", 2 admin "admin") and three devices with details for one.</summary>
    Public Sub Seed()
        Exec("INSERT INTO partnerlogin (FullName, username, password, Uplatilac, isadmin) VALUES " &
             "('Partner Jedan DOO', 'partner1', 'lozinka1', 'Partner Jedan DOO, Beograd', 0), ('Admin', 'admin', 'admin', 'Admin, Beograd', 1);" &
             "INSERT INTO devices (model, serial_number, partnerid, licenseperiod, licensevalidfrom, licencevalidto) VALUES " &
             "('DP150MX','123456',1,3,'2026-01-01','2026-12-31'), ('WP50MX','234567',1,12,'2026-02-01','2027-01-31'), ('FP700MX','345678',2,1,'2026-03-01','2026-11-30');" &
             "INSERT INTO details VALUES ('WP50MX','234567','Prodavnica Jedan\nUlica 1, Beograd','101234567','SAM1','FW 1.2','1500','2027-03-15','2026-12-14 10:00:00','2026-02-01');")
    End Sub
End Module

Public Module Forms
    ''' <summary>Form1 shown for partner 1 (or the admin, partner 2), as the sign-in leaves it.</summary>
    Public Function OpenForm1(Optional admin As Boolean = False) As ZenraNo.Form1
        ZenraNo.Module1.sKorisnik = If(admin, "2#Admin#admin#Admin, Beograd", "1#Partner Jedan DOO#partner1#Partner Jedan DOO, Beograd")
        ZenraNo.Module1.bIsAdminOn = admin
        Dim f As New ZenraNo.Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module
