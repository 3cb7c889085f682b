' Lets a partner, or an administrator viewing every partner, review licensed devices from MySQL,
' tick a renewal period per device and turn the ticks into an order. GetCene builds the oCene
' price table keyed by model and months. GetKase and firstTabInt load the device grid and the
' per-model counts that flow1 draws. Each tick reprices all rows and sends oPanel and xPanel only
' the change from the dOldSum and iOldKorisnika baselines. Button1_Click writes the order header
' through inSintetika, stores its payment reference and inserts the items, after which
' CreatePorudzbineDS and LoadMojePorudzbine show the orders on TabPage3.
Imports MySql.Data.MySqlClient

Public Class Form1

    Dim DT_C As New DataTable
    ''' <summary>
    ''' Maps grid field names to their Serbian headers; firstTabInt clears and refills it on every
    ''' reload.
    ''' </summary>
    Dim oColMapping As New SortedDictionary(Of String, String)
    ''' <summary>
    ''' Net price per renewal, keyed as model, a space and the months, e.g. "X 3" for a three-month
    ''' renewal of model X; built by GetCene and read whenever ticks are priced.
    ''' </summary>
    Dim oCene As New SortedList(Of String, Decimal)
    ''' <summary>
    ''' Renewal length in months mapped to the name of the product it was parsed from.
    ''' </summary>
    Dim oCeneOpis As New SortedList(Of Integer, String)
    ''' <summary>
    ''' Dashboard panel that the Recalc calls feed with order amounts and amount differences.
    ''' </summary>
    Dim oPanel As ctrlPanel2
    ''' <summary>
    ''' Dashboard panel that receives device counts and count differences, placed to the right of
    ''' oPanel.
    ''' </summary>
    Dim xPanel As ctrlPanel2
    Dim cmbPorudzbine As ComboBox
    ''' <summary>
    ''' Device count per model in sorted key order, drawn by flow1 and rebuilt on every GetKase
    ''' call.
    ''' </summary>
    Dim oDevices As New SortedList(Of String, Integer)

    ''' <summary>
    ''' All products with a nonzero price from the last GetCene, listed by flow2.
    ''' </summary>
    Dim gCene As DataTable
    Dim TableLayout2 As New TableLayoutPanel
    ''' <summary>
    ''' Shown modally on its own thread while Form1_Load runs, then hidden at the end of loading.
    ''' </summary>
    Dim oSplash As New SplashScreen1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Creates the amount panel at the top left of Panel1; it must run before InitPanel2, which
    ''' positions its panel from this panel's width.
    ''' </summary>
    Public Sub InitPanel()
        Dim p As New ctrlPanel2()
        p.iCnt = 0
        p.iTip = 1

        p.Location = New Point(0, 0)
        Panel1.Controls.Add(p)

        oPanel = p

    End Sub

    ''' <summary>
    ''' Creates the device-count panel 5 pixels to the right of oPanel, so oPanel must already
    ''' exist.
    ''' </summary>
    Public Sub InitPanel2()
        Dim p As New ctrlPanel2()
        p.iCnt = 0
        p.iTip = 2

        p.Location = New Point(oPanel.Width() + 5, 0)
        p.Label2.Text = "Uredjaja"
        Panel1.Controls.Add(p)

        xPanel = p

    End Sub

    ''' <summary>
    ''' Counts devices per model over the whole devices table, one row per model from GROUP BY. Add
    ''' throws on a model already present, so it relies on GetKase having cleared oDevices first.
    ''' </summary>
    Public Sub AdminDevices()
        Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
        dbConn.Open()
        Dim ds As New DataSet

        If dbConn.State = ConnectionState.Open Then
            Dim dbCmd As New MySqlCommand
            With dbCmd
                .Connection = dbConn
                .CommandType = CommandType.Text
                .CommandText = "SELECT model, COUNT(id) AS broj FROM devices GROUP BY model"
            End With
            Dim dbAdapter As New MySqlDataAdapter(dbCmd)
            dbAdapter.Fill(ds, "StrucneSpreme")

            dbAdapter.Dispose()
            dbCmd.Dispose()

            dbConn.Close()
        End If

        For Each dr As DataRow In ds.Tables(0).Rows
            oDevices.Add(dr("model"), dr("broj"))
        Next

    End Sub


    ''' <summary>
    ''' Loads device rows for the partner picked in tsUsers, or all rows whose partnerid is not -1
    ''' when the picked id is 0, rebuilds oDevices and redraws the model counts. For a partner the
    ''' counts come from the returned rows; for id 0 AdminDevices counts the whole table.
    ''' </summary>
    Public Function GetKase() As DataTable

        Dim sSQL As String = " WHERE partnerid=@partnerid"

        ' The @partnerid parameter is still added below, but the admin filter does not reference
        ' it.
        If tsUsers.SelectedItem(0) = 0 Then
            sSQL = " WHERE partnerid<>-1"
        End If

        Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
        dbConn.Open()
        Dim ds As New DataSet

        If dbConn.State = ConnectionState.Open Then

            Dim dbCmd As New MySqlCommand
            With dbCmd
                .Connection = dbConn
                .CommandType = CommandType.Text

                ' ROK keeps the unedited licencevalidto so dgvZakupci_CellContentClick can
                ' recompute the shown expiry from it on every tick. The left outer join keeps
                ' devices with no details row, leaving License_date and PIB null for them.
                .CommandText = "SELECT devices.*, date(DATE_ADD(devices.licencevalidto ,INTERVAL devices.licenseperiod MONTH))  as EEEE,Date(details.License_date) as License_date, " &
                " trim(details.Tax_number) as PIB, splitMe(details.name) as name,devices.licencevalidto as ROK FROM devices left outer JOIN details ON devices.model=details.Model AND devices.serial_number=details.Serial_number" & sSQL
                .Parameters.AddWithValue("@partnerid", tsUsers.SelectedItem(0))

            End With
            Dim dbAdapter As New MySqlDataAdapter(dbCmd)
            dbAdapter.Fill(ds, "StrucneSpreme")

            dbAdapter.Dispose()
            dbCmd.Dispose()

            dbConn.Close()
        End If

        ' Cleared before either branch refills it, so counts never carry over from the previous
        ' partner.
        oDevices.Clear()

        If tsUsers.SelectedItem(0) = 0 Then
            AdminDevices()

        Else
            For Each dr As DataRow In ds.Tables(0).Rows
                If oDevices.ContainsKey(dr("model")) Then
                    oDevices(dr("model")) += 1
                Else
                    oDevices.Add(dr("model"), 1)
                End If
            Next
        End If

        tsDatetIme.Text = "poslednja provera: " & Now.ToString("dd.MM.yyyy HH:mm:ss")
        ' Runs here because oDevices has just been rebuilt.
        flow1()


        Return ds.Tables(0)

    End Function

    ''' <summary>
    ''' Rebuilds FlowLayoutPanel1 with one ctrlPanel per model in oDevices and writes the total
    ''' device count after Label8's tag text.
    ''' </summary>
    Public Sub flow1()

        Dim inRow As Integer = 0

        FlowLayoutPanel1.Controls.Clear()
        Dim ukupnoUredjaja As Integer = 0

        For Each kasa In oDevices.Keys
            Dim p As New ctrlPanel
            p.iTip = 5
            p.Label1.Text = oDevices(kasa)
            p.Label2.Text = kasa

            Dim iSim As Integer = 0

            ' Only the all-partners view passes a nonzero second value to Recalc: one per 50
            ' devices, with CInt rounding halves to even, so 120 gives 2, 125 (2.5) also gives 2
            ' and 175 (3.5) gives 4.
            If tsUsers.SelectedItem(0) = 0 Then
                iSim = CInt(oDevices(kasa) / 50)
            End If

            p.Location = New Point(0, inRow * (p.Height + 5))

            inRow += 1
            p.Dock = DockStyle.Top

            FlowLayoutPanel1.Controls.Add(p)
            p.Recalc(oDevices(kasa), iSim)
            ukupnoUredjaja += oDevices(kasa)

        Next

        ' No decimals and with digit grouping, e.g. 12345 shows as 12,345 under an English
        ' culture.
        Label8.Text = Label8.Tag & " " & FormatNumber(ukupnoUredjaja, 0, TriState.False, TriState.False, TriState.True)

    End Sub

    Public Sub GetUsers()
        Exit Sub


    End Sub

    ''' <summary>
    ''' Reloads every priced product into gCene and turns each product whose name starts with "EFU
    ''' LPFR" into one oCene entry per model from CreateModelsDS, then redraws the price list
    ''' through flow2.
    ''' </summary>
    Public Sub GetCene()
        Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
        dbConn.Open()
        Dim ds As New DataSet

        If dbConn.State = ConnectionState.Open Then

            Dim dbCmd As New MySqlCommand
            With dbCmd
                .Connection = dbConn
                .CommandType = CommandType.Text

                .CommandText = "SELECT * FROM products where productprice<>0 order by productid"

            End With
            Dim dbAdapter As New MySqlDataAdapter(dbCmd)
            dbAdapter.Fill(ds, "StrucneSpreme")

            dbAdapter.Dispose()
            dbCmd.Dispose()

            dbConn.Close()
        End If

        oCene.Clear()
        oCeneOpis.Clear()

        gCene = ds.Tables(0)

        ' Column 1 of this table supplies the model part of every price key; it must equal the
        ' model values in the device grid for the lookups in Button1_Click, Button2_Click and
        ' dgvZakupci_CellContentClick to find a price.
        Dim dtModels As DataTable = CreateModelsDS.Tables(0)

        For Each dr As DataRow In ds.Tables(0).Rows

            If dr("productname").ToString.StartsWith("EFU LPFR") Then
                ' Strips the prefix and the month word, e.g. "EFU LPFR 3 meseca" leaves "3" and
                ' idx becomes 3; CInt throws if anything else is left in the name.
                Dim sOpis As String = dr("productname").ToString.Replace("EFU LPFR", "").Replace("meseci", "").Replace("meseca", "").Replace("mesec", "").Trim

                Dim idx As Integer = CInt(sOpis)

                For Each drM As DataRow In dtModels.Rows
                    ' Add throws on a duplicate key, so two products that reduce to the same month
                    ' count cannot both load.
                    oCene.Add(drM(1) & " " & idx, CDec(dr("productprice")))
                Next

                oCeneOpis.Add(idx, dr("productname"))
            End If
            tsDatetIme.Text = "poslednja provera: " & Now.ToString("dd.MM.yyyy HH:mm:ss")
        Next

        flow2()

    End Sub

    ''' <summary>
    ''' Lists every row of gCene, not only the renewal products, as a ctrlPanel with its name and
    ''' price; gCene must already have been set by GetCene.
    ''' </summary>
    Public Sub flow2()


        FlowLayoutPanel2.Controls.Clear()

        Dim iRowIndex As Integer = 0

        For Each dr As DataRow In gCene.Rows

            Dim p As New ctrlPanel
            p.iTip = 6
            p.Label2.Text = dr("productname")
            p.Label1.Text = dr("productprice")

            p.Location = New Point(0, iRowIndex * (p.Height + 5))
            iRowIndex += 1

            p.Dock = DockStyle.Top
            FlowLayoutPanel2.Controls.Add(p)
            ' The second argument is a tenth of the price, e.g. 450 gives 45.
            p.Recalc(dr("productprice"), dr("productprice") / 10)
        Next

    End Sub

    ''' <summary>
    ''' Binds dgvZakupci to a fresh GetKase result with four Boolean period columns and sets
    ''' headers, visibility and formats by column position.
    ''' </summary>
    Public Sub firstTabInt()
        dgvZakupci.SuspendLayout()

        Dim dtTMP As DataTable = GetKase()

        ' Added after the query columns, which places them at 8 + ipom onward where every tick and
        ' price loop looks; the digits in the names 1m to 12m are read back from the headers as
        ' months.
        dtTMP.Columns.Add("1m", GetType(Boolean))
        dtTMP.Columns.Add("3m", GetType(Boolean))
        dtTMP.Columns.Add("6m", GetType(Boolean))
        dtTMP.Columns.Add("12m", GetType(Boolean))

        ' Set to False rather than left null, since the loops test each cell's value directly as a
        ' Boolean.
        For Each dr As DataRow In dtTMP.Rows
            dr.Item("1m") = False
            dr.Item("3m") = False
            dr.Item("6m") = False
            dr.Item("12m") = False
        Next

        ' Clearing the source first makes the grid rebuild its columns from the new table.
        dgvZakupci.DataSource = Nothing
        dgvZakupci.DataSource = dtTMP

        dgvZakupci.Columns(0).Visible = False

        dgvZakupci.Columns(2).HeaderText = "Serijski broj"
        dgvZakupci.Columns(4).HeaderText = "Lic. period(meseci)"
        dgvZakupci.Columns(5).HeaderText = "Datum početka licence"
        dgvZakupci.Columns(6).HeaderText = "Zahtevani datum isticanja licence"
        dgvZakupci.Columns(7).Visible = False
        dgvZakupci.Columns(8).HeaderText = "Datum isticanja licence"
        dgvZakupci.Columns(10).HeaderText = "Naziv i adresa"

        dgvZakupci.Columns("ROK").Visible = False

        ' Shows the expiry column, index 8, as the fourth column on screen.
        dgvZakupci.Columns(8).DisplayIndex = 3
        dgvZakupci.Columns(3).Visible = False

        dgvZakupci.Columns("name").ReadOnly = True
        dgvZakupci.Columns("licenseperiod").ReadOnly = True

        oColMapping.Clear()
        oColMapping.Add("Name", "Naziv i adresa")
        oColMapping.Add("SN", "Serijski broj")
        oColMapping.Add("licensvalidto", "Datum isticanja licence")
        oColMapping.Add("licensvalidfrom", "Datum početka licence")
        oColMapping.Add("PIB", "PIB")
        oColMapping.Add("model", "model")

        ' White is also the colour dgvZakupci_CellMouseDown restores when the search column moves.
        For i As Integer = 0 To 5
            dgvZakupci.Columns(i).DefaultCellStyle.BackColor = Color.White
        Next

        dgvZakupci.Columns(5).DefaultCellStyle.Format = "dd.MM.yyyy"
        dgvZakupci.Columns(6).DefaultCellStyle.Format = "d"

        ' Grey marks the column the search box filters; lblSearch.Tag holds that column's name.
        dgvZakupci.Columns("name").DefaultCellStyle.BackColor = Color.Gainsboro
        dgvZakupci.Columns("name").DefaultCellStyle.SelectionForeColor = Color.Black

        lblSearch.Tag = "name"
        lblSearch.Text = "pretraži kolonu 'Naziv i adresa'"

        lblBrojUredjaja.Text = lblBrojUredjaja.Tag & " " & dgvZakupci.RowCount

        dgvZakupci.ResumeLayout()

        Try

        Catch ex As Exception

        End Try

    End Sub

    Public Sub ShowSplash()

        oSplash.ShowDialog()

    End Sub


    ''' <summary>
    ''' iOldKorisnika and dOldSum hold the device count and amount from the last pricing pass;
    ''' Button2_Click and dgvZakupci_CellContentClick report only the change from them, and every
    ''' reload path resets them to zero.
    ''' </summary>
    Dim iOldKorisnika As Integer = 0
    Dim iNewKorisnika As Integer = 0

    Dim dOldSum As Decimal = 0
    Dim dNewSum As Decimal = 0


    ''' <summary>
    ''' Shows the splash on a separate thread, loads users, prices, orders and devices, and only
    ''' then attaches the user-change handler and maximizes the form.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off the cross-thread check for all controls, so oSplash, whose dialog runs on the
        ' thread started below, can be hidden from this thread at the end of loading.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

        Dim trd As New Threading.Thread(AddressOf ShowSplash)
        trd.Start()

        InitializeComboUsers(tsUsers.ComboBox, "")

        ' Items are rows whose field 0 is the partner id and field 1 the display text; the first
        ' row is picked.
        tsUsers.ComboBox.SelectedValue = tsUsers.ComboBox.Items(0)(0)
        tsUsers.ComboBox.Text = tsUsers.ComboBox.Items(0)(1)
        tsUsers.Text = tsUsers.ComboBox.Text
        ' sKorisnik holds the partner id and the user name separated by #; part 1 is shown here
        ' and part 0 is sent as @partnerid and @P_ID elsewhere.
        tsKorisnik.Text = sKorisnik.Split("#")(1)
        TabControl1.Appearance = TabAppearance.Normal
        ' A one-pixel fixed tab size hides the tab strip, so tabs change only from code and the
        ' toolbar buttons.
        TabControl1.ItemSize = New Size(0, 1)
        TabControl1.SizeMode = TabSizeMode.Fixed

        InitPanel()
        InitPanel2()

        ' Prices load before the device grid so that ticks can be priced as soon as it appears.
        GetCene()
        GetUsers()

        TabControl1.SelectedTab = TabPage3
        CreatePorudzbineDS()


        TabControl1.SelectedTab = TabPage2
        firstTabInt()
        ResizeCols2(dgvZakupci)

        ' Fixes the four period columns at 40 pixels after ResizeCols2 and gives the name column
        ' the remaining width.
        For i As Integer = 8 + ipom To 8 + ipom + 3
            dgvZakupci.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            dgvZakupci.Columns(i).Width = 40
        Next
        dgvZakupci.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' Selecting TabPage1 fires TabControl1_SelectedIndexChanged, which redraws both dashboard
        ' lists.
        TabControl1.SelectedTab = TabPage1

        LoadMojePorudzbine()

        ' Attached by hand only now, so the selection made above does not trigger a reload while
        ' the form is still loading.
        AddHandler tsUsers.SelectedIndexChanged, AddressOf tsUsers_SelectedIndexChanged

        oSplash.Hide()
        Me.WindowState = FormWindowState.Maximized


    End Sub

    Private Sub dgvZakupci_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs)

        For i As Integer = 1 To 4
        Next

    End Sub

    Private Sub dgvZakupci_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvZakupci.CellClick



    End Sub

    ''' <summary>
    ''' Offset of the first period column from index 8; with 4, columns 12 to 15 are 1m, 3m, 6m and
    ''' 12m.
    ''' </summary>
    Dim ipom As Integer = 4

    Private Sub dgvZakupci_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvZakupci.CellEndEdit


    End Sub

    ''' <summary>
    ''' Refreshes whichever tab is showing.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        If Me.TabControl1.SelectedTab Is Me.TabPage1 Then
            ' flow1 redraws from the existing oDevices without querying; GetCene reloads the
            ' prices and redraws them through flow2.
            flow1()
            GetCene()
        End If

        If Me.TabControl1.SelectedTab Is Me.TabPage2 Then
            ' The reload brings every row back unticked, so both panels and both baselines are
            ' reset to zero to match.
            firstTabInt()
            ResizeCols2(dgvZakupci)
            For i As Integer = 8 + ipom To 8 + ipom + 3
                dgvZakupci.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
                dgvZakupci.Columns(i).Width = 40
            Next

            dgvZakupci.Columns("name").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


            oPanel.Label1.Text = 0
            oPanel.iCnt = 0
            oPanel.Recalc(0, 20)
            xPanel.Label1.Text = 0
            xPanel.iCnt = 0
            xPanel.Recalc(0, 10)


            dOldSum = 0
            iOldKorisnika = 0

        End If

        If Me.TabControl1.SelectedTab Is Me.TabPage3 Then
            CreatePorudzbineDS()
            LoadMojePorudzbine()
        End If
    End Sub

    Private Sub dgvZakupci_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs)

        BackgroundWorker1.RunWorkerAsync()

    End Sub

    Private Sub dgvZakupci_DataBindingComplete(sender As Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs)

    End Sub

    ''' <summary>
    ''' After each bind, colours the checkbox cell of each device's current licence period and
    ''' paints licencevalidto red when it is earlier than the License_date from details.
    ''' </summary>
    Private Sub dgvZakupci_DataBindingComplete1(sender As Object, e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvZakupci.DataBindingComplete
        dgvZakupci.SuspendLayout()

        Try


            For Each dr As DataGridViewRow In dgvZakupci.Rows
                Try
                    ' For licenseperiod 6 the cell at 8 + 4 + 2 = 14, the 6m column, is the one
                    ' coloured.
                    Dim iCol As Integer = 8 + ipom

                    ' The device's current licence period picks which checkbox cell is coloured.
                    ' Button2 later reads that colour back as the marker for renewing at the
                    ' current period. Other periods set iCol to -1 and nothing is coloured.
                    Select Case dr.Cells("licenseperiod").Value.ToString
                        Case "1"
                            iCol = iCol + 0
                        Case "3"
                            iCol = iCol + 1
                        Case "6"
                            iCol = iCol + 2
                        Case "12"
                            iCol = iCol + 3
                        Case Else
                            iCol = -1
                    End Select

                    If iCol > 0 Then
                        ' Button2_Click compares cells against this exact ARGB value, so both must
                        ' change together.
                        dr.Cells(iCol).Style.BackColor = Color.FromArgb(255, 50, 196, 247)
                    End If
                Catch ex As Exception

                End Try

                ' Both values must parse as dates; a null License_date from the left join becomes
                ' an empty string and skips the check. The inner Try does not cover this block, so
                ' a failure here ends the row loop through the outer Catch.
                If IsDate(dr.Cells("licencevalidto").Value) And IsDate(dr.Cells("License_date").Value.ToString) Then
                    If CDate(dr.Cells("licencevalidto").Value) < CDate(dr.Cells("License_date").Value.ToString) Then
                        dr.Cells("licencevalidto").Style.ForeColor = Color.White
                        dr.Cells("licencevalidto").Style.BackColor = Color.Red
                    End If
                End If
            Next

            For i As Integer = 8 + ipom To 8 + ipom + 3
                dgvZakupci.Columns(i).DefaultCellStyle.SelectionBackColor = Color.Transparent
            Next
        Catch ex As Exception

        End Try

        dgvZakupci.ResumeLayout()

        ' RowCount includes rows hidden by the search filter.
        lblUredjaja.Text = dgvZakupci.RowCount


    End Sub

    ''' <summary>
    ''' Shows the details row for the entered device: tax number and SAM, FW, and BON with the last
    ''' connection time, or slash placeholders when details has no such row. Any failure is
    ''' swallowed and the labels keep whatever they already show.
    ''' </summary>
    Private Sub dgvZakupci_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvZakupci.RowEnter

        Try

            Dim sModel As String = "DP150MX"

            If dgvZakupci.Rows(e.RowIndex).Cells("model").Value.ToString.StartsWith("WP") Then
                sModel = "WP50MX"
            ElseIf dgvZakupci.Rows(e.RowIndex).Cells("model").Value.ToString.StartsWith("DP") Then
                sModel = sModel
            Else
                sModel = "FP700MX"
            End If

            Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
            dbConn.Open()
            Dim ds As New DataSet

            If dbConn.State = ConnectionState.Open Then
                Dim dbCmd As New MySqlCommand
                With dbCmd
                    .Connection = dbConn
                    .CommandType = CommandType.Text
                    .CommandText = "SELECT * from details where serial_number=@serial_number and model=@model"
                    .Parameters.AddWithValue("@serial_number", dgvZakupci.Rows(e.RowIndex).Cells("serial_number").Value)
                    .Parameters.AddWithValue("@model", dgvZakupci.Rows(e.RowIndex).Cells("model").Value)
                End With
                Dim dbAdapter As New MySqlDataAdapter(dbCmd)
                dbAdapter.Fill(ds, "StrucneSpreme")

                dbAdapter.Dispose()
                dbCmd.Dispose()

                dbConn.Close()
                dbConn.Dispose()
            End If

            If ds.Tables(0).Rows.Count = 0 Then
                lblSE.Text = "/" & vbNewLine & "/"

                lblFW.Text = "/"

                lblBON.Text = "/" & vbNewLine & "/"
            Else
                lblSE.Text = ds.Tables(0)(0)("TAX_number") & vbNewLine & ds.Tables(0)(0)("SAM")

                lblFW.Text = ds.Tables(0)(0)("FW")

                ' A null Last_connection_time makes CDate throw before lblBON is assigned, leaving
                ' lblSE and lblFW updated and lblBON unchanged.
                lblBON.Text = ds.Tables(0)(0)("BON") & vbNewLine & CDate(ds.Tables(0)(0)("Last_connection_time").ToString)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TabPage2_GotFocus(sender As Object, e As EventArgs) Handles TabPage2.GotFocus

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        Timer1.Stop()
    End Sub


    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Exit Sub


    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        TabControl1.SelectedTab = TabPage2
    End Sub

    ''' <summary>
    ''' Turns the ticked periods into an order: confirms through frmMsg, creates the header, stores
    ''' its payment reference and inserts an item for each device with a priced tick, then shows the
    ''' orders on TabPage3.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New frmMsg

        frm.lblBroj.Text = xPanel.Label1.Text
        ' Scaled by 1.2, the same factor LoadMojePorudzbine applies to each item's Iznos.
        frm.lblIznos.Text = FormatNumber(oPanel.iCnt * 1.2)


        ' xPanel's label holds the device count, so "0" means nothing is ticked.
        If frm.lblBroj.Text = "0" Then
            MsgBox("Morate dodati bar jedan uredjaj!", MsgBoxStyle.Information, "")
            Exit Sub
        End If

        Dim res As DialogResult = frm.ShowDialog()


        ' Only No or Cancel stops here; any other result goes on to create the order.
        If res = Windows.Forms.DialogResult.No Or res = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' Creates the order header through the stored procedure. 0 means the call failed or gave
        ' no id, and then nothing more is written.
        Dim iOrderID As Integer = inSintetika()


        If iOrderID <> 0 Then
            ' Builds the payment reference: for order 123, "123L1" becomes "123211" with L as 21,
            ' "00" is appended, 12321100 mod 97 is 63, and 98 - 63 gives the check digits 35, so
            ' PNB is "35123L1".
            Dim sPNB As String = iOrderID & "L" & 1

            sPNB = sPNB.ToUpper.Replace("L", 21)

            ' The digit string converts implicitly to Decimal, which throws if anything but digits
            ' is left.
            Dim iPNB As Decimal = sPNB.Replace("-", "").Replace(" ", "") & "00"

            ' "00" keeps two digits, e.g. a remainder of 96 gives "02".
            Dim iMOD As String = Convert.ToInt32(98 - (iPNB Mod 97)).ToString("00") & iOrderID & "L" & 1

            Try
                Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
                dbConn.Open()
                Dim ds As New DataSet

                If dbConn.State = ConnectionState.Open Then
                    Dim dbCmd As New MySqlCommand
                    With dbCmd
                        .Connection = dbConn
                        .CommandType = CommandType.Text
                        ' A failure in this update is swallowed, so the items below are still
                        ' inserted even if PNB was not stored.
                        .CommandText = "Update orders_s set PNB=@PNB where orderid=@orderid"
                        .Parameters.AddWithValue("@PNB", iMOD)
                        .Parameters.AddWithValue("@orderid", iOrderID)
                    End With
                    Dim dbAdapter As New MySqlDataAdapter(dbCmd)
                    dbAdapter.Fill(ds, "StrucneSpreme")

                    dbAdapter.Dispose()
                    dbCmd.Dispose()

                    dbConn.Close()
                    dbConn.Dispose()
                End If
            Catch ex As Exception

            End Try

        Else
            MsgBox("Porudzbina nije kreirana!", MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        ' Every grid row is visited, including rows hidden by the search.
        For Each dr As DataGridViewRow In dgvZakupci.Rows

            Dim iCena As Decimal = 0
            Dim iPeriod As Integer = 1

            ' dgvZakupci_CellContentClick keeps one tick per row; if several were ticked the last
            ' of them would win.
            For iX As Integer = 8 + ipom To 8 + ipom + 3
                If dr.Cells(iX).Value Then

                    Dim sProdid As String = dr.Cells("model").Value & " " & dgvZakupci.Columns(iX).HeaderText.Replace("m", "")

                    ' E.g. a model X row ticked in 6m reads oCene("X 6").
                    iCena = oCene(sProdid)
                    iPeriod = CInt(dgvZakupci.Columns(iX).HeaderText.Replace("m", ""))

                End If
            Next

            ' A row with no ticked period keeps iCena at 0 and adds no item, as would a zero
            ' price, though GetCene loads only nonzero prices.
            If iCena = 0 Then
                Continue For
            End If

            Try
                Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
                dbConn.Open()
                Dim ds As New DataSet

                If dbConn.State = ConnectionState.Open Then
                    Dim dbCmd As New MySqlCommand
                    With dbCmd
                        .Connection = dbConn
                        .CommandType = CommandType.Text
                        .CommandText = "Insert into orders_a(orderid,model,serial_number,Period,Iznos) values(@orderid,@model,@serial_number,@Period,@Iznos)"
                        .Parameters.AddWithValue("@orderid", iOrderID)
                        .Parameters.AddWithValue("@model", dr.Cells("model").Value)
                        .Parameters.AddWithValue("@serial_number", dr.Cells("serial_number").Value)
                        .Parameters.AddWithValue("@Period", iPeriod)
                        .Parameters.AddWithValue("@Iznos", iCena)
                    End With
                    Dim dbAdapter As New MySqlDataAdapter(dbCmd)
                    dbAdapter.Fill(ds, "StrucneSpreme")

                    dbAdapter.Dispose()
                    dbCmd.Dispose()

                    dbConn.Close()
                    dbConn.Dispose()
                End If
            Catch ex As Exception
                ' A failed insert is reported for that device alone; the header and the other
                ' items stay and the loop goes on.
                MsgBox("Uredjaj " & dr.Cells("model").Value & " SN " & dr.Cells("serial_number").Value & " nije dodat u porudzbinu!", MsgBoxStyle.Critical, "")
            End Try
        Next

        CreatePorudzbineDS()
        LoadMojePorudzbine()

        TabControl1.SelectedTab = TabPage3

    End Sub

    Public Function inSintetika() As Integer
        inSintetika = 0
        Try
            Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
            dbConn.Open()
            Dim ds As New DataSet

            If dbConn.State = ConnectionState.Open Then
                Dim dbCmd As New MySqlCommand
                With dbCmd
                    .Connection = dbConn
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "usp_sintetika_edit"
                    .Parameters.AddWithValue("@action_in", 1)
                    .Parameters.AddWithValue("@P_ID", sKorisnik.Split("#")(0))
                    .Parameters.Add("@lID", MySqlDbType.Int32)
                    .Parameters("@lID").Direction = ParameterDirection.Output
                    .Parameters("@lID").Value = 0
                End With
                Dim dbAdapter As New MySqlDataAdapter(dbCmd)
                dbAdapter.Fill(ds, "StrucneSpreme")

                dbAdapter.Dispose()

                ' The output value is read only after Fill has run the procedure.
                inSintetika = dbCmd.Parameters("@lid").Value

                dbCmd.Dispose()
                dbConn.Close()
                dbConn.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Function

    Private Sub cmbPorudzbine_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgvMasterPorudzbine_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvMasterPorudzbine.RowEnter
        LoadMojePorudzbine(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Loads the items of the selected order, or of row iRow: RowEnter comes before the row entered
    ''' is selected.
    ''' </summary>
    Public Sub LoadMojePorudzbine(Optional ByVal iRow As Integer = -1)

        Try
            Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
            dbConn.Open()
            Dim ds As New DataSet

            If dbConn.State = ConnectionState.Open Then

                Dim dbCmd As New MySqlCommand
                With dbCmd
                    .Connection = dbConn
                    .CommandType = CommandType.Text

                    ' Iznos comes back already multiplied by 1.2, and the join to devices adds the
                    ' device's current licenseperiod for comparison with the ordered Period. Items
                    ' whose device is not in devices are left out by the inner join.
                    .CommandText = "SELECT orders_a.orderid,orders_a.model,orders_a.serial_number,orders_a.Period,orders_a.Iznos*1.2 as Iznos," &
                                    "devices.licenseperiod,orders_s.orderstatus" &
                                    " FROM orders_a INNER join orders_s on orders_a.orderid=orders_s.orderid " &
                                    " INNER JOIN devices ON orders_a.model =devices.model AND orders_a.serial_number=devices.serial_number " &
                                   " where orders_a.orderid=@orderid"
                    ' With no selected row and no index the lookup throws, the Catch runs and the
                    ' item grid keeps its old contents.
                    .Parameters.AddWithValue("@orderid", If(iRow < 0, dgvMasterPorudzbine.SelectedRows(0), dgvMasterPorudzbine.Rows(iRow)).Cells(0).Value)
                End With
                Dim dbAdapter As New MySqlDataAdapter(dbCmd)
                dbAdapter.Fill(ds, "StrucneSpreme")

                dbAdapter.Dispose()
                dbCmd.Dispose()

                dbConn.Close()
                dbConn.Dispose()
            End If

            Dim dt As DataTable = ds.Tables(0)


            ' The same four period columns as the device grid, ticked from the ordered Period so
            ' both grids show periods the same way.
            dt.Columns.Add("1m", GetType(Boolean))
            dt.Columns.Add("3m", GetType(Boolean))
            dt.Columns.Add("6m", GetType(Boolean))
            dt.Columns.Add("12m", GetType(Boolean))

            For Each dr As DataRow In dt.Rows
                dr.Item("1m") = False
                dr.Item("3m") = False
                dr.Item("6m") = False
                dr.Item("12m") = False

                Dim po = dr.Item("period")
                ' A period other than 1, 3, 6 or 12 leaves all four unticked.
                If po = 1 Then
                    dr.Item("1m") = True
                ElseIf po = 3 Then
                    dr.Item("3m") = True
                ElseIf po = 6 Then
                    dr.Item("6m") = True
                ElseIf po = 12 Then
                    dr.Item("12m") = True
                End If
            Next

            dgvPorudzbine.DataSource = dt

            ' Hides orderid, Period and licenseperiod, whose values the checkboxes and their
            ' colours already show.
            dgvPorudzbine.Columns(0).Visible = False
            dgvPorudzbine.Columns(3).Visible = False
            dgvPorudzbine.Columns(5).Visible = False
            dgvPorudzbine.Columns(4).DefaultCellStyle.Format = "N2"
            dgvPorudzbine.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            dgvPorudzbine.Columns("orderstatus").Visible = False
            lblStatus.Text = ""
            Try
                ' An order with no items has no row 0, so the status stays empty.
                lblStatus.Text = ds.Tables(0)(0)("orderstatus")
            Catch ex As Exception

            End Try

            lblStatus.Refresh()
            lblIznos.Text = FormatNumber(TDV(ds.Tables(0).Compute("Sum(iznos)", "")))

            lblStavki.Text = ds.Tables(0).Rows.Count
            dgvPorudzbine.Columns("1m").ReadOnly = True
            dgvPorudzbine.Columns("3m").ReadOnly = True
            dgvPorudzbine.Columns("6m").ReadOnly = True
            dgvPorudzbine.Columns("12m").ReadOnly = True

            ' Columns 0 to 6 are the query columns; together with the four above, every column is
            ' read-only.
            For x As Integer = 0 To 6
                dgvPorudzbine.Columns(x).ReadOnly = True
            Next

            ResizeCols(dgvPorudzbine)
            dgvPorudzbine.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Catch ex As Exception

        End Try


    End Sub

    Private Sub dgvPorudzbine_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' A click on any cell opens the history form for the selected row's model and serial number.
    ''' </summary>
    Private Sub dgvPorudzbine_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPorudzbine.CellClick
        Dim frm As New frmDetaljiIstorija
        frm.sModel = dgvPorudzbine.SelectedRows(0).Cells("model").Value
        frm.sSerial = dgvPorudzbine.SelectedRows(0).Cells("serial_number").Value
        frm.Text = frm.Text & " " & frm.sModel & " " & frm.sSerial
        frm.ShowDialog()


    End Sub

    ''' <summary>
    ''' Colours each device's current period as the device grid does, so a ticked cell without
    ''' colour marks a period change; greys the model cell when the status is not "u radu" and turns
    ''' each serial number cell into a button.
    ''' </summary>
    Private Sub dgvPorudzbine_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvPorudzbine.DataBindingComplete

        Try
            For Each dr As DataGridViewRow In dgvPorudzbine.Rows
                Select Case dr.Cells("licenseperiod").Value.ToString
                    Case "1"
                        dr.Cells("1m").Style.BackColor = Color.FromArgb(255, 50, 196, 247)
                    Case "3"
                        dr.Cells("3m").Style.BackColor = Color.FromArgb(255, 50, 196, 247)
                    Case "6"
                        dr.Cells("6m").Style.BackColor = Color.FromArgb(255, 50, 196, 247)
                    Case "12"
                        dr.Cells("12m").Style.BackColor = Color.FromArgb(255, 50, 196, 247)
                    Case Else
                End Select

                If dr.Cells("Orderstatus").Value.ToString.ToLower <> "u radu" Then
                    dr.Cells(1).Style.BackColor = Color.Gainsboro
                Else

                End If

                Dim s As New DataGridViewButtonCell
                dr.Cells(2) = s
                ' Mono inserts the new cell instead of replacing it: drop the old serial number cell.
                If dr.Cells.Count > dgvPorudzbine.Columns.Count Then dr.Cells.RemoveAt(3)
            Next

        Catch ex As Exception

        End Try


    End Sub

    Private Sub dgvPorudzbine_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub dgvPorudzbine_RowEnter(sender As Object, e As DataGridViewCellEventArgs)


    End Sub

    Private Sub Panel9_Paint(sender As Object, e As PaintEventArgs) Handles Panel9.Paint

    End Sub

    ''' <summary>
    ''' Ticks each device's current period, read from the coloured cell, prices the result and makes
    ''' it the baseline for later tick changes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        RemoveHandler dgvZakupci.DataBindingComplete, AddressOf dgvZakupci_DataBindingComplete1

        dOldSum = 0
        iOldKorisnika = 0

        Try
            Dim dSum As Decimal = 0
            Dim iBroj As Integer = 0
            Dim sProdid As String = ""

            For Each dr As DataGridViewRow In dgvZakupci.Rows
                Try
                    For i As Integer = 8 + ipom To 8 + ipom + 3
                        ' Rows with no coloured cell end fully unticked. If the model has no price
                        ' for the period the lookup throws, the cell stays ticked, and the rest of
                        ' that row is skipped without being counted.
                        If dr.Cells(i).Style.BackColor = Color.FromArgb(255, 50, 196, 247) Then
                            dr.Cells(i).Value = True
                            sProdid = dr.Cells("model").Value & " " & dgvZakupci.Columns(i).HeaderText.Replace("m", "")

                            dSum += oCene(sProdid)
                            iBroj += 1
                        Else
                            dr.Cells(i).Value = False
                        End If
                    Next
                Catch ex As Exception

                End Try

            Next

            ' Both panels start from zero and receive the full totals, e.g. 3 devices worth 150
            ' give oPanel.Recalc(150, 7.5) and xPanel.Recalc(3, about 0.43).
            dOldSum = dSum
            oPanel.Label1.Text = 0
            oPanel.iCnt = 0

            oPanel.Recalc(dSum, dSum / 20)

            iOldKorisnika = iBroj

            xPanel.Label1.Text = 0
            xPanel.iCnt = 0
            xPanel.Recalc(iBroj, iBroj / 7)


        Catch ex As Exception

        End Try


        dgvZakupci_DataBindingComplete(Nothing, Nothing)

        AddHandler dgvZakupci.DataBindingComplete, AddressOf dgvZakupci_DataBindingComplete1


    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        TabControl1.SelectedTab = TabPage3
    End Sub

    Private Sub tsKorisnik_Click(sender As Object, e As EventArgs) Handles tsKorisnik.Click
        TabControl1.SelectedTab = TabPage1

    End Sub

    ''' <summary>
    ''' Keeps at most one ticked period per row, reprices every row, moves the shown expiry to ROK
    ''' plus the ticked months and sends the panels only the difference from the last totals.
    ''' </summary>
    Private Sub dgvZakupci_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvZakupci.CellContentClick
        Try

            ' Clicks left of the first period column are ignored.
            If e.ColumnIndex < 8 + ipom Then
                Exit Sub
            End If

            ' Commits the checkbox edit so the Value read below is the new state.
            dgvZakupci.EndEdit()

            Dim idx As Integer = CInt(dgvZakupci.Rows(e.RowIndex).Cells(0).Value)
            Dim iCol As Integer = e.ColumnIndex

            ' Ticking a cell clears the other three in its row; unticking changes nothing else.
            If dgvZakupci.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                For iX As Integer = 8 + ipom To 8 + ipom + 3

                    If iX = iCol Then
                        Continue For
                    End If
                    dgvZakupci.Rows(e.RowIndex).Cells(iX).Value = False
                Next
            Else

            End If

            Dim sProdid As String = ""
            ' Totals are recounted over all rows rather than adjusted by the clicked cell.
            dNewSum = 0
            iNewKorisnika = 0

            For Each dr As DataGridViewRow In dgvZakupci.Rows

                For iX As Integer = 8 + ipom To 8 + ipom + 3
                    If dr.Cells(iX).Value Then

                        sProdid = dr.Cells("model").Value & " " & dgvZakupci.Columns(iX).HeaderText.Replace("m", "")

                        dNewSum += oCene(sProdid)
                        iNewKorisnika += 1

                        Try
                            ' E.g. ticking 12m sets licencevalidto to ROK plus 12 months; a null
                            ' ROK makes DateAdd throw and the shown date is left as it was.
                            dr.Cells("licencevalidto").Value = DateAdd(DateInterval.Month, CInt(dgvZakupci.Columns(iX).HeaderText.Replace("m", "")), dr.Cells("ROK").Value)
                        Catch ex As Exception

                        End Try

                    End If

                Next
            Next

            ' Only the change is sent: going from 2 devices worth 100 to 3 worth 150 gives
            ' oPanel.Recalc(50, 0) and xPanel.Recalc(1, 0.1).
            oPanel.Recalc(dNewSum - dOldSum, 0)
            xPanel.Recalc(iNewKorisnika - iOldKorisnika, (iNewKorisnika - iOldKorisnika) / 10)


            ' The new totals become the baseline for the next click.
            dOldSum = dNewSum
            iOldKorisnika = iNewKorisnika

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Entering TabPage1 redraws the price and model lists from gCene and oDevices without
    ''' querying.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        If TabControl1.SelectedTab.Name.ToLower = "tabpage1" Then
            flow2()
            flow1()

        End If

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click

    End Sub

    ''' <summary>
    ''' Opens the payment form for the selected order's id, taken from the hidden first column.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim frm As New frmVirman
        frm.iNalog = dgvMasterPorudzbine.SelectedRows(0).Cells(0).Value
        frm.ShowDialog()
    End Sub

    Public Sub InitializeComboRacuni(oCombo As ComboBox, Optional ByVal bAllDataRow As String = "")

        Exit Sub


    End Sub

    ''' <summary>
    ''' Returns the logged-in partner's orders, newest first, each labelled with its id and the
    ''' partner's full name; the partner filter applies whether or not bIsAdminOn is set.
    ''' </summary>
    Public Function CreateRacuniDS() As DataSet
        Dim dbConn As New MySqlConnection(_MySQLCNN_donca)


        Dim ds As New DataSet
        Dim sSQL As String = " where orders_s.partnerid=@partnerid"
        If bIsAdminOn = True Then

        End If

        dbConn.Open()

        If dbConn.State = ConnectionState.Open Then
            Dim dbCmd As New MySqlCommand()
            With dbCmd
                .Connection = dbConn
                .CommandType = CommandType.Text

                .CommandText = "SELECT orders_s.orderid,concat(convert(orders_s.orderid,CHAR(1000)) ,' ' , partnerlogin.FullName) as racun from orders_s " &
                " INNER JOIN partnerlogin ON orders_s.partnerid=partnerlogin.partnerid " & sSQL & " order by orders_s.orderid desc"
                .Parameters.AddWithValue("@partnerid", sKorisnik.Split("#")(0))
            End With

            Dim dbAdapter As New MySqlDataAdapter(dbCmd)

            dbAdapter.Fill(ds, "StrucneSpreme")
            dbAdapter.Dispose()
            tsDatetIme.Text = "poslednja provera: " & Now.ToString("dd.MM.yyyy HH:mm:ss")
            dbCmd.Dispose()
            dbConn.Close()

        End If

        dbConn.Dispose()
        Return ds
    End Function

    ''' <summary>
    ''' Loads the order list into dgvMasterPorudzbine, newest first: with bIsAdminOn every partner's
    ''' orders labelled by id and full name, otherwise only the logged-in partner's orders labelled
    ''' by id and order date.
    ''' </summary>
    Public Function CreatePorudzbineDS() As DataSet

        Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
        Dim ds As New DataSet

        Dim sSQL As String = " where orders_s.partnerid=@partnerid"
        If bIsAdminOn = True Then
            sSQL = ""
        End If

        dbConn.Open()

        If dbConn.State = ConnectionState.Open Then
            Dim dbCmd As New MySqlCommand
            Dim dbAdapter As MySqlDataAdapter

            With dbCmd
                .Connection = dbConn
                .CommandType = CommandType.Text
                If bIsAdminOn = True Then
                    .CommandText = "SELECT orders_s.orderid,concat(convert(orders_s.orderid,CHAR(1000)) ,' ' , partnerlogin.FullName) as racun ,orderstatus,PNB from orders_s " &
                    " INNER JOIN partnerlogin ON orders_s.partnerid=partnerlogin.partnerid " & sSQL & " order by orders_s.orderid desc"
                Else
                    .CommandText = "SELECT orderid,concat(convert(orderid,CHAR(1000)) ,' od ' , date_format(date(orderdatetime),'%d.%m.%Y')) as racun,orderstatus,PNB from orders_s " & sSQL & " order by orderid desc"
                End If
                ' Added in both cases, although the admin query has no @partnerid to bind it to.
                .Parameters.AddWithValue("@partnerid", sKorisnik.Split("#")(0))


            End With

            dbAdapter = New MySqlDataAdapter(dbCmd)

            dbAdapter.Fill(ds, "StrucneSpreme")
            dbAdapter.Dispose()
            tsDatetIme.Text = "poslednja provera: " & Now.ToString("dd.MM.yyyy HH:mm:ss")
            dbCmd.Dispose()
            dbConn.Close()
        End If

        dbConn.Dispose()

        dgvMasterPorudzbine.DataSource = ds.Tables(0)
        dgvMasterPorudzbine.Columns(0).Visible = False
        ResizeCols(dgvMasterPorudzbine)
        dgvMasterPorudzbine.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


    End Function


    Private Sub tsUsers_Click(sender As Object, e As EventArgs) Handles tsUsers.Click

    End Sub

    Private Sub tsUsers_DropDownClosed(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Reloads the device grid for the newly picked partner and resets both panels and baselines,
    ''' since the reload drops all ticks; then reloads the order list.
    ''' </summary>
    Private Sub tsUsers_SelectedIndexChanged(sender As Object, e As EventArgs)

        firstTabInt()

        oPanel.Label1.Text = 0
        oPanel.iCnt = 0
        oPanel.Recalc(0, 20)
        xPanel.Label1.Text = 0
        xPanel.iCnt = 0
        xPanel.Recalc(0, 10)

        dOldSum = 0
        iOldKorisnika = 0


        InitializeComboRacuni(cmbPorudzbine)
        CreatePorudzbineDS()

        ' RunWorkerAsync throws while the worker is still busy, hence the check.
        If BackgroundWorker1.IsBusy Then

        Else
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Opens frmedit with iMODE 0 for the partner picked in tsUsers.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim frm As New frmedit
        frm.iMODE = 0
        frm.iPartner = tsUsers.SelectedItem(0)
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' After two confirmations, sets the selected device's partnerid to 0; success means exactly
    ''' one row changed. The grid is not reloaded here, and the all-partners view, which excludes
    ''' only partnerid -1, still lists such devices.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If MsgBox("Da li ste sigurni da želite da izbrišete iz vaše evidencije?" & vbNewLine & vbNewLine & "Ovaj uređaj možete ponovo dodati kroz opciju 'Dodaj uređaj'.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        If MsgBox("Molimo Vas potvrdite brisanje!", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
        dbConn.Open()
        Dim ds As New DataSet

        If dbConn.State = ConnectionState.Open Then
            Dim dbCmd As New MySqlCommand
            With dbCmd
                .Connection = dbConn
                .CommandType = CommandType.Text
                .CommandText = "Update devices set partnerid=0 where model=@model and serial_number=@serial_number"
                .Parameters.AddWithValue("@model", dgvZakupci.SelectedRows(0).Cells("model").Value)
                .Parameters.AddWithValue("@serial_number", dgvZakupci.SelectedRows(0).Cells("serial_number").Value)
            End With
            Dim iRet As Long = dbCmd.ExecuteNonQuery()

            If iRet = 1 Then
                MsgBox("Uredjaj je pasiviziran!", MsgBoxStyle.Information, "")
            Else
                MsgBox("Uredjaj nije pasiviziran!", MsgBoxStyle.Critical, "")
            End If

            dbCmd.Dispose()
            dbConn.Close()
        End If
    End Sub

    Private Sub dgvZakupci_ColumnHeaderMouseClick1(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvZakupci.ColumnHeaderMouseClick


        Try

            ' Wrapped in Try because RunWorkerAsync throws while the worker is still busy.
            BackgroundWorker1.RunWorkerAsync()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows only rows whose search column, named in lblSearch.Tag, contains the typed text
    ''' ignoring case, and counts them; empty text matches every row.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try

            Dim i As Integer = 0

            ' In the position set next, FindIndex gives -1 when no row matches, and Math.Max turns
            ' that into row 0.
            Dim bm As CurrencyManager = BindingContext(dgvZakupci.DataSource)
            ' Mono refuses to hide the row at the binding position even while binding is suspended,
            ' so the position first moves to the first row that stays.
            bm.Position = Math.Max(0, dgvZakupci.Rows.Cast(Of DataGridViewRow).ToList.FindIndex(Function(r) r.Cells(lblSearch.Tag).Value.ToString().ToLower().Contains(txtSearch.Text.ToLower())))
            ' Binding stays suspended while rows are hidden one by one and resumes after the
            ' count.
            bm.SuspendBinding()

            For Each row As DataGridViewRow In dgvZakupci.Rows


                If row.Cells(lblSearch.Tag).Value.ToString().ToLower().Contains(txtSearch.Text.ToLower()) Then
                    row.Visible = True
                    i += 1
                Else
                    row.Visible = False
                End If

            Next

            bm.ResumeBinding()
            lblBrojUredjaja.Text = lblBrojUredjaja.Tag & " " & i
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mouse down on a text column makes it the search column: the old one turns white, the new one
    ''' grey, and the label names it. The current filter is not rerun until the text changes.
    ''' </summary>
    Private Sub dgvZakupci_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvZakupci.CellMouseDown

        Try
            ' Checkbox columns cannot become the search column.
            If dgvZakupci.Columns(e.ColumnIndex).CellType.Name = "DataGridViewTextBoxCell" Then
                dgvZakupci.Columns(lblSearch.Tag).DefaultCellStyle.BackColor = Color.White
                dgvZakupci.Columns(e.ColumnIndex).DefaultCellStyle.BackColor = Color.Gainsboro
                lblSearch.Tag = dgvZakupci.Columns(e.ColumnIndex).Name
                lblSearch.Text = "pretraži kolonu '" & dgvZakupci.Columns(e.ColumnIndex).HeaderText & "'"
            Else

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Abort is the dialog result a caller of this form receives.
        Me.DialogResult = Windows.Forms.DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub dgvPorudzbine_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPorudzbine.CellContentClick

    End Sub

End Class
