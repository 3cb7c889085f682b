Imports MySql.Data.MySqlClient

Module Module1
    Public _MySQLCNN_donca As String = My.Settings.MySQLCNN_donca
    ''' <summary>
    ''' Set at sign-in: partner id, name, sign-in name and payer line, separated by "#".
    ''' </summary>
    Public sKorisnik As String = ""
    Public bIsAdminOn As Boolean = False

    ''' <summary>
    ''' Signs in, shows Form1, and signs in again when Form1 ends with Abort.
    ''' </summary>
    Sub Main()
        Application.EnableVisualStyles()
        Do
            If New frmLogin().ShowDialog() <> DialogResult.OK Then Exit Do
        Loop While New Form1().ShowDialog() = DialogResult.Abort
    End Sub

    Public Function GetDS(ByVal sSQL As String, ParamArray aParams() As Object) As DataSet
        Dim ds As New DataSet
        Using dbConn As New MySqlConnection(_MySQLCNN_donca)
            Dim dbCmd As New MySqlCommand(sSQL, dbConn)
            For i As Integer = 0 To aParams.Length - 1 Step 2
                dbCmd.Parameters.AddWithValue(aParams(i), aParams(i + 1))
            Next
            Dim dbAdapter As New MySqlDataAdapter(dbCmd)
            dbAdapter.Fill(ds, "StrucneSpreme")
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' Partner selector: column 0 the partner id, column 1 its text. An admin gets id 0 (all
    ''' partners) first, then every partner; anyone else only the partner signed in.
    ''' </summary>
    Public Sub InitializeComboUsers(oCombo As ComboBox, Optional ByVal bAllDataRow As String = "")
        Dim ds As DataSet
        If bIsAdminOn Then
            ds = GetDS("SELECT 0 AS partnerid, 'Svi partneri' AS FullName UNION ALL SELECT partnerid, FullName FROM partnerlogin ORDER BY partnerid")
        Else
            ds = GetDS("SELECT partnerid, FullName FROM partnerlogin WHERE partnerid=@partnerid", "@partnerid", sKorisnik.Split("#")(0))
        End If
        oCombo.DisplayMember = "FullName"
        oCombo.ValueMember = "partnerid"
        oCombo.DataSource = ds.Tables(0)
    End Sub

    Public Function CreateModelsDS() As DataSet
        Return GetDS("SELECT id, model FROM models ORDER BY id")
    End Function

    Public Sub InitializeComboModels(oCombo As ComboBox, Optional ByVal bAllDataRow As String = "")
        oCombo.DisplayMember = "model"
        oCombo.ValueMember = "id"
        oCombo.DataSource = CreateModelsDS().Tables(0)
    End Sub

    Public Sub ResizeCols(dgv As DataGridView)
        dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    ''' <summary>
    ''' Keeps every column sized to its content; Form1 then fixes the period columns.
    ''' </summary>
    Public Sub ResizeCols2(dgv As DataGridView)
        For Each col As DataGridViewColumn In dgv.Columns
            col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Next
    End Sub

    ''' <summary>
    ''' A value as Decimal; DBNull, Nothing and empty text count as 0.
    ''' </summary>
    Public Function TDV(ByVal value As Object) As Decimal
        If value Is Nothing OrElse IsDBNull(value) OrElse value.ToString.Trim = "" Then Return 0
        Return CDec(value)
    End Function
End Module
