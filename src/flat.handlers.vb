' Adds a text column named date_compare_DB to five tables and fills it for every existing row, and
' also handles list clicks, digit-only keystroke filters and page-setup buttons on the flat form.
' Database work goes through the shared connection conn1. Each block closes conn1 if needed,
' reloads Global_Var.strConn, opens it, and closes it again in Finally. Picking a room in a list
' copies its text into a textbox, and in two cases stores selection state or calls a
' room-processing routine before focusing and selecting that textbox.
Imports System.Data.OleDb
Imports stockMN.Global_function
Imports stockMN.Global_Var

Partial Public Class flat
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs in two Try stages: the first adds the columns, the second reads the five tables and
    ''' writes each row's converted date into the new column. A failure in the first stage other
    ''' than error number 5 shows its message and then still reaches the second stage, so a run
    ''' where the columns already exist can still fill them.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim sql As Object
        Dim cmd As Object
        Dim i As Object

        Dim dat_set As New System.Data.DataSet
        Dim dat_table As Object

        'add field
        Try

            With conn1
                ' ConnectionString can only be assigned while the connection is closed, so it is
                ' closed first whenever it is in any other state.
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = Global_Var.strConn
                .Open()
            End With

            ' The ALTERs run in sequence, so if one throws, the ones after it in this block are
            ' skipped.
            sql = "ALTER TABLE unit_water ADD COLUMN date_compare_DB TEXT(20);"
            cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
            cmd.ExecuteNonQuery()

            sql = "ALTER TABLE unit_electric ADD COLUMN date_compare_DB TEXT(20);"
            cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
            cmd.ExecuteNonQuery()

            sql = "ALTER TABLE rub_jai ADD COLUMN date_compare_DB TEXT(20);"
            cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
            cmd.ExecuteNonQuery()

            sql = "ALTER TABLE bai_nee ADD COLUMN date_compare_DB TEXT(20);"
            cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
            cmd.ExecuteNonQuery()

            sql = "ALTER TABLE room_inout ADD COLUMN date_compare_DB TEXT(20);"
            cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
            cmd.ExecuteNonQuery()


            conn1.Close()
        Catch
            ' Exit Sub here still runs the Finally block below, but it skips the whole fill and
            ' update stage.
            If Err.Number = 5 Then
                MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                conn1.Close()
                Exit Sub
            Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "ข้อผิดพลาด")
            End If


        Finally
            conn1.Close()


        End Try
        'fill
        Try


            With conn1
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = Global_Var.strConn
                .Open()
            End With


            'ระบบไฟ
            'dat_set append by unit_electric
            dat_table = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM unit_electric", conn1)
            ' One adapter variable is reused for all five tables, and each Fill adds a DataTable
            ' named after its source table, which the update loops below look up by name.
            dat_table.Fill(dat_set, "unit_electric")
            'ระบบน้ำ
            'dat_set append by unit_water
            dat_table = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM unit_water", conn1)
            dat_table.Fill(dat_set, "unit_water")

            'ระบบรวบใจ
            'dat_set append by rub_jai
            dat_table = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM rub_jai", conn1)
            dat_table.Fill(dat_set, "rub_jai")


            'ระบบใบแจ้งหนี้
            'dat_set append by bai_nee
            dat_table = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM bai_nee", conn1)
            dat_table.Fill(dat_set, "bai_nee")


            'ระบบเข้าออก
            'dat_set append by room_inout
            dat_table = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM room_inout", conn1)
            dat_table.Fill(dat_set, "room_inout")

            ' The connection is closed and reopened with the same reset pattern before the
            ' updates.
            conn1.Close()
            'update value
            With conn1
                If .State <> ConnectionState.Closed Then .Close()
                .ConnectionString = Global_Var.strConn
                .Open()
            End With

            ' This box is modal, so the updates wait until the user dismisses it, with conn1
            ' already open.
            MsgBox("Start!!!")
            ' Any Fill failure would have jumped to Catch, so when this line runs all five named
            ' tables are present.
            If dat_set.Tables.Count <> 0 Then

                If dat_set.Tables("unit_electric").Rows.Count <> 0 Then
                    For i = 0 To dat_set.Tables("unit_electric").Rows.Count - 1
                        ' The converted date is joined into the SQL text, while index_DB is bound
                        ' as a parameter. OleDb binds by position to the ? marker, so the
                        ' "@index_DB" name does not affect matching.
                        sql = "UPDATE unit_electric SET date_compare_DB=" & Convert_for_compare_date(dat_set.Tables("unit_electric").Rows(i).Item("date_DB")) & " WHERE (index_DB=?)"
                        cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
                        cmd.Parameters.AddWithValue("@index_DB", dat_set.Tables("unit_electric").Rows(i).Item("index_DB"))
                        cmd.ExecuteNonQuery()
                    Next
                End If

                If dat_set.Tables("unit_water").Rows.Count <> 0 Then
                    For i = 0 To dat_set.Tables("unit_water").Rows.Count - 1
                        sql = "UPDATE unit_water SET date_compare_DB=" & Convert_for_compare_date(dat_set.Tables("unit_water").Rows(i).Item("date_DB")) & "" & " WHERE(index_DB=?)"
                        cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
                        cmd.Parameters.AddWithValue("@index_DB", dat_set.Tables("unit_water").Rows(i).Item("index_DB"))
                        cmd.ExecuteNonQuery()
                    Next
                End If

                If dat_set.Tables("rub_jai").Rows.Count <> 0 Then
                    For i = 0 To dat_set.Tables("rub_jai").Rows.Count - 1
                        ' rub_jai and bai_nee take their date from create_date_DB, while the other
                        ' three tables use date_DB.
                        sql = "UPDATE rub_jai SET date_compare_DB=" & Convert_for_compare_date(dat_set.Tables("rub_jai").Rows(i).Item("create_date_DB")) & "" & " WHERE(index_DB=?)"
                        cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
                        cmd.Parameters.AddWithValue("@index_DB", dat_set.Tables("rub_jai").Rows(i).Item("index_DB"))
                        cmd.ExecuteNonQuery()
                    Next
                End If

                If dat_set.Tables("bai_nee").Rows.Count <> 0 Then
                    For i = 0 To dat_set.Tables("bai_nee").Rows.Count - 1
                        sql = "UPDATE bai_nee SET date_compare_DB=" & Convert_for_compare_date(dat_set.Tables("bai_nee").Rows(i).Item("create_date_DB")) & "" & " WHERE(index_DB=?)"
                        cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
                        cmd.Parameters.AddWithValue("@index_DB", dat_set.Tables("bai_nee").Rows(i).Item("index_DB"))
                        cmd.ExecuteNonQuery()
                    Next

                End If

                If dat_set.Tables("room_inout").Rows.Count <> 0 Then
                    For i = 0 To dat_set.Tables("room_inout").Rows.Count - 1
                        sql = "UPDATE room_inout SET date_compare_DB=" & Convert_for_compare_date(dat_set.Tables("room_inout").Rows(i).Item("date_DB")) & "" & " WHERE(index_DB=?)"
                        cmd = New System.Data.OleDb.OleDbCommand(sql, conn1)
                        cmd.Parameters.AddWithValue("@index_DB", dat_set.Tables("room_inout").Rows(i).Item("index_DB"))
                        cmd.ExecuteNonQuery()
                    Next

                End If

            End If

            conn1.Close()
        Catch
            If Err.Number = 5 Then
                MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                conn1.Close()
                Exit Sub
            Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "ข้อผิดพลาด")
            End If


        Finally
            conn1.Close()


        End Try

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns a new DataSet holding one table named ds_table_name, filled from sql. Open is called
    ''' before the Try, so if opening fails the exception reaches the caller. If Fill throws, the
    ''' Finally still closes the connection before the exception propagates.
    ''' </summary>
    Function get_data_by_sql(ByVal sql As String, ByVal ds_table_name As String) As System.Data.DataSet
        Dim dat_set As New System.Data.DataSet
        Dim dat_table As Object

        'fill

        With conn1
            ' Only an Open connection is closed here, unlike the broader not-Closed check in the
            ' button handler.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = Global_Var.strConn
            .Open()

        End With
        Try
            dat_table = New System.Data.OleDb.OleDbDataAdapter(sql, conn1)
            dat_table.Fill(dat_set, ds_table_name)
        Finally
            conn1.Close()
        End Try
        Return dat_set

    End Function

    Private Sub bainee_view_list_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles bainee_view_list.MouseUp
        ' MouseUp with nothing selected, for example a click on empty space, does nothing.
        If bainee_view_list.SelectedItems.Count <> 0 Then
            Dim tab1 = bainee_view_list.SelectedItems(0).Text

            Me.bainee_paid_ID_txt.Text = tab1
            bainee_paid_ID_txt.Focus()
            bainee_paid_ID_txt.SelectAll()
        End If
    End Sub

    Private Sub namfai_can_do_list_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles namfai_can_do_list.MouseUp
        If namfai_can_do_list.SelectedItems.Count <> 0 Then
            Dim tab1 = namfai_can_do_list.SelectedItems(0).Text
            Me.namfai_select_number_txt.Text = tab1
            ' The list's row position is used directly as an index into room_dat, so the list rows
            ' must be in the same order as room_dat. index_select_room and tab3 must both be set
            ' before Process_select_room runs.
            index_select_room = CInt(namfai_can_do_list.SelectedIndices(0).ToString)

            tab3 = room_dat(index_select_room)


            Process_select_room()
            namfai_select_number_txt.Focus()
            namfai_select_number_txt.SelectAll()
        End If
    End Sub

    Private Sub add_room_value_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles add_room_value_txt.KeyPress
        ' Only the digits 0 to 9 and backspace pass. For example, "7" is kept, while "." or "-"
        ' sets Handled and the character is dropped.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True 'ยกเลิกอักขระที่ผู้ใช้เพิ่งพิมพ์
        End If
    End Sub

    Private Sub add_watervalue_value_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles add_watervalue_txt.KeyPress
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True 'ยกเลิกอักขระที่ผู้ใช้เพิ่งพิมพ์
        End If
    End Sub

    Private Sub add_electricvalue_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles add_electricvalue_txt.KeyPress
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True 'ยกเลิกอักขระที่ผู้ใช้เพิ่งพิมพ์
        End If

    End Sub

    Private Sub add_room_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles add_room_txt.KeyPress
        ' The length is checked before the key is added, so typing is allowed while there are 0 to
        ' 3 characters. With "1234" in the box, every key except backspace is rejected, so at most
        ' four characters can be typed.
        If Me.add_room_txt.Text.Length < 4 Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub add_room_txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles add_room_txt.TextChanged

    End Sub

    Private Sub namfai_can_do_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles namfai_can_do_list.SelectedIndexChanged


    End Sub
    Private Sub room_now_view_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles room_now_view.SelectedIndexChanged

    End Sub

    Private Sub room_now_view_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles room_now_view.MouseUp
        If room_now_view.SelectedItems.Count <> 0 Then
            Dim tab1 = room_now_view.SelectedItems(0).Text
            Me.set_roomname_txt.Text = tab1
            ' The picked room is searched as with the search button, so its own rates are shown
            ' and saved.
            Process_set_roomname_search()

            set_roomname_txt.Focus()
            set_roomname_txt.SelectAll()
        End If

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' PaperSize Width and Height are in hundredths of an inch, so A4 shows about 827 x 1169.
        MsgBox(prtPageSetting.PaperSize.PaperName & "  " & prtPageSetting.PaperSize.Width & " x " & prtPageSetting.PaperSize.Height)


    End Sub

    Private Sub Button2_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' x is read from prtPageSetting, not from prtDoc, so the source name shown comes from that
        ' page setting.
        Dim x As System.Drawing.Printing.PaperSource = prtPageSetting.PaperSource
        ' A new custom size is assigned to prtDoc's default page settings. At 100 by 100
        ' hundredths of an inch it is a one-inch square page.
        prtDoc.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize()
        prtDoc.DefaultPageSettings.PaperSize.PaperName = "KODANG"
        prtDoc.DefaultPageSettings.PaperSize.Width = 100
        prtDoc.DefaultPageSettings.PaperSize.Height = 100

        MsgBox(x.SourceName)

        Dim pgsetup As Object = New System.Windows.Forms.PageSetupDialog
        ' The dialog edits a fresh PrintDocument, so choices made in it do not reach prtDoc.
        pgsetup.Document = New System.Drawing.Printing.PrintDocument()

        If pgsetup.ShowDialog() = System.Windows.Forms.DialogResult.OK Then


        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim pgSetDlg As New System.Windows.Forms.PageSetupDialog
        Dim pgDoc As New System.Drawing.Printing.PrintDocument
        ' bShowDialog is never changed before the check below, so the default margins and
        ' landscape setting are always applied.
        Dim bShowDialog As Boolean = False

        With pgSetDlg
            .AllowMargins = True
            .AllowOrientation = True
            .AllowPaper = True
            .AllowPrinter = True
            .ShowHelp = True
            .ShowNetwork = True
            .Document = pgDoc
        End With

        If Not bShowDialog Then
            With pgSetDlg.Document.DefaultPageSettings
                ' Margins are in hundredths of an inch, so 50 gives a half-inch margin on each
                ' side, shown as the dialog's starting values.
                .Margins.Top = 50
                .Margins.Left = 50
                .Margins.Right = 50
                .Margins.Bottom = 50
                .Landscape = True
            End With
        End If

        pgSetDlg.ShowDialog()
    End Sub



    Private Sub bainee_view_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_view_list.SelectedIndexChanged

    End Sub



End Class
