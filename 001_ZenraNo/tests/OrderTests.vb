Imports ZenraNo

''' <summary>Create an order, the orders page, device history, payment slip.</summary>
Public Class OrderTests
    Implements IDisposable

    ''' <summary>
    ''' Set by Order or TwoOrders; Dispose closes it only when a test opened one.
    ''' </summary>
    Private f As Form1

    Public Sub New()
        TestDb.Reset()
        TestDb.Seed()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Close()
    End Sub

    ''' <summary>Partner 1 ticks DP150MX 3m (2850) and WP50MX 12m (10200) and clicks "Kreiraj porudžbinu".</summary>
    Private Function Order(answer As DialogResult, ParamArray more() As Func(Of Boolean)) As String()
        f = OpenForm1()
        f.ToolStripButton1.PerformClick()
        For Each dr As DataGridViewRow In f.dgvZakupci.Rows
            ' Ticks 3m on 123456 and 12m on the other row, calling the private click handler
            ' because setting Value raises no click.
            Dim col As String = If(dr.Cells("serial_number").Value = "123456", "3m", "12m")
            dr.Cells(col).Value = True
            CallPrivate(f, "dgvZakupci_CellContentClick", f.dgvZakupci, New DataGridViewCellEventArgs(f.dgvZakupci.Columns(col).Index, dr.Index))
        Next
        ' Lets Form1's timers run until the count panel reads 2, so the order is placed only after
        ' both ticks are counted.
        Settle(Function() CType(Field(f, "xPanel"), ctrlPanel2).Label1.Text = "2")
        Dim shown As String() = Nothing
        ' The first step reads the confirmation's number, total, base and VAT, then presses
        ' cmdSave for Yes or Button1 otherwise; the steps in more answer what follows.
        Run(Sub() f.Button1.PerformClick(),
            New Func(Of Boolean)() {Function()
                                       Dim m As frmMsg = Find(Of frmMsg)()
                                       If m Is Nothing Then Return False
                                       shown = {m.lblBroj.Text, m.lblIznos.Text, m.lblOsnovica.Text, m.lblPDV.Text}
                                       m.BeginInvoke(New Action(AddressOf If(answer = DialogResult.Yes, m.cmdSave, m.Button1).PerformClick))
                                       Return True
                                   End Function}.Concat(more).ToArray())
        Return shown
    End Function

    <Fact>
    Public Sub CreateOrderWritesHeaderPnbAndOneLinePerTickedDeviceAndOpensIt()
        ' The base is 2850 + 10200 = 13050, VAT 20% of it is 2610, and the total is 15660.
        Assert.Equal({"2", FormatNumber(15660), FormatNumber(13050), FormatNumber(2610)}, Order(DialogResult.Yes))
        ' The PNB of order 1 is expected to end with the order id followed by L1 for partner 1.
        Assert.Equal("1|u radu|541L1", TestDb.Exec("SELECT CONCAT(partnerid, '|', orderstatus, '|', PNB) FROM orders_s WHERE orderid=1"))
        Assert.Equal("DP150MX 123456 3 2850.00,WP50MX 234567 12 10200.00",
                     TestDb.Exec("SELECT GROUP_CONCAT(CONCAT_WS(' ', model, serial_number, Period, Iznos) ORDER BY model) FROM orders_a WHERE orderid=1"))
        ' After saving, the orders page is shown with the new order as its only row.
        Assert.Same(f.TabPage3, f.TabControl1.SelectedTab)
        Assert.Equal(1, f.dgvMasterPorudzbine.RowCount)
        Assert.Equal(FormatNumber(15660), f.lblIznos.Text)
    End Sub

    <Fact>
    Public Sub OrderIdsPast16BitsKeepTheirLinesAndAFailedHeaderStopsTheOrder()
        ' Ids from 40000 on exceed 16 bits; both lines must still carry the header's id, as must
        ' the end of the PNB.
        TestDb.Exec("ALTER TABLE orders_s AUTO_INCREMENT = 40000")
        Order(DialogResult.Yes)
        Assert.EndsWith("40000L1", TestDb.Exec("SELECT PNB FROM orders_s WHERE orderid=40000"))
        Assert.Equal(2L, TestDb.Exec("SELECT COUNT(*) FROM orders_a WHERE orderid=40000"))

        f.Close()
        ' Without this stored procedure the header cannot be written: one message, and the line
        ' count stays at the first order's 2.
        TestDb.Exec("DROP PROCEDURE usp_sintetika_edit")
        Dim shown As New List(Of String)
        Order(DialogResult.Yes, Reply(shown, DialogResult.OK))
        Assert.Equal({"Porudzbina nije kreirana!"}, shown)
        Assert.Equal(2L, TestDb.Exec("SELECT COUNT(*) FROM orders_a"))
    End Sub

    <Fact>
    Public Sub DecliningTheConfirmationOrTickingNothingWritesNothing()
        ' No presses Button1 in the confirmation, and no header is written.
        Order(DialogResult.No)
        Assert.Equal(0L, TestDb.Exec("SELECT COUNT(*) FROM orders_s"))

        f.Close()
        f = OpenForm1()
        f.ToolStripButton1.PerformClick()
        Dim shown As New List(Of String)
        ' With nothing ticked, Button1 shows only the message.
        Run(Sub() f.Button1.PerformClick(), Reply(shown, DialogResult.OK))
        Assert.Equal({"Morate dodati bar jedan uredjaj!"}, shown)
        Assert.Equal(0L, TestDb.Exec("SELECT COUNT(*) FROM orders_s"))
    End Sub

    ''' <summary>Order 1: DP150MX 123456 3m; order 2: DP150MX 123456 1m and WP50MX 234567 12m, both partner 1.</summary>
    Private Sub TwoOrders()
        ' Order 1 lines total 2850; order 2 lines total 1000 + 10200 = 11200.
        TestDb.Exec("INSERT INTO orders_s (partnerid, orderdatetime, orderstatus, PNB) VALUES (1, '2026-11-02 10:00', 'placeno', '431L1'), (1, '2026-12-01 10:00', 'u radu', '182L1');" &
                    "INSERT INTO orders_a VALUES (1, 'DP150MX', '123456', 3, 2850), (2, 'DP150MX', '123456', 1, 1000), (2, 'WP50MX', '234567', 12, 10200)")
        f = OpenForm1()
        f.ToolStripButton2.PerformClick()
    End Sub

    <Fact>
    Public Sub OrdersPageShowsTheSelectedOrdersItemsStatusAndTotal()
        TwoOrders()
        ' Orders are listed newest first, each labelled with its id and date as dd.MM.yyyy.
        Assert.Equal({"2 od 01.12.2026", "1 od 02.11.2026"}, f.dgvMasterPorudzbine.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("racun").Value)))
        Assert.Equal(2, f.dgvPorudzbine.RowCount)
        Assert.Equal("u radu", f.lblStatus.Text)
        ' The total includes 20% VAT: 11200 × 1.2 = 13440.
        Assert.Equal(FormatNumber(13440), f.lblIznos.Text)
        Assert.Equal("2", f.lblStavki.Text)
        Dim item As DataGridViewRow = f.dgvPorudzbine.Rows(0)
        ' Item rows show the serial as a button and the periods as checkboxes ticked by the line's
        ' period, with 123456's seeded period 3 coloured.
        Assert.IsType(Of DataGridViewButtonCell)(item.Cells("serial_number"))
        Assert.IsType(Of DataGridViewCheckBoxCell)(item.Cells("1m"))
        Assert.True(item.Cells("1m").Value)
        Assert.Equal(Color.FromArgb(255, 50, 196, 247), item.Cells("3m").Style.BackColor)

        f.dgvMasterPorudzbine.CurrentCell = f.dgvMasterPorudzbine.Rows(1).Cells(1)
        Assert.Equal(1, f.dgvPorudzbine.RowCount)
        Assert.Equal("placeno", f.lblStatus.Text)
        ' Order 1: 2850 × 1.2 = 3420.
        Assert.Equal(FormatNumber(3420), f.lblIznos.Text)

        ' RowEnter as Windows raises it, while the row left is still the selected one.
        CallPrivate(f, "dgvMasterPorudzbine_RowEnter", f.dgvMasterPorudzbine, New DataGridViewCellEventArgs(1, 0))
        ' Entering row 0 while row 1 is still selected must show row 0's order, status "u radu".
        Assert.Equal("u radu", f.lblStatus.Text)
    End Sub

    <Fact>
    Public Sub ClickingAnItemListsEveryOrderLineOfThatDevice()
        TwoOrders()
        Dim lines As Integer = 0, title As String = ""
        ' 123456 has one line in each of the two orders, so its history shows 2 rows.
        f.dgvPorudzbine.CurrentCell = f.dgvPorudzbine.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("model").Value = "DP150MX").Cells(1)
        Run(Sub() CallPrivate(f, "dgvPorudzbine_CellClick", f.dgvPorudzbine, New DataGridViewCellEventArgs(1, f.dgvPorudzbine.CurrentRow.Index)),
            Function()
                Dim d As frmDetaljiIstorija = Find(Of frmDetaljiIstorija)()
                If d Is Nothing Then Return False
                lines = d.dgvDetails.RowCount
                title = d.Text
                d.Close()
                Return True
            End Function)
        Assert.Equal(2, lines)
        Assert.EndsWith("DP150MX 123456", title)
    End Sub

    ''' <summary>The text of a QR code image, read at eight times its size.</summary>
    Private Shared Function Decode(img As Image) As String
        ' Nearest-neighbour enlargement: pixel (x, y) of big takes source pixel (x \ 8, y \ 8), so
        ' module edges stay sharp.
        Dim src As New Bitmap(img), big As New Bitmap(img.Width * 8, img.Height * 8)
        For x As Integer = 0 To big.Width - 1
            For y As Integer = 0 To big.Height - 1
                big.SetPixel(x, y, src.GetPixel(x \ 8, y \ 8))
            Next
        Next
        Dim r As ZXing.Result = New ZXing.BarcodeReader().Decode(big)
        ' Returns Nothing when no code is found, so the assertion fails instead of throwing.
        Return If(r Is Nothing, Nothing, r.Text)
    End Function

    <Fact>
    Public Sub PaymentSlipShowsTheOrderAndItsQrCode()
        TwoOrders()
        Dim dir As String = Nothing
        Dim fields As String() = Nothing
        Dim qr As String = Nothing
        Run(Sub() f.Button3.PerformClick(),
            Function()
                Dim v As frmVirman = Find(Of frmVirman)()
                If v Is Nothing Then Return False
                fields = {v.NAZIV_2.Text, v.PRIMAOC_2.Text, v.ZIRO2.Text, v.SIFRA.Text, v.IZNOS.Text, v.POZIV2_2.Text}
                qr = Decode(v.PictureBox1.Image)
                dir = ZenraNo.My.MyProject.Application.Info.DirectoryPath
                v.Close()
                Return True
            End Function)
        ' The slip shows the payer line, recipient, account, code 221, order 2's total 13440 and
        ' its PNB 182L1.
        Assert.Equal({"Partner Jedan DOO, Beograd", "Naziv primaoca, Adresa, Mesto", "160-0000000000000-00", "221", FormatNumber(13440), "182L1"}, fields)
        ' The QR text has the account without dashes, the amount as RSD13440,00, and reference 97
        ' followed by the PNB.
        Assert.Equal("K:PR|V:01|C:1|R:160000000000000000|N:Naziv primaoca, Adresa, Mesto|I:RSD13440,00|P:Partner Jedan DOO, Beograd|SF:221|S:Uplata LPFR porudzbina br. 2|RO:97182L1", qr)
        ' The slip also writes the QR image 1q.png and the account text tr.txt to the program
        ' folder; both must match what the window shows.
        Assert.Equal(qr, Decode(New Bitmap(IO.Path.Combine(dir, "1q.png"))))
        Assert.Equal("160-0000000000000-00", IO.File.ReadAllText(IO.Path.Combine(dir, "tr.txt")))
    End Sub

    <Fact>
    Public Sub PrintingTheSlipSendsItToThePrinter()
        TwoOrders()
        ' Any PDF written from one second before the click counts, which allows for timestamp
        ' rounding.
        Dim before As Date = Now
        Dim v As frmVirman = Nothing
        Run(Sub() f.Button3.PerformClick(),
            Function()
                v = Find(Of frmVirman)()
                If v Is Nothing Then Return False
                v.BeginInvoke(New Action(AddressOf v.Button1.PerformClick))
                Return True
            End Function,
            Function()
                ' The print dialog is found by its type name and accepted with OK.
                Dim d As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm")
                If d Is Nothing Then Return False
                d.DialogResult = DialogResult.OK
                Return True
            End Function,
            Function()
                v.Close()
                Return True
            End Function)
        ' The default printer is the CUPS PDF printer (README), which writes to ~/PDF.
        Dim pdfs As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        ' Waits up to twenty seconds for the printer to write the file.
        Settle(Function() IO.Directory.Exists(pdfs) AndAlso IO.Directory.GetFiles(pdfs, "*.pdf").Any(Function(p) IO.File.GetLastWriteTime(p) >= before.AddSeconds(-1)))
    End Sub
End Class
