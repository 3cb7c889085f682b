' Loads the order history of one device into a grid when the form opens. The query matches order
' lines on the model and serial number held in the two public fields, and labels each row with its
' order id and date. Rows are shown newest order first, with the amount column formatted.
Imports MySql.Data.MySqlClient

Public Class frmDetaljiIstorija

    ''' <summary>
    ''' Set both fields before the form loads; a field left as Nothing is sent to the query as an
    ''' empty string.
    ''' </summary>
    Public sModel As String
    Public sSerial As String

    Private Sub frmDetaljiIstorija_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Try

                Dim dbConn = New MySqlConnection(_MySQLCNN_donca)
                dbConn.Open()
                Dim ds As New DataSet
                If dbConn.State = ConnectionState.Open Then

                    Dim Command As New MySqlCommand
                    With Command
                        .Connection = dbConn
                        .CommandType = CommandType.Text
                        ' Porudzbina joins the order id, " od " and the order date as dd.mm.yyyy,
                        ' so order 15 shows as "15 od " followed by that date.
                        .CommandText = "SELECT " & _
                                        "concat(convert(orders_s.orderid,CHAR(1000)) ,' od ' , date_format(date(orders_s.orderdatetime),'%d.%m.%Y')) as Porudzbina ," & _
                                        "orders_a.* " & _
                                        "from orders_a inner join orders_s ON orders_a.orderid=orders_s.orderid " & _
                                        " Where orders_a.model =@model AND orders_a.serial_number=@serial order by orderid desc"
                        .Parameters.AddWithValue("@model", If(sModel, ""))
                        .Parameters.AddWithValue("@serial", If(sSerial, ""))
                    End With
                    Dim Data As New MySqlDataAdapter(Command)
                    Data.Fill(ds, "StrucneSpreme")
                    Data.Dispose()
                    Command.Dispose()

                    dbConn.Close()
                    dbConn.Dispose()
                End If

                Dim DT As DataTable
                ' If the connection was not open, no table was filled, so Tables(0) throws and the
                ' error message below is shown.
                DT = ds.Tables(0)
                dgvDetails.DataSource = DT
                ' The grid's columns are generated from the query, so orderid and Iznos must exist
                ' in orders_a. If either is missing, the lookup throws.
                dgvDetails.Columns("orderid").Visible = False
                dgvDetails.Columns("Iznos").DefaultCellStyle.Format = "N2"
                dgvDetails.Columns("Iznos").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ResizeCols(dgvDetails)
            Catch ex As Exception
                ' Any failure from connecting through formatting ends here, and the grid may be
                ' left partly set up.
                MsgBox("Istorija uredjaja nije ucitana!", MsgBoxStyle.Critical, "")

            End Try
        Catch ex As Exception

        End Try
    End Sub

End Class
