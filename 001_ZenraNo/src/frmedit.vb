' Registers a device by model and six-digit serial number, or, in mode 1, renames an existing one.
' Typing a valid serial runs two lookups. ImaUDevices reads the earliest earlier registration in
' devices and leaves its licence end date and period in the Tag properties of lblBE and lblPIB. A
' details query then fills the info panels. cmdSave reads those tags when it inserts, so a save
' relies on that lookup having run for the current serial. Changing the start date recomputes the
' first licence day shown in Label8.
Imports MySql.Data.MySqlClient
Imports MessagingToolkit.QRCode.Codec

Public Class frmedit
    ''' <summary>
    ''' 0 makes Save insert a new row into devices; 1 makes it update the Name in details. Load also
    ''' uses it to decide which inputs stay editable.
    ''' </summary>
    Public iMODE As Integer = 0
    ''' <summary>
    ''' Partner id written into the new devices row. The form never sets it, so it has to be
    ''' assigned before the form is shown.
    ''' </summary>
    Public iPartner As Integer = 0

    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Setting DialogResult closes a form shown modally and returns No to the caller.
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        If (iMODE = 0) Then
            ' Exactly six digits: "123456" passes, while "12345" and "1234567" are rejected before
            ' any database work.
            Dim regex As Text.RegularExpressions.Regex = New Text.RegularExpressions.Regex("^\d{6}$")

            If (regex.IsMatch(TextBox1.Text)) Then
            Else
                MsgBox("Proverite format serijskog broja!", MsgBoxStyle.Critical, "")
                Exit Sub
            End If
            Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
            Dim i As Integer
            dbConn.Open()
            If dbConn.State = ConnectionState.Open Then
                Dim dbCmd As New MySqlCommand
                With dbCmd
                    .Connection = dbConn
                    .CommandType = CommandType.Text
                    .CommandText = "Insert into devices(model,serial_number,partnerid,licenseperiod,licensevalidfrom,licencevalidto) values(@model,@serial_number,@partnerid,@licenseperiod,@licensevalidfrom,@licensevalidto)"
                    .Parameters.AddWithValue("@model", cmbTip.Text)
                    .Parameters.AddWithValue("@serial_number", TextBox1.Text)
                    .Parameters.AddWithValue("@partnerid", iPartner)
                    ' An empty tag means ImaUDevices found no earlier registration, so a new
                    ' device gets a licence period of 1.
                    If (CStr(lblPIB.Tag) = "" OrElse lblPIB.Tag = 0) Then
                        .Parameters.AddWithValue("@licenseperiod", 1)
                    Else
                        .Parameters.AddWithValue("@licenseperiod", CInt(lblPIB.Tag))
                    End If
                    ' Converting through the short date string drops the time part, so only the
                    ' calendar date is stored.
                    .Parameters.AddWithValue("@licensevalidfrom", CDate(DateTimePicker1.Value.ToShortDateString))
                    If (lblBE.Tag Is Nothing OrElse lblBE.Tag.ToString() = "") Then
                        .Parameters.AddWithValue("@licensevalidto", DBNull.Value)
                    Else
                        ' The tag holds the Date that ImaUDevices read from the earlier
                        ' registration. An empty tag stores NULL.
                        .Parameters.AddWithValue("@licensevalidto", CDate(lblBE.Tag.ToShortDateString))
                    End If


                End With
                i = 0
                ' The parameters already hold their values, so clearing the tags here only keeps
                ' the next serial from inheriting this one's licence data.
                lblBE.Tag = ""
                lblPIB.Tag = ""
                i = dbCmd.ExecuteNonQuery
                ' ExecuteNonQuery returns the number of inserted rows. Only exactly one counts as
                ' success, and only then is the serial box cleared for the next entry.
                If i = 1 Then
                    MsgBox("Uredjaj " + cmbTip.Text + " SN " + TextBox1.Text + " uspešno dodat!", MsgBoxStyle.Information, "")
                    TextBox1.Text = ""
                Else
                    MsgBox("Uredjaj " + cmbTip.Text + " SN " + TextBox1.Text + " nije dodat!", MsgBoxStyle.Critical, "")

                End If
                dbCmd.Dispose()
                dbConn.Close()
            End If
        End If

        If (iMODE = 1) Then
            Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
            dbConn.Open()
            If dbConn.State = ConnectionState.Open Then
                Dim dbCmd As New MySqlCommand
                With dbCmd
                    .Connection = dbConn
                    .CommandType = CommandType.Text
                    ' Only Name is changed. The row is found by model and serial, which Load locks
                    ' in this mode so they cannot drift from the original row.
                    .CommandText = "Update details set Name=@Name where model=@model and serial_number=@serial_number"
                    .Parameters.AddWithValue("@Name", TextBox2.Text)
                    .Parameters.AddWithValue("@model", cmbTip.Text)
                    .Parameters.AddWithValue("@serial_number", TextBox1.Text)
                    .Parameters.AddWithValue("@partnerid", iPartner)
                    .Parameters.AddWithValue("@licenseperiod", ComboBox1.Text.Split(" "c)(0))
                    .Parameters.AddWithValue("@licensevalidfrom", CDate(DateTimePicker1.Value.ToShortDateString))


                End With

                dbCmd.ExecuteNonQuery()
                dbCmd.Dispose()
                dbConn.Close()
            End If
        End If

    End Sub

    Private Sub frmedit_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The models list is filled before TextBox1 is used, because every lookup filters on
        ' cmbTip.Text.
        InitializeComboModels(cmbTip, "")

        If (iMODE = 0) Then
            ComboBox1.Text = "1 mesec"
        End If
        If (iMODE = 1) Then
            ' In update mode the key fields and the licence inputs are frozen.
            cmbTip.Enabled = False
            TextBox1.Enabled = False
            ComboBox1.Enabled = False
            DateTimePicker1.Enabled = False
        End If
        ' Called directly so Label8 shows the licence start for the initial picker value before
        ' the user changes anything.
        DateTimePicker1_ValueChanged(Nothing, Nothing)

    End Sub

    Public Function ImaUDevices()

        ' The connection opens straight away, so a connection failure surfaces as an exception.
        ' When this runs from TextBox1_TextChanged, that exception is caught there.
        Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
        dbConn.Open()
        Dim ds As New DataSet
        If dbConn.State = ConnectionState.Open Then
            Dim dbCmd As New MySqlCommand
            With dbCmd
                .Connection = dbConn
                .CommandType = CommandType.Text
                ' Ordering by id makes row 0 the earliest registration of this model and serial.
                .CommandText = "SELECT licensevalidfrom,licencevalidto,licenseperiod from devices where model=@model and serial_number=@serial_number order by id"
                .Parameters.AddWithValue("@model", cmbTip.Text)
                .Parameters.AddWithValue("@serial_number", TextBox1.Text)

            End With
            Dim dbAdapter As New MySqlDataAdapter(dbCmd)
            dbAdapter.Fill(ds, "StrucneSpreme")
            dbAdapter.Dispose()
            dbCmd.Dispose()
            dbConn.Close()
            dbConn.Dispose()
            ' A serial with no earlier registration keeps no licence data of the serial before.
            lblBE.Tag = ""
            lblPIB.Tag = ""
            If (ds.Tables(0).Rows.Count <> 0) Then
                ' A new registration of a known serial keeps the original start date, so the
                ' picker is locked to it.
                DateTimePicker1.Value = CDate(ds.Tables(0)(0).Item(0))
                DateTimePicker1.Enabled = False
                ' A NULL licencevalidto turns into "", and CDate then throws. In that case neither
                ' tag is set, so both stay empty.
                Try
                    lblBE.Tag = CDate(ds.Tables(0)(0).Item(1).ToString())
                    lblPIB.Tag = TDV(ds.Tables(0)(0).Item(2).ToString())
                Catch ex As Exception

                End Try
            Else
                DateTimePicker1.Enabled = True
            End If
        End If
    End Function

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        Dim regex As Text.RegularExpressions.Regex = New Text.RegularExpressions.Regex("^\d{6}$")

        ' Lookups run only once the text is a full six-digit serial. Partial input just hides the
        ' panels.
        If (regex.IsMatch(TextBox1.Text)) Then
            Try
                ' Runs before the details query, so the details query can still overwrite the
                ' picker value and its locked state at the end.
                Call ImaUDevices()

                Dim dbConn As New MySqlConnection(_MySQLCNN_donca)
                dbConn.Open()
                Dim ds As New DataSet
                If dbConn.State = ConnectionState.Open Then
                    Dim dbCmd As New MySqlCommand
                    With dbCmd
                        .Connection = dbConn
                        .CommandType = CommandType.Text
                        .CommandText = "SELECT DATE_FORMAT(fiscalization_date,'%d.%m.%y'),SAM,Bon,splitMe(details.name) as Name,Tax_number,Last_connection_time,Fiscalization_date from details where model=@model and serial_number=@serial_number"
                        .Parameters.AddWithValue("@model", cmbTip.Text)
                        .Parameters.AddWithValue("@serial_number", TextBox1.Text)

                    End With
                    Dim dbAdapter As New MySqlDataAdapter(dbCmd)
                    dbAdapter.Fill(ds, "StrucneSpreme")
                    dbAdapter.Dispose()
                    dbCmd.Dispose()
                    dbConn.Close()
                    dbConn.Dispose()
                    ' The first column is the fiscalization date already formatted as
                    ' day.month.two-digit year, which CDate parses back. If no details row exists,
                    ' indexing row 0 throws and the Catch hides the panels.
                    Label7.Text = CDate(ds.Tables(0)(0).Item(0)).ToShortDateString
                    Panel1.Visible = True
                    lblBE.Text = ds.Tables(0)(0).Item("SAM")
                    lblPIB.Text = ds.Tables(0)(0).Item("Tax_number")
                    lblNaziv.Text = ds.Tables(0)(0).Item("Name")
                    lblPoslednjRacun.Text = (ds.Tables(0)(0).Item("Bon") & " " & ds.Tables(0)(0).Item("Last_connection_time").ToString()).ToString.Trim()
                    DateTimePicker1.Value = CDate(ds.Tables(0)(0).Item("Fiscalization_date").ToString)
                    DateTimePicker1.Enabled = False
                    Panel3.Visible = True
                End If

            Catch ex As Exception
                ' Reached for any failure, including a serial that has no details row, so the
                ' panels never show stale data.
                Panel1.Visible = False
                Panel3.Visible = False
            End Try
        Else
            Panel1.Visible = False
            Panel3.Visible = False
        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Panel2.Visible = True
        ' A date on the first of a month starts the licence that same day. For example, 1 March
        ' stays 1 March.
        If (DateTimePicker1.Value.Day = 1) Then
            Label8.Text = DateTimePicker1.Value.ToShortDateString
        Else
            ' Any other day moves to the first day of the next month. For example, 15 March
            ' becomes 1 April, and 20 December becomes 1 January of the next year.
            Label8.Text = New Date(DateTimePicker1.Value.Year, DateTimePicker1.Value.Month, 1).AddMonths(1).ToShortDateString()
        End If
    End Sub
End Class
