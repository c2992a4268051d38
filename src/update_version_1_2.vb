''' <summary>
''' Runs a one-shot data migration as soon as the form loads. It reads six tables (account,
''' kodang_amount, kodang_doc_number, kodang_in, kodang_out, stock) from the database at
''' Global_Var.strConn into one DataSet. It copies every row into the same tables of
''' database_1_2.mdb in a single transaction, then empties those six source tables. Finally it
''' replaces the '1_2' row of condition_update with a '1_3' row in the database at
''' Global_Var.strConn_update_version. One OleDbConnection is reused for all four stages, closed and
''' re-pointed between them, while pgb and event_txt report progress and outcome.
''' </summary>
Public Class update_version_1_2

    ''' <summary>
    ''' All work runs synchronously inside Load. There is no Catch, so any OleDb error leaves the
    ''' handler after the Finally block disposes the connection.
    ''' </summary>
    Private Sub update_version_1_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim str As String
        Dim strCmd As OleDb.OleDbCommand
        Dim strCmd2 As OleDb.OleDbCommand
        Dim strCmd3 As OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter
        Dim da2 As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim ds2 As DataSet
        Dim tx As OleDb.OleDbTransaction
        Dim j

        Cursor.Current = Cursors.WaitCursor
        '----คัดลอกข้อมูลมาวางไว้ใน DataSet-----'
        Dim oleConn As New OleDb.OleDbConnection
        Try
        With oleConn
            ' A new connection is already Closed, so this guard matters only in the later blocks
            ' that reuse the same object.
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = Global_Var.strConn
            .Open()
        End With

        ds = New DataSet
        ds2 = New DataSet
        ds.Clear()
        '----------ดึงข้อมูล---------'
        da = New OleDb.OleDbDataAdapter("SELECT * FROM account", oleConn)
        ' Fill with a name creates a DataTable under that key in ds. The insert loops look it up
        ' by the same string, so both spellings must match.
        da.Fill(ds, "account")
        pgb.Value += 8

        da = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_amount", oleConn)
        da.Fill(ds, "kodang_amount")
        pgb.Value += 8

        da = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_doc_number", oleConn)
        da.Fill(ds, "kodang_doc_number")
        pgb.Value += 8


        da = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_in", oleConn)
        da.Fill(ds, "kodang_in")
        pgb.Value += 8

        da = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_out", oleConn)
        da.Fill(ds, "kodang_out")
        pgb.Value += 8
        
        da = New OleDb.OleDbDataAdapter("SELECT * FROM stock", oleConn)
        da.Fill(ds, "stock")
        ' All six tables are now held disconnected in ds, so the same connection object can be
        ' re-pointed at the target file.
        oleConn.Close()
        pgb.Value += 8

        '----------นำข้อมูลใส่ลง table ใหม่-------------'
        With oleConn
            If .State <> ConnectionState.Closed Then .Close()
            ' The target file sits in the startup folder and must already contain the six tables
            ' with the columns named in the INSERT statements below.
            .ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source=" & Application.StartupPath & "\database_1_2.mdb;" & "Jet OLEDB:Database Password=dbpass"
            .Open()
        End With
        ' One transaction spans all six insert loops, so nothing from this run is committed to the
        ' target unless every insert succeeds.
        tx = oleConn.BeginTransaction()
        ' j is untyped and used only as a row index. For an empty table Count-1 is -1, so the loop
        ' body never runs.
        For j = 0 To ds.Tables("account").Rows.Count - 1
            str = "INSERT INTO account (username_DB,password_DB,name_usr,lastname_usr,type_usr) VALUES (?,?,?,?,?)"
            ' While a transaction is pending, each command on this connection must be given tx, or
            ' OleDb refuses to execute it.
            strCmd = New OleDb.OleDbCommand(str, oleConn, tx)
            ' OLE DB binds ? markers by position, not by name. The AddWithValue order must match
            ' the column list, and the "@" names are only labels.
            strCmd.Parameters.AddWithValue("@username_DB", ds.Tables("account").Rows(j)("username_DB"))
            strCmd.Parameters.AddWithValue("@password_DB", ds.Tables("account").Rows(j)("password_DB"))
            strCmd.Parameters.AddWithValue("@name_usr", ds.Tables("account").Rows(j)("name_usr"))
            strCmd.Parameters.AddWithValue("@lastname_usr", ds.Tables("account").Rows(j)("lastname_usr"))
            strCmd.Parameters.AddWithValue("@type_usr", ds.Tables("account").Rows(j)("type_usr"))
            strCmd.ExecuteNonQuery()
        Next
        pgb.Value += 8

        For j = 0 To ds.Tables("kodang_amount").Rows.Count - 1
            str = "INSERT INTO kodang_amount (code_DB,amount) VALUES (?,?)"
            strCmd = New OleDb.OleDbCommand(str, oleConn, tx)
            strCmd.Parameters.AddWithValue("@code_DB", ds.Tables("kodang_amount").Rows(j)("code_DB"))
            strCmd.Parameters.AddWithValue("@amount", ds.Tables("kodang_amount").Rows(j)("amount"))
            strCmd.ExecuteNonQuery()
        Next
        pgb.Value += 8

        For j = 0 To ds.Tables("kodang_doc_number").Rows.Count - 1
            str = "INSERT INTO kodang_doc_number (list_number,time_DB,date_DB,user_DB,type_DB,search_date_DB) VALUES (?,?,?,?,?,?)"
            strCmd = New OleDb.OleDbCommand(str, oleConn, tx)
            strCmd.Parameters.AddWithValue("@list_number", ds.Tables("kodang_doc_number").Rows(j)("list_number"))
            strCmd.Parameters.AddWithValue("@time_DB", ds.Tables("kodang_doc_number").Rows(j)("time_DB"))
            strCmd.Parameters.AddWithValue("@date_DB", ds.Tables("kodang_doc_number").Rows(j)("date_DB"))
            strCmd.Parameters.AddWithValue("@user_DB", ds.Tables("kodang_doc_number").Rows(j)("user_DB"))
            strCmd.Parameters.AddWithValue("@type_DB", ds.Tables("kodang_doc_number").Rows(j)("type_DB"))
            strCmd.Parameters.AddWithValue("@search_date_DB", ds.Tables("kodang_doc_number").Rows(j)("search_date_DB"))
            strCmd.ExecuteNonQuery()
        Next
        pgb.Value += 8

        For j = 0 To ds.Tables("kodang_in").Rows.Count - 1
            str = "INSERT INTO kodang_in (list_number,code_DB,num_DB) VALUES (?,?,?)"
            strCmd = New OleDb.OleDbCommand(str, oleConn, tx)
            strCmd.Parameters.AddWithValue("@list_number", ds.Tables("kodang_in").Rows(j)("list_number"))
            strCmd.Parameters.AddWithValue("@code_DB", ds.Tables("kodang_in").Rows(j)("code_DB"))
            strCmd.Parameters.AddWithValue("@num_DB", ds.Tables("kodang_in").Rows(j)("num_DB"))
            strCmd.ExecuteNonQuery()
        Next
        pgb.Value += 8

        For j = 0 To ds.Tables("kodang_out").Rows.Count - 1
            str = "INSERT INTO kodang_out (list_number,code_DB,num_DB) VALUES (?,?,?)"
            strCmd = New OleDb.OleDbCommand(str, oleConn, tx)
            strCmd.Parameters.AddWithValue("@list_number", ds.Tables("kodang_out").Rows(j)("list_number"))
            strCmd.Parameters.AddWithValue("@code_DB", ds.Tables("kodang_out").Rows(j)("code_DB"))
            strCmd.Parameters.AddWithValue("@num_DB", ds.Tables("kodang_out").Rows(j)("num_DB"))
            strCmd.ExecuteNonQuery()
        Next
        pgb.Value += 8


        For j = 0 To ds.Tables("stock").Rows.Count - 1
            str = "INSERT INTO stock (code_DB,name_DB,value_DB,detail_DB) VALUES (?,?,?,?)"
            strCmd = New OleDb.OleDbCommand(str, oleConn, tx)
            strCmd.Parameters.AddWithValue("@code_DB", ds.Tables("stock").Rows(j)("code_DB"))
            strCmd.Parameters.AddWithValue("@name_DB", ds.Tables("stock").Rows(j)("name_DB"))
            strCmd.Parameters.AddWithValue("@value_DB", ds.Tables("stock").Rows(j)("value_DB"))
            strCmd.Parameters.AddWithValue("@detail_DB", ds.Tables("stock").Rows(j)("detail_DB"))
            strCmd.ExecuteNonQuery()
        Next
        pgb.Value += 8

        ' Commit happens before any delete, so the source is emptied only after the copy is stored
        ' in the target.
        tx.Commit()
        oleConn.Close()
        '-------------------------------------------'
        '------------ลบทุกตารางในฐานข้อมูล-----------'
        '-------------------------------------------'
        With oleConn
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = Global_Var.strConn
            .Open()
        End With
        ' These deletes run without a transaction and each takes effect when executed. If a later
        ' one fails, the tables already emptied stay empty.
        str = "DELETE * FROM account"
        strCmd = New OleDb.OleDbCommand(str, oleConn)
        strCmd.ExecuteNonQuery()

        str = "DELETE * FROM kodang_amount"
        strCmd = New OleDb.OleDbCommand(str, oleConn)
        strCmd.ExecuteNonQuery()

        str = "DELETE * FROM kodang_doc_number"
        strCmd = New OleDb.OleDbCommand(str, oleConn)
        strCmd.ExecuteNonQuery()

        str = "DELETE * FROM kodang_in"
        strCmd = New OleDb.OleDbCommand(str, oleConn)
        strCmd.ExecuteNonQuery()

        str = "DELETE * FROM kodang_out"
        strCmd = New OleDb.OleDbCommand(str, oleConn)
        strCmd.ExecuteNonQuery()

        str = "DELETE * FROM stock"
        strCmd = New OleDb.OleDbCommand(str, oleConn)
        strCmd.ExecuteNonQuery()

        oleConn.Close()
        '-----------------------------------------------'
        '----------เปลี่ยนสถานะการ update----------------'
        '-----------------------------------------------'
        With oleConn
            If .State <> ConnectionState.Closed Then .Close()
            ' A third database holds the condition_update table that records the migration state.
            .ConnectionString = Global_Var.strConn_update_version
            .Open()
        End With

        ' Delete-then-insert leaves a '1_3' row with value '1' in place of the '1_2' row. Nothing
        ' checks for an existing '1_3' row, so a repeat run would add another.
        str = "DELETE * FROM condition_update WHERE (version_update='1_2')"
        strCmd3 = New OleDb.OleDbCommand(str, oleConn)
        strCmd3.ExecuteNonQuery()

        str = "INSERT INTO condition_update (version_update,value_update) VALUES ('1_3','1')"
        strCmd2 = New OleDb.OleDbCommand(str, oleConn)
        strCmd2.ExecuteNonQuery()

        oleConn.Close()

        ' The close button appears only after every stage has finished. On an exception it stays
        ' disabled.
        close_btn.Enabled = True
        close_btn.Visible = True
        pgb.Value = 100
        event_txt.Text = "ปรับปรุงฐานข้อมูลเรียบร้อยแล้ว" & vbLf & "โปรดปิดหน้าต่างนี้และเปิดโปรแกรมใหม่อีกครั้ง"
        Cursor.Current = Cursors.Default
        Finally
            ' Dispose runs whether the stages succeed or throw, releasing whichever database the
            ' connection currently points at.
            oleConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Closes only this form. The message set in Load tells the user what to do next.
    ''' </summary>
    Private Sub close_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles close_btn.Click
        Me.Close()
    End Sub
End Class
