' Builds a payment slip and its QR code for one order, then lets the user print them. Load first
' reads the predefined account, recipient and payment code, copies them into the fields, and calls
' DetaljiNaloga to look up the order given by iNalog for the amount, reference and purpose. The QR
' step runs after both lookups because it reads the values they set. Button1 prints the fields and
' the image through PrintDocument1, and closing the form writes ZIRO2 to tr.txt.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports MessagingToolkit.QRCode.Codec


Public Class frmVirman
    Dim sTekuci As String
    Dim sVelteVik As String
    Dim sSifraPlacanja As String = ""
    Dim sOpis As String = ""
    Public iNalog As Long
    Private Sub frmVirman_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Overwrites tr.txt on every close, and any write error is ignored.
            File.WriteAllText(My.Application.Info.DirectoryPath & "/tr.txt", ZIRO2.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmVirman_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A fixed item size one pixel tall hides the tab headers.
        TabControl1.Appearance = TabAppearance.Normal
        TabControl1.ItemSize = New Size(0, 1)
        TabControl1.SizeMode = TabSizeMode.Fixed
        ' This must run before the fields below copy sTekuci, sVelteVik and sSifraPlacanja.
        LoadPredefinisano()

        ' Takes the fourth '#'-separated part of sKorisnik; this is outside any Try, so a value
        ' with fewer than four parts throws.
        NAZIV_2.Text = sKorisnik.Split("#"c)(3)
        SVRHA_2.Text = "Uplata LPFR"
        PRIMAOC_2.Text = sVelteVik
        SIFRA.Text = sSifraPlacanja
        ZIRO2.Text = sTekuci


        DATUMMESTO.Text = Now.ToShortDateString()
        ' Must come before the QR block, which reads IZNOS, POZIV2_2 and SVRHA_2.Tag set here.
        DetaljiNaloga()
        Try

            ZIRO1.Text = ""

        Catch ex As Exception

        End Try
        For Each c As Control In TabPage1.Controls
            If TypeOf c Is TextBox Then
            End If
        Next

        Try
            Dim bmp As Bitmap
            Dim encoder As New MessagingToolkit.QRCode.Codec.QRCodeEncoder()

            encoder.QRCodeEncodeMode = MessagingToolkit.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
            encoder.QRCodeErrorCorrect = MessagingToolkit.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.M
            encoder.QRCodeVersion = 0
            encoder.QRCodeScale = 2
            ' The fields are joined with '|'. Dashes are removed from the account, and the amount
            ' gets two decimals, no grouping and '.' turned into ','. For example, "1234.50"
            ' becomes "RSD1234,50". If no order row was found, the Tag and reference keep whatever
            ' they held before.
            bmp = encoder.Encode("K:PR|V:01|C:1|R:" & ZIRO2.Text.Replace("-", "") & "|N:" & PRIMAOC_2.Text & "|I:RSD" & FormatNumber(TDV(IZNOS.Text), 2, TriState.False, TriState.False, TriState.False).Replace(".", ",") & "|P:" & NAZIV_2.Text & "|SF:" & sSifraPlacanja & "|S:" & SVRHA_2.Tag & "|RO:97" & POZIV2_2.Text)
            PictureBox1.Image = bmp
            ' The old PNG is deleted before saving, so each load leaves one fresh file; a failure
            ' skips the save silently.
            File.Delete(My.Application.Info.DirectoryPath & "/1q.png")
            bmp.Save(My.Application.Info.DirectoryPath & "/1q.png")
        Catch ex As Exception
        End Try
    End Sub

    Public Sub DetaljiNaloga()
        Dim conn As MySqlConnection
        conn = New MySqlConnection(_MySQLCNN_donca)
        conn.Open()
        Dim ds As New DataSet
        If conn.State = ConnectionState.Open Then

            Dim SelK1 As New MySqlCommand
            With SelK1
                .Connection = conn
                .CommandType = CommandType.Text
                ' The inner joins return rows only when the order has a matching orders_s row and
                ' a device with the same model and serial number.
                .CommandText = "SELECT orders_a.*,devices.licenseperiod,orders_s.orderstatus,orders_s.PNB FROM orders_a INNER join orders_s on orders_a.orderid=orders_s.orderid INNER JOIN devices ON orders_a.model =devices.model AND orders_a.serial_number=devices.serial_number where orders_a.orderid=@orderid"
                .Parameters.AddWithValue("@orderid", iNalog)
            End With
            Dim sda As New MySqlDataAdapter(SelK1)
            sda.Fill(ds, "StrucneSpreme")
            sda.Dispose()
            SelK1.Dispose()
            conn.Close()
            conn.Dispose()
            ' An unknown order leaves the amount, reference and purpose tag untouched.
            If ds.Tables(0).Rows.Count = 0 Then
                Return
            End If
            ' The iznos values of all joined rows are summed and multiplied by 1.2. For example,
            ' items of 100 and 250 give 350 × 1.2 = 420.
            IZNOS.Text = FormatNumber(TDV(1.2 * ds.Tables(0).Compute("Sum(iznos)", "")), -1)
            ' PNB and orderid are read from the first row only.
            POZIV2_2.Text = ds.Tables(0).Rows(0).Item("PNB")
            ' Tag holds the longer purpose text used in the QR code, while Text stays short and
            ' also becomes the window title.
            SVRHA_2.Tag = SVRHA_2.Text & " porudzbina br. " & ds.Tables(0).Rows(0).Item("orderid")
            Me.Text = SVRHA_2.Text
        End If

    End Sub
    Public Sub LoadPredefinisano()
        Dim conn As MySqlConnection
        conn = New MySqlConnection(_MySQLCNN_donca)
        conn.Open()
        Dim ds As New DataSet
        If conn.State = ConnectionState.Open Then
            Dim SelK1 As New MySqlCommand
            With SelK1
                .Connection = conn
                .CommandType = CommandType.Text
                .CommandText = "SELECT * from predefinisano"
            End With
            Dim sda As New MySqlDataAdapter(SelK1)
            sda.Fill(ds, "StrucneSpreme")
            sda.Dispose()
            SelK1.Dispose()
            conn.Close()
            conn.Dispose()
            ' Each row is matched on its Naziv column and its value is taken from the second
            ' column. Unknown names are ignored, and with duplicates the last row wins.
            For Each row As DataRow In ds.Tables(0).Rows
                Select Case row("Naziv")
                    Case "Tekuci"
                        sTekuci = row(1)
                    Case "Naziv"
                        sVelteVik = row(1)
                    Case "SifraPlacanja"
                        sSifraPlacanja = row(1)
                End Select
            Next
        End If
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedTab.Name.ToLower() = "tabpage2" Then
        End If
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Sends Alt+PrintScreen, which puts a window capture on the clipboard; the 40 ms pause
        ' gives it time to finish, though the printing below does not use it.
        SendKeys.SendWait("%{PRTSC}")
        System.Threading.Thread.Sleep(40)
        PrintDialog1.Document = PrintDocument1
        PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings
        PrintDialog1.AllowSomePages = True
        ' The printer settings chosen in the dialog are copied back only when the user confirms
        ' with OK.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Each label is drawn in the small font with its value 20 below, and each pair sits 50
        ' lower than the one before. The eighth pair's label lands at y 360.
        Dim leftMargin As Integer = 20
        Dim yPos As Integer = 10
        Dim smallFont As Font = New Font("Tahoma", 9)
        Dim bigFont As Font = New Font("Tahoma", 12)

        e.Graphics.DrawString(Label3.Text, smallFont, Brushes.Black, leftMargin, yPos)
        e.Graphics.DrawString(NAZIV_2.Text, bigFont, Brushes.Black, leftMargin, yPos + 20)
        yPos = yPos + 50
        e.Graphics.DrawString(Label4.Text, smallFont, Brushes.Black, leftMargin, yPos)
        e.Graphics.DrawString(SVRHA_2.Text, bigFont, Brushes.Black, leftMargin, yPos + 20)
        yPos = yPos + 50
        e.Graphics.DrawString(Label5.Text, smallFont, Brushes.Black, leftMargin, yPos)
        e.Graphics.DrawString(PRIMAOC_2.Text, bigFont, Brushes.Black, leftMargin, yPos + 20)
        yPos = yPos + 50
        e.Graphics.DrawString("iznos", smallFont, Brushes.Black, leftMargin, yPos)
        ' FormatNumber needs IZNOS to hold numeric text, or it throws.
        e.Graphics.DrawString(FormatNumber(IZNOS.Text, -1), bigFont, Brushes.Black, leftMargin, yPos + 20)


        yPos = yPos + 50
        e.Graphics.DrawString(Label10.Text, smallFont, Brushes.Black, leftMargin, yPos)
        e.Graphics.DrawString(ZIRO1.Text, bigFont, Brushes.Black, leftMargin, yPos + 20)
        yPos = yPos + 50
        e.Graphics.DrawString(Label14.Text, smallFont, Brushes.Black, leftMargin, yPos)
        e.Graphics.DrawString(POZIV1_1.Text & " " & POZIV1_2.Text, bigFont, Brushes.Black, leftMargin, yPos + 20)
        yPos = yPos + 50
        e.Graphics.DrawString(Label12.Text, smallFont, Brushes.Black, leftMargin, yPos)
        e.Graphics.DrawString(ZIRO2.Text, bigFont, Brushes.Black, leftMargin, yPos + 20)
        yPos = yPos + 50
        e.Graphics.DrawString(Label15.Text, smallFont, Brushes.Black, leftMargin, yPos)
        e.Graphics.DrawString(POZIV2_1.Text & " " & POZIV2_2.Text, bigFont, Brushes.Black, leftMargin, yPos + 20)


        ' The second column starts at x 500, y 160, beside the text fields.
        yPos = 160
        leftMargin = 500
        ' The image made in Load, if the QR code was made, is drawn at its on-screen size at x 500,
        ' with the caption 10 below.
        If PictureBox1.Image IsNot Nothing Then e.Graphics.DrawImage(PictureBox1.Image, leftMargin, yPos, PictureBox1.Width, PictureBox1.Height)
        Dim stringFormat = New StringFormat()
        stringFormat.Alignment = StringAlignment.Center
        stringFormat.LineAlignment = StringAlignment.Center
        ' The caption goes 10 below the image, centred in a 20-high box as wide as the picture
        ' box.
        yPos = yPos + PictureBox1.Height + 10
        Dim textRectangle = New Rectangle(leftMargin, yPos, PictureBox1.Width, 20)
        e.Graphics.DrawString(Label1.Text, smallFont, Brushes.Black, textRectangle, stringFormat)
    End Sub
End Class
