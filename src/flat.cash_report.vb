' Builds and reprints a monthly cash receipts and expenditure report for the flat, stored in OleDb
' tables through the shared connection conn1 and adapter adap1. create_rubjai writes one
' rub_jai_chk header keyed by a "month/year" string, then one rub_jai line per room that has meter
' readings, then one line per matching bai_nee entry of the month. this_mounth_Is_created_rubjai
' looks for the current month's header, and the print-back handler finds a chosen month's header,
' loads its lines and passes them to Process_prt. All three build or match the same "month/year"
' key, so its format must stay identical. Before each database step, conn1 is closed if open,
' given strConn and reopened.
Partial Public Class flat
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

#Region "SQL Data Code"
#End Region
    Private Sub create_rubjai()
        MsgBox("โปรแกรมกำลังจะสร้างใบรายงานเงินสดรายรับรายจ่าย", MsgBoxStyle.OkOnly, "แฟลต")
        Cursor.Current = Cursors.WaitCursor
        ' Base number for every ID written in this run: the header gets "RJC" followed by the
        ' base, and each line gets "RJ" followed by the base plus an offset.
        Dim date1_chk_create_now = create_list_number()
        Dim date_for_chk As String
        date_for_chk = Now.Date
        Dim i
        Dim date_for_chk1 = date_for_chk.Split("/")
        ' Keeps the second and third "/"-separated parts of the date text, so a date string such
        ' as "15/3/2567" becomes the key "3/2567".
        date_for_chk = date_for_chk1(1) & "/" & date_for_chk1(2)
        Dim num_pass = 0
        Dim k5
        Dim ds As New DataSet
        Try
            With conn1
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With
            ds.Clear()
            ' Every room is loaded, and an empty room table falls through to the warning in the
            ' Else branch without writing anything.
            adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM room", conn1)
            adap1.Fill(ds, "room")
            conn1.Close()
            If ds.Tables("room").Rows.Count <> 0 Then

                With conn1
                    If .State <> ConnectionState.Closed Then
                        .Close()
                    End If
                    .ConnectionString = strConn
                    .Open()
                End With
                ' The header is inserted before any line, and each line stores the same "RJC" ID
                ' so it can be tied back to this header.
                Dim sql01 = "INSERT INTO rub_jai_chk (" & rub_jai_chk_cols & ") VALUES ("
                sql01 = sql01 & "'RJC" & date1_chk_create_now & "','" & date_for_chk & "')"
                Dim comd01 As New OleDb.OleDbCommand(sql01, conn1)
                comd01.ExecuteNonQuery()
                conn1.Close()
                Dim ds2 As New DataSet
                Dim k1
                Dim k4
                For i = 0 To ds.Tables("room").Rows.Count - 1
                    With conn1
                        If .State <> ConnectionState.Closed Then
                            .Close()
                        End If
                        .ConnectionString = strConn
                        .Open()
                    End With
                    ds2.Clear()
                    ' Sorting by index_DB puts the latest reading last, which is the row picked
                    ' through k1 and k4 below.
                    adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM unit_electric WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                    adap1.SelectCommand.Parameters.AddWithValue("?", ds.Tables("room").Rows(i)("room_number_DB").ToString())
                    adap1.Fill(ds2, "unit_electric")
                    adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM unit_water WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                    adap1.SelectCommand.Parameters.AddWithValue("?", ds.Tables("room").Rows(i)("room_number_DB").ToString())
                    adap1.Fill(ds2, "unit_water")
                    conn1.Close()
                    ' A room missing either water or electric readings gets no line, but its loop
                    ' index is still used up, so line IDs can have gaps.
                    If ds2.Tables("unit_electric").Rows.Count <> 0 And ds2.Tables("unit_water").Rows.Count <> 0 Then
                        With conn1
                            If .State <> ConnectionState.Closed Then
                                .Close()
                            End If
                            .ConnectionString = strConn
                            .Open()
                        End With
                        k4 = ds2.Tables("unit_water").Rows.Count - 1
                        k1 = ds2.Tables("unit_electric").Rows.Count - 1

                        Dim sql05 = "INSERT INTO rub_jai (" & rubjai_cols & ") VALUES ("
                        ' Arithmetic binds tighter than "&", so the sum is formed before
                        ' concatenation: with a numeric base of 100 and i = 2 the ID is RJ102.
                        ' Each charge is the rate times the units used on the latest reading, e.g.
                        ' rate 18 with readings 120 to 135 gives 18 × 15 = 270.
                        sql05 = sql05 & "'RJ" & date1_chk_create_now + i & "','" & ds.Tables("room").Rows(i)("room_number_DB") & "','" & Now.Date & "','" & ds.Tables("room").Rows(i)("status_DB") & "','" & CInt(ds.Tables("room").Rows(i)("room_rate_DB")) & "','" & CInt(ds.Tables("room").Rows(i)("meter_protect_rate_DB")) & "','" & CInt(ds.Tables("room").Rows(i)("center_rate_DB")) & "','" & CInt(ds.Tables("room").Rows(i)("water_rate_DB")) * (CInt(ds2.Tables("unit_water").Rows(k4)("unit_last_DB")) - CInt(ds2.Tables("unit_water").Rows(k4)("unit_first_DB"))) & "','" & CInt(ds.Tables("room").Rows(i)("electric_rate_DB")) * (CInt(ds2.Tables("unit_electric").Rows(k1)("unit_last_DB")) - CInt(ds2.Tables("unit_electric").Rows(k1)("unit_first_DB"))) & "','" & 0 & "','" & 0 & "','" & 0 & "','" & "RJC" & date1_chk_create_now & "','" & ds2.Tables("unit_water").Rows(k4)("index_DB") & "','" & ds2.Tables("unit_electric").Rows(k1)("index_DB") & "','"
                        ' The final column holds today's date in the form given by
                        ' Global_function.Convert_for_compare_date.
                        sql05 = sql05 & Global_function.Convert_for_compare_date(CStr(Now.Date)) & "')"
                        Dim comd05 As New OleDb.OleDbCommand(sql05, conn1)
                        comd05.ExecuteNonQuery()
                        conn1.Close()

                    End If

                Next
                ' When the For loop ends, i is one past the last index, so 10 rooms leave i = 10
                ' and k5 = 11.
                k5 = i + 1

                conn1.Close()
                With conn1
                    If .State <> ConnectionState.Closed Then
                        .Close()
                    End If
                    .ConnectionString = strConn
                    .Open()
                End With
                ds.Clear()
                Dim sql1
                sql1 = "SELECT * FROM bai_nee WHERE ((status_DB='m' OR status_DB='o') AND create_date_DB LIKE ?) ORDER by index_DB DESC"
                adap1 = New OleDb.OleDbDataAdapter(sql1, conn1)
                ' The pattern "%/" plus the key matches create_date_DB values ending in, for
                ' example, "/3/2567". Only entries of the current month with status m or o are
                ' returned.
                adap1.SelectCommand.Parameters.AddWithValue("?", "%/" & date_for_chk)
                adap1.Fill(ds, "bai_nee")
                conn1.Close()
                If ds.Tables("bai_nee").Rows.Count <> 0 Then
                    Dim k2
                    Dim k3
                    For i = 0 To ds.Tables("bai_nee").Rows.Count - 1


                        With conn1
                            If .State <> ConnectionState.Closed Then
                                .Close()
                            End If
                            .ConnectionString = strConn
                            .Open()
                        End With
                        ds2.Clear()
                        adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM unit_electric WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                        adap1.SelectCommand.Parameters.AddWithValue("?", ds.Tables("bai_nee").Rows(i)("room_number_DB").ToString())
                        adap1.Fill(ds2, "unit_electric")
                        adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM unit_water WHERE ( room_number_DB=?) ORDER BY index_DB", conn1)
                        adap1.SelectCommand.Parameters.AddWithValue("?", ds.Tables("bai_nee").Rows(i)("room_number_DB").ToString())
                        adap1.Fill(ds2, "unit_water")
                        conn1.Close()
                        With conn1
                            If .State <> ConnectionState.Closed Then
                                .Close()
                            End If
                            .ConnectionString = strConn
                            .Open()
                        End With
                        k3 = ds2.Tables("unit_water").Rows.Count - 1
                        k2 = ds2.Tables("unit_electric").Rows.Count - 1

                        Dim status As String = ""
                        Dim room_value As Integer = 0

                        ' Status m records a room value of 0, and status o copies room_value_DB.
                        ' The query allows no other status.
                        If ds.Tables("bai_nee").Rows(i)("status_DB") = "m" Then
                            status = "m"
                            room_value = 0
                        ElseIf ds.Tables("bai_nee").Rows(i)("status_DB") = "o" Then
                            status = "o"
                            room_value = ds.Tables("bai_nee").Rows(i)("room_value_DB")
                        End If
                        Dim sql03 = "INSERT INTO rub_jai (" & rubjai_cols & ") VALUES ("
                        ' The offset i + k5 places these IDs after all room lines: with base 100
                        ' and 10 rooms, the first entry gets RJ111. Charges and meter IDs are
                        ' copied from the bai_nee row as stored, not recalculated.
                        sql03 = sql03 & "'RJ" & date1_chk_create_now + i + k5 & "','" & ds.Tables("bai_nee").Rows(i)("room_number_DB") & "','" & Now.Date & "','" & status & "','" & room_value & "','" & CInt(ds.Tables("bai_nee").Rows(i)("water_meter_value_DB")) & "','" & CInt(ds.Tables("bai_nee").Rows(i)("center_value_DB")) & "','" & ds.Tables("bai_nee").Rows(i)("water_value_DB") & "','" & ds.Tables("bai_nee").Rows(i)("electric_value_DB") & "','" & 0 & "','" & 0 & "','" & 0 & "','" & "RJC" & date1_chk_create_now & "','" & ds.Tables("bai_nee").Rows(i)("unit_water_ID_DB") & "','" & ds.Tables("bai_nee").Rows(i)("unit_electric_ID_DB") & "','"
                        sql03 = sql03 & Global_function.Convert_for_compare_date(CStr(Now.Date)) & "')"
                        Dim comd03 As New OleDb.OleDbCommand(sql03, conn1)
                        comd03.ExecuteNonQuery()
                        conn1.Close()
                    Next
                End If


                ' The month part of the key is used minus one as the index into data_mount, and
                ' the year part is shown unchanged.
                Dim text1 As String = "ใบรายงานเงินสดประจำเดือน " & data_mount(CInt(date_for_chk1(1) - 1)) & " พ.ศ." & (date_for_chk1(2))
                MsgBox(text1 & " ถูกสร้างเรียบร้อยแล้ว" & vbLf & "", MsgBoxStyle.Information, "แฟลต")

                ' The creation is recorded first, then the button is disabled so the report cannot
                ' be built again from this form.
                process_Is_created_rubjai()
                rubjai_create_btn.Enabled = False

            Else
                MsgBox("ไม่มีข้อมูลห้องโปรดตรวจสอบ", MsgBoxStyle.Exclamation, "แฟลต")
                conn1.Close()
            End If

        Catch ex As Exception
            ' Only error number 5 leaves early; any other error shows its description. The
            ' Finally block closes the connection on every path.
            If Err.Number = 5 Then
                MsgBox("เกิดข้อผิดพลาดระหว่างการติดต่อกับฐานข้อมูลโปรดลองอีกครั้ง", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                output_save_btn.Focus()
                conn1.Close()
                Exit Sub
            Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "ข้อผิดพลาด")
            End If
        Finally
            conn1.Close()
        End Try
        ' This point is reached after success, after the no-room branch, or after any error other
        ' than number 5.
        conn1.Close()
        Cursor.Current = Cursors.Default
    End Sub

#Region "rubjai print back"
    ''' <summary>
    ''' Reprints an earlier month's report after the user confirms.
    ''' </summary>
    Private Sub rubjai_printback_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rubjai_printback_btn.Click
        Dim result = MsgBox("คุณต้องการพิมพ์ใบรายงานเงินสด รายรับ รายจ่าย ย้อนหลังใช่หรือไม่", MsgBoxStyle.YesNo, "แฟลต")
        If result = MsgBoxResult.Yes Then
            ' print_state_now stays "rubjai" only while Process_prt runs and is cleared
            ' afterwards.
            print_state_now = "rubjai"
            Dim ds As DataSet
            With conn1
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = strConn
                .Open()
            End With

            ds = New DataSet

            adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM rub_jai_chk WHERE (date_create_DB=?)", conn1)
            ' The key is compared as exact text, so the chosen month and year must match the form
            ' written by create_rubjai, e.g. "3/2567" and not "03/2567".
            adap1.SelectCommand.Parameters.AddWithValue("?", rubjai_month.SelectedValue & "/" & rubjai_year.SelectedValue)

            adap1.Fill(ds, "rub_jai_chk")
            conn1.Close()
            If ds.Tables("rub_jai_chk").Rows.Count <> 0 Then
                With conn1
                    If .State <> ConnectionState.Closed Then
                        .Close()
                    End If
                    .ConnectionString = strConn
                    .Open()
                End With
                adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM rub_jai WHERE (ID_DB=?) ORDER by room_number_DB", conn1)
                ' Only the first header found for the month is used, and its lines are fetched in
                ' room number order.
                adap1.SelectCommand.Parameters.AddWithValue("?", ds.Tables("rub_jai_chk").Rows(0)("ID_DB").ToString())
                adap1.Fill(ds, "rub_jai")
                conn1.Close()
                data_for_print.Clear()
                ' data_for_print is replaced by this DataSet, which holds both the header table
                ' and the line table.
                data_for_print = ds
                ' The running totals are reset so that Process_prt sums only this report's lines.
                rairub_sum = 0
                raijai_water_sum = 0
                raijai_electric_sum = 0
                raijai_other_sum = 0

                Process_prt()
            Else
                MsgBox("เดือนปีดังกล่าวไม่มีข้อมูลใบรายงานเงินสด", MsgBoxStyle.Exclamation, "แฟลต")
            End If
            print_state_now = ""
        Else
            'No
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Returns True when a header row exists for the current month, and False otherwise.
    ''' </summary>
    Private Function this_mounth_Is_created_rubjai() As Boolean
        With conn1
            If .State <> ConnectionState.Closed Then
                .Close()
            End If
            .ConnectionString = strConn
            .Open()
        End With


        Dim date_for_chk As String
        date_for_chk = Now.Date
        Dim date_for_chk1 = date_for_chk.Split("/")
        Dim ds As DataSet
        ds = New DataSet
        ds.Clear()

        adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM rub_jai_chk WHERE (date_create_DB=?)", conn1)
        ' Builds the same "month/year" key as create_rubjai, so both must derive it in the same
        ' way.
        adap1.SelectCommand.Parameters.AddWithValue("?", date_for_chk1(1) & "/" & date_for_chk1(2))
        adap1.Fill(ds, "rub_jai_chk")
        conn1.Close()

        Dim result As Boolean
        If ds.Tables("rub_jai_chk").Rows.Count = 0 Then
            result = False
        Else
            result = True
        End If

        Return result
    End Function

End Class
