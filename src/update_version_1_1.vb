''' <summary>
''' When the form loads, it moves the data of six tables out of the database at strConn into
''' database_1_1.mdb beside the executable. Every table is first read into one DataSet. All rows are
''' then inserted into the new file, and only after that are the six source tables emptied. Last, in
''' the strConn_update_version database, the 1_1 marker row is replaced by a 1_2 marker. One
''' OleDbConnection is reused across the four phases by closing it and swapping its connection
''' string. The close button is switched on only when every step has finished.
''' </summary>
Public Class update_version_1_1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Everything runs synchronously inside Load, on the UI thread. If any statement in the Try
    ''' throws, Finally closes the connection and the exception leaves this handler. The lines after
    ''' End Try are then skipped, so the close button, the final progress value, the message and the
    ''' cursor reset never happen.
    ''' </summary>
    Private Sub update_version_1_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor

        '' OLD DATABASE
        Dim Da As OleDb.OleDbDataAdapter      'ตัวดำเนินการ
        Dim Ds As DataSet      'ตัวจัดเก็บเร็กคอร์ด
        Dim Ds_updateVer As DataSet      'ตัวจัดเก็บเร็กคอร์ด

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim i, updateStr As Object
        Dim deleteStr, sqlstr_field As String
        Try
        With cn
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn                     ' กำหนดค่า  Connection String ขึ้นอยู่กับต้องการเชื่อมไปยัง Data Source ใด
            '------------------------------------------------------------
            'เปิด Connection
            '------------------------------------------------------------
            .Open()
        End With

        Ds = New DataSet
        Ds_updateVer = New DataSet

        Ds.Clear()      ' เคลียร์ค่าใน Dataset

        ''account
        Da = New OleDb.OleDbDataAdapter("SELECT * FROM account", cn)
        ' Fill creates a DataTable named after the source table and gives it the source column
        ' types. field_value later reads those types to decide how to pass each value.
        Da.Fill(Ds, "account")
        ' Each table read adds 8, and so does each table written: 12 steps of 8 give 96 before the
        ' final jump to 100.
        pgb.Value = pgb.Value + 8

        ''kodang_amount
        Da = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_amount", cn)
        Da.Fill(Ds, "kodang_amount")
        pgb.Value = pgb.Value + 8

        ''kodang_doc_number
        Da = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_doc_number", cn)
        Da.Fill(Ds, "kodang_doc_number")
        pgb.Value = pgb.Value + 8

        ''kodang_in
        Da = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_in", cn)
        Da.Fill(Ds, "kodang_in")
        pgb.Value = pgb.Value + 8

        ''kodang_out
        Da = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_out", cn)
        Da.Fill(Ds, "kodang_out")
        pgb.Value = pgb.Value + 8

        ''stock
        Da = New OleDb.OleDbDataAdapter("SELECT * FROM stock", cn)
        Da.Fill(Ds, "stock")
        ' From here on, the whole of all six tables lives only in Ds, so the old database can be
        ' closed before the new one is opened.
        cn.Close()
        pgb.Value = pgb.Value + 8

        With cn   'เชื่อมต่อกับ database ใหม่
            ' The same connection object is reused, so it must be closed before its
            ' ConnectionString can be replaced.
            If .State <> ConnectionState.Closed Then .Close()
            ' The target file must already hold the six tables with the columns named below. Rows
            ' are appended, and nothing in the new file is removed first.
            .ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;" & "data source=" & Application.StartupPath & "\database_1_1.mdb;" & "Jet OLEDB:Database Password=" & "dbpass"       ' กำหนดค่า  Connection String ขึ้นอยู่กับต้องการเชื่อมไปยัง Data Source ใด
            '------------------------------------------------------------
            'เปิด Connection
            '------------------------------------------------------------
            .Open()
        End With

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''service insert data to new database'''''''''''''''''''''''''''''

        ''account
        For i = 0 To Ds.Tables("account").Rows.Count - 1
            ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls must
            ' follow the column list order exactly.
            sqlstr_field = "INSERT INTO account (username_DB,password_DB,name_usr,lastname_usr,type_usr) VALUES (?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(sqlstr_field, cn)
            ' field_value turns DBNull into an empty string only for text columns.
            ' Values of other columns are sent with their own type.
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("account").Rows(i), "username_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("account").Rows(i), "password_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("account").Rows(i), "name_usr"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("account").Rows(i), "lastname_usr"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("account").Rows(i), "type_usr"))
            cmd.ExecuteNonQuery()
        Next i
        pgb.Value = pgb.Value + 8

        ''kodang_amount
        For i = 0 To Ds.Tables("kodang_amount").Rows.Count - 1
            sqlstr_field = "INSERT INTO kodang_amount (code_DB,amount) VALUES (?,?)"
            cmd = New OleDb.OleDbCommand(sqlstr_field, cn)
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_amount").Rows(i), "code_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_amount").Rows(i), "amount"))
            cmd.ExecuteNonQuery()
        Next i
        pgb.Value = pgb.Value + 8

        ''kodang_doc_number
        For i = 0 To Ds.Tables("kodang_doc_number").Rows.Count - 1
            sqlstr_field = "INSERT INTO kodang_doc_number (list_number,time_DB,date_DB,user_DB,type_DB,search_date_DB) VALUES (?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(sqlstr_field, cn)
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_doc_number").Rows(i), "list_number"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_doc_number").Rows(i), "time_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_doc_number").Rows(i), "date_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_doc_number").Rows(i), "user_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_doc_number").Rows(i), "type_DB"))
            ' The date is taken raw from the row rather than through field_value, so a DBNull date
            ' reaches convert_to_search_date unchanged. Appending "" makes the parameter a String,
            ' and a Nothing result becomes "".
            cmd.Parameters.AddWithValue("?", convert_to_search_date(Ds.Tables("kodang_doc_number").Rows(i).Item("date_DB")) & "")
            cmd.ExecuteNonQuery()
        Next i
        pgb.Value = pgb.Value + 8

        ''kodang_in
        For i = 0 To Ds.Tables("kodang_in").Rows.Count - 1
            sqlstr_field = "INSERT INTO kodang_in (list_number,code_DB,num_DB) VALUES (?,?,?)"
            cmd = New OleDb.OleDbCommand(sqlstr_field, cn)
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_in").Rows(i), "list_number"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_in").Rows(i), "code_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_in").Rows(i), "num_DB"))
            cmd.ExecuteNonQuery()
        Next i
        pgb.Value = pgb.Value + 8

        ''kodang_out
        For i = 0 To Ds.Tables("kodang_out").Rows.Count - 1
            sqlstr_field = "INSERT INTO kodang_out (list_number,code_DB,num_DB) VALUES (?,?,?)"
            cmd = New OleDb.OleDbCommand(sqlstr_field, cn)
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_out").Rows(i), "list_number"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_out").Rows(i), "code_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("kodang_out").Rows(i), "num_DB"))
            cmd.ExecuteNonQuery()
        Next i
        pgb.Value = pgb.Value + 8

        ''stock
        For i = 0 To Ds.Tables("stock").Rows.Count - 1
            sqlstr_field = "INSERT INTO stock (code_DB,name_DB,value_DB,detail_DB) VALUES (?,?,?,?)"
            cmd = New OleDb.OleDbCommand(sqlstr_field, cn)
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("stock").Rows(i), "code_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("stock").Rows(i), "name_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("stock").Rows(i), "value_DB"))
            cmd.Parameters.AddWithValue("?", field_value(Ds.Tables("stock").Rows(i), "detail_DB"))
            cmd.ExecuteNonQuery()
        Next i
        pgb.Value = pgb.Value + 8


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''service delete data from database'''''''''''''''''''''''''''''

        cn.Close()

        ' The source tables are reopened only after all six copies have been inserted. A failure
        ' during copying therefore throws before any source row is deleted.
        With cn   'เชื่อมต่อกับ database เดิม
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn     ' กำหนดค่า  Connection String ขึ้นอยู่กับต้องการเชื่อมไปยัง Data Source ใด
            '------------------------------------------------------------
            'เปิด Connection
            '------------------------------------------------------------
            .Open()
        End With

        ' ลบข้อมูล account
        deleteStr = "DELETE * FROM account"
        ' DELETE * is the Access/Jet form of an unconditional delete, and it removes every row of
        ' the table.
        cmd = New OleDb.OleDbCommand(deleteStr, cn)
        cmd.ExecuteNonQuery()


        ' ลบข้อมูล kodang_amount
        deleteStr = "DELETE * FROM kodang_amount"
        cmd = New OleDb.OleDbCommand(deleteStr, cn)
        cmd.ExecuteNonQuery()

        ' ลบข้อมูล kodang_doc_number
        deleteStr = "DELETE * FROM kodang_doc_number"
        cmd = New OleDb.OleDbCommand(deleteStr, cn)
        cmd.ExecuteNonQuery()

        ' ลบข้อมูล kodang_in
        deleteStr = "DELETE * FROM kodang_in"
        cmd = New OleDb.OleDbCommand(deleteStr, cn)
        cmd.ExecuteNonQuery()

        ' ลบข้อมูล kodang_out
        deleteStr = "DELETE * FROM kodang_out"
        cmd = New OleDb.OleDbCommand(deleteStr, cn)
        cmd.ExecuteNonQuery()

        ' ลบข้อมูล stock
        deleteStr = "DELETE * FROM stock"
        cmd = New OleDb.OleDbCommand(deleteStr, cn)
        cmd.ExecuteNonQuery()

        ' The version marker lives in a separate database, so the connection is switched a third
        ' time.
        cn.Close()

        With cn
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn_update_version     ' กำหนดค่า  Connection String ขึ้นอยู่กับต้องการเชื่อมไปยัง Data Source ใด
            '------------------------------------------------------------
            'เปิด Connection
            '------------------------------------------------------------
            .Open()
        End With

        ' ลบข้อมูล condition_update
        updateStr = "DELETE * FROM condition_update WHERE (version_update='1_1')"
        ' The WHERE clause limits the delete to the 1_1 row, and other condition_update rows stay
        ' as they are.
        cmd = New OleDb.OleDbCommand(updateStr, cn)
        cmd.ExecuteNonQuery()

        ' insert field
        updateStr = "INSERT INTO condition_update (version_update,value_update) VALUES ('1_2','1')"
        cmd = New OleDb.OleDbCommand(updateStr, cn)
        cmd.ExecuteNonQuery()
        cn.Close()
        Finally
            ' Close on an already closed OleDbConnection does nothing, so this second close after
            ' the explicit ones is harmless. It also makes sure the file is released when an
            ' exception leaves the Try early.
            cn.Close()
        End Try

        close_btn.Enabled = True
        close_btn.Visible = True
        pgb.Value = 100
        ' The Thai text tells the user that the database update is complete and asks them to close
        ' this window and restart the program. Chr(10) puts the two sentences on separate lines.
        event_txt.Text = "ปรับปรุงฐานข้อมูลเรียบร้อยแล้ว" & Chr(10) & "โปรดปิดหน้าต่างนี้และเปิดโปรแกรมใหม่อีกครั้ง"

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' This button is enabled only after a successful migration, so the form can be closed this way
    ''' only once every step has finished.
    ''' </summary>
    Private Sub close_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles close_btn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' String columns get a String even when the field is null, because &amp; "" makes it empty. A
    ''' DBNull in a column of any other type, for example amount, is returned as DBNull.Value and so
    ''' sent as a database null. If the column name is not in the table, Columns(name) gives Nothing
    ''' and reading DataType throws.
    ''' </summary>
    Private Function field_value(ByVal row As DataRow, ByVal name As String) As Object
        If row.Table.Columns(name).DataType Is GetType(String) Then Return row(name) & ""
        Return row(name)
    End Function
End Class
