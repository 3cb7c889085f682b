Imports ZenraNo

''' <summary>The device pages of Form1 for partner 1 (DP150MX period 3, WP50MX period 12).</summary>
Public Class DeviceTests
    Implements IDisposable

    ''' <summary>
    ''' Opened anew by the constructor for each test; AdminChoosesAllPartnersOrOne swaps it for an
    ''' admin instance, which Dispose then closes.
    ''' </summary>
    Private f As Form1
    ''' <summary>
    ''' The opaque colour a row's current licence-period cell is expected to get in the device grid.
    ''' </summary>
    Private ReadOnly current As Color = Color.FromArgb(255, 50, 196, 247)

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts from a fresh schema, the
    ''' seeded partners and devices, and Form1 shown for partner 1.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
        TestDb.Seed()
        f = OpenForm1()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Single throws if the serial is absent or occurs twice, so a test fails here rather than
    ''' checking the wrong row.
    ''' </summary>
    Private Function Row(serial As String) As DataGridViewRow
        Return f.dgvZakupci.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("serial_number").Value = serial)
    End Function

    ''' <summary>
    ''' Setting Value alone raises no content click, so the private handler is called directly with
    ''' that cell's column and row index; value False unticks.
    ''' </summary>
    Private Sub Tick(serial As String, column As String, Optional value As Boolean = True)
        Dim r As DataGridViewRow = Row(serial)
        r.Cells(column).Value = value
        CallPrivate(f, "dgvZakupci_CellContentClick", f.dgvZakupci, New DataGridViewCellEventArgs(f.dgvZakupci.Columns(column).Index, r.Index))
    End Sub

    <Fact>
    Public Sub SummaryCountsDevicesPerModelAndListsPrices()
        ' Keys are panel captions and values their counts: partner 1 has one DP150MX and one
        ' WP50MX, and partner 2's FP700MX must not appear.
        Dim counts = f.FlowLayoutPanel1.Controls.Cast(Of ctrlPanel).ToDictionary(Function(p) p.Label2.Text, Function(p) p.iCnt)
        Assert.Equal(New Dictionary(Of String, Decimal) From {{"DP150MX", 1}, {"WP50MX", 1}}, counts)
        Assert.Equal("MOJI UREDJAJI 2", f.Label8.Text)
        ' One price panel per period, in the order 1, 3, 6 and 12 months.
        Assert.Equal({"EFU LPFR 1 mesec", "EFU LPFR 3 meseca", "EFU LPFR 6 meseci", "EFU LPFR 12 meseci"},
                     f.FlowLayoutPanel2.Controls.Cast(Of ctrlPanel).Select(Function(p) p.Label2.Text))
    End Sub

    <Fact>
    Public Sub DeviceListColoursCurrentPeriodAndEarlyExpiryAndShowsDetailsOfTheEnteredRow()
        ' Shows the device page, so the grid is filled before it is read.
        f.ToolStripButton1.PerformClick()
        Assert.Equal(2, f.dgvZakupci.RowCount)
        ' The seeded periods are 3 for 123456 and 12 for 234567, so those are the cells expected
        ' in the current colour.
        Assert.Equal(current, Row("123456").Cells("3m").Style.BackColor)
        Assert.Equal(current, Row("234567").Cells("12m").Style.BackColor)
        ' 234567, the only seeded device with a details row, is expected red on its expiry cell,
        ' 123456 not.
        Assert.Equal(Color.Red, Row("234567").Cells("licencevalidto").Style.BackColor)
        Assert.NotEqual(Color.Red, Row("123456").Cells("licencevalidto").Style.BackColor)
        ' The row the grid opens on shows its details too.
        Assert.Equal(If(f.dgvZakupci.Rows(0).Cells("serial_number").Value = "234567", "FW 1.2", "/"), f.lblFW.Text)

        ' Moving the current cell refreshes the detail labels: lblSE joins the seeded PIB and SAM
        ' fields with a line break, and lblBON joins 1500 with the seeded timestamp in the current
        ' culture's format.
        f.dgvZakupci.CurrentCell = Row("234567").Cells("serial_number")
        Assert.Equal("101234567" & vbNewLine & "SAM1", f.lblSE.Text)
        Assert.Equal("FW 1.2", f.lblFW.Text)
        Assert.Equal("1500" & vbNewLine & CDate("2026-12-14 10:00:00"), f.lblBON.Text)
        f.dgvZakupci.CurrentCell = Row("123456").Cells("serial_number")
        ' A device with no details row shows "/" for firmware.
        Assert.Equal("/", f.lblFW.Text)
    End Sub

    <Fact>
    Public Sub SearchFiltersTheClickedTextColumn()
        f.ToolStripButton1.PerformClick()
        ' A left click on row 0 of the serial column makes it the search column; the label shows
        ' its header text.
        CallPrivate(f, "dgvZakupci_CellMouseDown", f.dgvZakupci, New DataGridViewCellMouseEventArgs(f.dgvZakupci.Columns("serial_number").Index, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        Assert.Equal("pretraži kolonu 'Serijski broj'", f.lblSearch.Text)
        ' Typing filters by substring: "567" occurs only in 234567, and the count label follows
        ' the visible rows.
        f.txtSearch.Text = "567"
        Assert.True(Row("234567").Visible)
        Assert.False(Row("123456").Visible)
        Assert.Equal("ukupan broj uredjaja 1", f.lblBrojUredjaja.Text)
        ' The row the grid stands on is hidden as well.
        f.dgvZakupci.CurrentCell = Row("234567").Cells("serial_number")
        ' "1234" occurs only in 123456, so 234567 is hidden although it holds the current cell.
        f.txtSearch.Text = "1234"
        Assert.False(Row("234567").Visible)
        Assert.True(Row("123456").Visible)
        Assert.Equal("ukupan broj uredjaja 1", f.lblBrojUredjaja.Text)

        ' A checkbox column is not a search column.
        CallPrivate(f, "dgvZakupci_CellMouseDown", f.dgvZakupci, New DataGridViewCellMouseEventArgs(f.dgvZakupci.Columns("1m").Index, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
        ' The Tag keeps the column name, so clicking the 1m checkbox column leaves serial_number
        ' as the search column.
        Assert.Equal("serial_number", f.lblSearch.Tag)
    End Sub

    <Fact>
    Public Sub TickingAPeriodTotalsItKeepsOnePeriodPerRowAndMovesTheExpiry()
        f.ToolStripButton1.PerformClick()
        ' Form1's private totals: oPanel is expected to sum the ticked prices and xPanel to count
        ' the rows with a ticked period.
        Dim oPanel As ctrlPanel2 = Field(f, "oPanel"), xPanel As ctrlPanel2 = Field(f, "xPanel")
        Tick("123456", "6m")
        Tick("234567", "1m")
        ' DP150MX for 6 months costs 5400 and WP50MX for 1 month 1000; 123456's expiry moves from
        ' 2026-12-31 six months on to 2027-06-30.
        Assert.Equal(5400D + 1000D, oPanel.iCnt)
        Assert.Equal(2D, xPanel.iCnt)
        Assert.Equal(#6/30/2027#, Row("123456").Cells("licencevalidto").Value)

        ' Ticking 12m on the same row unticks 6m, so the total becomes 10200 plus 1000, the count
        ' stays 2, and the expiry goes twelve months past 2026-12-31.
        Tick("123456", "12m")
        Assert.False(Row("123456").Cells("6m").Value)
        Assert.Equal(10200D + 1000D, oPanel.iCnt)
        Assert.Equal(2D, xPanel.iCnt)
        Assert.Equal(#12/31/2027#, Row("123456").Cells("licencevalidto").Value)

        ' Unticking takes the 1000 and one row off the totals.
        Tick("234567", "1m", False)
        Assert.Equal(10200D, oPanel.iCnt)
        Assert.Equal(1D, xPanel.iCnt)
    End Sub

    <Fact>
    Public Sub RenewAllTicksEachCurrentPeriod()
        f.ToolStripButton1.PerformClick()
        ' Button2 ticks each row's seeded period: 3m for DP150MX at 2850 and 12m for WP50MX at
        ' 10200.
        f.Button2.PerformClick()
        Assert.True(Row("123456").Cells("3m").Value)
        Assert.True(Row("234567").Cells("12m").Value)
        ' Each row must end with exactly one of the four period columns ticked.
        Assert.All(f.dgvZakupci.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(1, {"1m", "3m", "6m", "12m"}.Count(Function(c) r.Cells(c).Value)))
        Assert.Equal(2850D + 10200D, CType(Field(f, "oPanel"), ctrlPanel2).iCnt)
        Assert.Equal(2D, CType(Field(f, "xPanel"), ctrlPanel2).iCnt)
    End Sub

    <Fact>
    Public Sub EveryModelGetsThePriceOfEachPeriod()
        ' Keys are "model period": 3 models times 4 periods gives 12 entries; oCeneOpis is keyed
        ' by the month count.
        Dim oCene As SortedList(Of String, Decimal) = Field(f, "oCene")
        Assert.Equal(12, oCene.Count)
        Assert.Equal(2850D, oCene("FP700MX 3"))
        Assert.Equal(10200D, oCene("WP50MX 12"))
        Assert.Equal("EFU LPFR 6 meseci", CType(Field(f, "oCeneOpis"), SortedList(Of Integer, String))(6))
    End Sub
    <Fact>
    Public Sub AddDeviceChecksTheSerialShowsKnownDataAndSaves()
        Dim shown As New List(Of String)
        Dim frm As frmedit = Nothing
        f.ToolStripButton1.PerformClick()
        ' Button4 opens the add dialog; the steps collect the model list, try a bad serial, then a
        ' known one, save, and close with Button1.
        Run(Sub() f.Button4.PerformClick(),
            Function()
                frm = Find(Of frmedit)()
                If frm Is Nothing Then Return False
                ' Column 1 of each model row is the model name shown in the list.
                shown.AddRange(frm.cmbTip.Items.Cast(Of DataRowView).Select(Function(r) CStr(r(1))))
                ' A five-digit serial is refused with the format message the next step answers.
                frm.TextBox1.Text = "12345"
                ' BeginInvoke lets this step return before the click runs, so the message box it
                ' opens is answered by the next step instead of blocking the timer.
                frm.BeginInvoke(New Action(AddressOf frm.cmdSave.PerformClick))
                Return True
            End Function,
            Reply(shown, DialogResult.OK),
            Function()
                frm.cmbTip.Text = "WP50MX"
                frm.TextBox1.Text = "234567"
                ' The seeded name holds a line break and is expected with a space in its place;
                ' Label8 is expected to show the seeded 2026-02-01.
                shown.Add(frm.lblNaziv.Text & "|" & frm.lblPIB.Text & "|" & frm.Label8.Text)
                frm.BeginInvoke(New Action(AddressOf frm.cmdSave.PerformClick))
                Return True
            End Function,
            Reply(shown, DialogResult.OK),
            Function()
                frm.BeginInvoke(New Action(AddressOf frm.Button1.PerformClick))
                Return True
            End Function)
        ' Mono's finalizer fails on a DateTimePicker whose form was left undisposed.
        frm.Dispose()
        Assert.Equal({"DP150MX", "WP50MX", "FP700MX", "Proverite format serijskog broja!",
                      "Prodavnica Jedan Ulica 1, Beograd|101234567|" & #2/1/2026#.ToShortDateString,
                      "Uredjaj WP50MX SN 234567 uspešno dodat!"}, shown)
        ' Saving adds a second devices row for 234567 rather than changing the seeded one, and the
        ' newest row holds period 12.
        Assert.Equal(2L, TestDb.Exec("SELECT COUNT(*) FROM devices WHERE serial_number='234567' AND partnerid=1"))
        Assert.Equal(12, TestDb.Exec("SELECT licenseperiod FROM devices WHERE serial_number='234567' ORDER BY id DESC LIMIT 1"))
    End Sub

    <Fact>
    Public Sub ASerialWithoutLicenceDataTakesNoneFromTheSerialBefore()
        ' Typing 123456 and then 654321 checks that nothing found for the first serial carries
        ' over: 654321 is saved with period 1 and no expiry.
        Dim frm As New frmedit With {.iPartner = 1}
        frm.Show()
        frm.cmbTip.Text = "DP150MX"
        frm.TextBox1.Text = "123456"
        frm.TextBox1.Text = "654321"
        Run(Sub() frm.cmdSave.PerformClick(), Reply(New List(Of String), DialogResult.OK))
        frm.Close()
        frm.Dispose()
        Assert.Equal("1|", TestDb.Exec("SELECT CONCAT(licenseperiod, '|', IFNULL(licencevalidto, '')) FROM devices WHERE serial_number='654321'"))
    End Sub

    <Fact>
    Public Sub LockedModeSavesTheBuyersName()
        ' In mode 1 the typed buyer name is written to the details row of the serial.
        Dim frm As New frmedit With {.iMODE = 1}
        frm.Show()
        frm.cmbTip.Text = "WP50MX"
        frm.TextBox1.Text = "234567"
        frm.TextBox2.Text = "Novi kupac"
        frm.cmdSave.PerformClick()
        frm.Close()
        frm.Dispose()
        Assert.Equal("Novi kupac", TestDb.Exec("SELECT Name FROM details WHERE serial_number='234567'"))
    End Sub

    <Fact>
    Public Sub LicenceStartsOnTheFirstOfTheNextMonth()
        Dim frm As New frmedit
        frm.Show()
        ' A date after the 1st moves the start to the 1st of the next month, across the year end:
        ' 15 Dec 2026 gives 1 Jan 2027, while 1 Mar 2026 stays.
        frm.DateTimePicker1.Value = #12/15/2026#
        Assert.Equal(#1/1/2027#.ToShortDateString, frm.Label8.Text)
        frm.DateTimePicker1.Value = #3/1/2026#
        Assert.Equal(#3/1/2026#.ToShortDateString, frm.Label8.Text)
        frm.Close()
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub RemoveAsksTwiceThenPassivatesTheDevice()
        f.ToolStripButton1.PerformClick()
        f.dgvZakupci.CurrentCell = Row("123456").Cells("serial_number")
        Dim shown As New List(Of String)
        ' Answering No leaves partnerid at 1; Yes, followed by two OK boxes, sets it to 0 and ends
        ' with the confirmation text.
        Run(Sub() f.Button5.PerformClick(), Reply(shown, DialogResult.No))
        Assert.Equal(1L, TestDb.Exec("SELECT partnerid FROM devices WHERE serial_number='123456'"))
        Run(Sub() f.Button5.PerformClick(), Reply(shown, DialogResult.Yes), Reply(shown, DialogResult.OK), Reply(shown, DialogResult.OK))
        Assert.Equal("Uredjaj je pasiviziran!", shown.Last())
        Assert.Equal(0L, TestDb.Exec("SELECT partnerid FROM devices WHERE serial_number='123456'"))
    End Sub

    <Fact>
    Public Sub RefreshReloadsTheShownPage()
        f.ToolStripButton1.PerformClick()
        ' The row inserted straight into the database appears only after ToolStripButton6 reloads,
        ' and the column header text survives the reload.
        TestDb.Exec("INSERT INTO devices (model, serial_number, partnerid, licenseperiod) VALUES ('FP700MX', '456789', 1, 6)")
        f.ToolStripButton6.PerformClick()
        Assert.Equal(3, f.dgvZakupci.RowCount)
        Assert.Equal("Serijski broj", f.dgvZakupci.Columns("serial_number").HeaderText)
    End Sub

    <Fact>
    Public Sub AdminChoosesAllPartnersOrOne()
        f.Close()
        ' The admin list starts with id 0, which shows all three devices; index 1 shows partner
        ' 1's two, and index 2 shows the admin's own 345678.
        f = OpenForm1(admin:=True)
        Assert.Equal({"Svi partneri", "Partner Jedan DOO", "Admin"}, f.tsUsers.ComboBox.Items.Cast(Of DataRowView).Select(Function(r) CStr(r(1))))
        Assert.Equal(3, f.dgvZakupci.RowCount)
        f.tsUsers.ComboBox.SelectedIndex = 1
        Assert.Equal(2, f.dgvZakupci.RowCount)
        f.tsUsers.ComboBox.SelectedIndex = 2
        Assert.Equal("345678", f.dgvZakupci.Rows(0).Cells("serial_number").Value)
    End Sub

    <Fact>
    Public Sub APartnerSeesOnlyItself()
        ' A partner who is not admin gets only its own row in the selector.
        Assert.Equal({"Partner Jedan DOO"}, f.tsUsers.ComboBox.Items.Cast(Of DataRowView).Select(Function(r) CStr(r(1))))
    End Sub
End Class
