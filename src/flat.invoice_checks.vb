' Works out each month's billing state and sets the invoice and customs-form buttons from it.
' Every method splits the current date's short-date text on "/", treating part 0 as the day, part
' 1 as the month and part 2 as the year, so all of them depend on the machine's date format. The
' two process_ methods ask the database checks whether this month's records exist and compare the
' day with fix_date before they enable, disable or relabel buttons. Each database check closes
' conn1 if it is open, reopens it with Global_Var.strConn, fills a fresh DataSet and closes it
' again.
Imports System.Data.OleDb


Partial Public Class flat
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Both branches set the same captions, labelled with the current month's name from
    ''' Global_Var.data_mount at index month minus one; the branches differ only in which button is
    ''' enabled. If this month's form already exists, printing is allowed and creating it again is
    ''' blocked.
    ''' </summary>
    Private Sub process_Is_created_rubjai()

        Dim arrdate
        Dim date_now_use As Date = Now
        arrdate = CStr(date_now_use.Date).Split("/")


        If (Me.this_mounth_Is_created_rubjai()) Then
            Me.rubjai_create_btn.Text = "สร้างใบส่งศุลกากร ประจำ เดือน " + Global_Var.data_mount(CType(arrdate(1), Integer) - 1) + " พ.ศ." & arrdate(2)
            Me.rubjai_print_btn.Text = "พิมพ์ใบส่งศุลกากร ประจำ เดือน " + Global_Var.data_mount(CType(arrdate(1), Integer) - 1) + " พ.ศ." & arrdate(2)
            Me.rubjai_create_btn.Enabled = False
            Me.rubjai_print_btn.Enabled = True

        Else
            Me.rubjai_create_btn.Text = "สร้างใบส่งศุลกากร ประจำ เดือน " + Global_Var.data_mount(CType(arrdate(1), Integer) - 1) + " พ.ศ." & arrdate(2)
            Me.rubjai_print_btn.Text = "พิมพ์ใบส่งศุลกากร ประจำ เดือน " + Global_Var.data_mount(CType(arrdate(1), Integer) - 1) + " พ.ศ." & arrdate(2)
            Me.rubjai_create_btn.Enabled = True
            Me.rubjai_print_btn.Enabled = False

        End If

    End Sub


    ''' <summary>
    ''' Picks the invoice month to show from two inputs: whether this month's invoices exist and
    ''' whether today's day number is past fix_date.
    ''' </summary>
    Private Sub process_Is_created_bainee()

        Dim arrdate
        Dim date_now_use As Date = Now
        arrdate = CStr(date_now_use.Date).Split("/")


        Me.bainee_view_bainee_btn.Enabled = True
        ' The view button is enabled and the view refreshed on every call, whichever branch
        ' follows.
        process_view_bainee()


        ' Invoices exist and the cutoff day has passed, so printing is enabled and creating is
        ' disabled.
        If ((Me.this_mounth_Is_created_bainee()) And (CType((arrdate(0)), Integer) > fix_date)) Then

            Me.bainee_create_bainee_btn.Enabled = False
            Me.bainee_print_all_btn.Enabled = True

            If (Not (Me.this_mounth_Is_created_bainee())) Then

                Dim MMbillpaper As Object = CType((arrdate(1)), Integer)
                Dim YYbillpaper As Object = CType((arrdate(2)), Integer)

                ' The caption uses index MMbillpaper - 2, which is the previous month. For month 5
                ' that is index 3, the fourth month. For January the month becomes 13 and the year
                ' drops by one, so the index is 11, the twelfth month of the previous year. The
                ' comparison with 1 also matches the text "01", because the string is converted to
                ' a number.
                If (arrdate(1) = 1) Then MMbillpaper = 13 : YYbillpaper = YYbillpaper - 1

                Me.bainee_print_all_btn.Text = "พิมพ์ใบแจ้งหนี้ของเดือน " + Global_Var.data_mount(MMbillpaper - 2) + " พ.ศ." & YYbillpaper & " ทั้งหมด"
                Me.bainee_create_bainee_group.Text = "ใบแจ้งหนี้ประจำเดือน " + Global_Var.data_mount(MMbillpaper - 2) + " พ.ศ." & YYbillpaper & " ได้ถูกสร้างแล้ว"
            Else
                Me.bainee_print_all_btn.Text = "พิมพ์ใบแจ้งหนี้ของเดือน " + Global_Var.data_mount(arrdate(1) - 1) + " พ.ศ." & arrdate(2) & " ทั้งหมด"
                Me.bainee_create_bainee_group.Text = "ใบแจ้งหนี้ประจำเดือน " + Global_Var.data_mount(arrdate(1) - 1) + " พ.ศ." & arrdate(2) & " ได้ถูกสร้างแล้ว"
            End If


        Else

            Me.bainee_create_bainee_btn.Enabled = True
            Me.bainee_print_all_btn.Enabled = False

            ' No invoices exist yet and the cutoff day has passed, so the group offers to create
            ' invoices for the current month.
            If (CType((arrdate(0)), Integer) > fix_date) Then
                Me.bainee_create_bainee_group.Text = "สร้างใบแจ้งหนี้ประจำเดือน " + Global_Var.data_mount(arrdate(1) - 1) + " พ.ศ." & arrdate(2)
            Else

                ' The cutoff day has not passed, so creation stays disabled and printing stays
                ' enabled whether or not this month's invoices exist.
                Me.bainee_create_bainee_btn.Enabled = False
                Me.bainee_print_all_btn.Enabled = True

                ' Before the cutoff, with no invoices for this month yet, the captions point at
                ' the previous month using the same January wrap as above.
                If (Not (Me.this_mounth_Is_created_bainee())) Then
                    Dim MMbillpaper As Object = CType((arrdate(1)), Integer)
                    Dim YYbillpaper As Object = CType((arrdate(2)), Integer)

                    If (arrdate(1) = 1) Then MMbillpaper = 13 : YYbillpaper = YYbillpaper - 1

                    Me.bainee_print_all_btn.Text = "พิมพ์ใบแจ้งหนี้ของเดือน " + Global_Var.data_mount(MMbillpaper - 2) + " พ.ศ." & YYbillpaper & " ทั้งหมด"
                    Me.bainee_create_bainee_group.Text = "ใบแจ้งหนี้ประจำเดือน " + Global_Var.data_mount(MMbillpaper - 2) + " พ.ศ." & YYbillpaper & " ได้ถูกสร้างแล้ว"
                Else
                    Me.bainee_print_all_btn.Text = "พิมพ์ใบแจ้งหนี้ของเดือน " + Global_Var.data_mount(arrdate(1) - 1) + " พ.ศ." & arrdate(2) & " ทั้งหมด"
                    Me.bainee_create_bainee_group.Text = "ใบแจ้งหนี้ประจำเดือน " + Global_Var.data_mount(arrdate(1) - 1) + " พ.ศ." & arrdate(2) & " ได้ถูกสร้างแล้ว"
                End If


            End If

        End If

    End Sub


    Private Sub bainee_create_bainee_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_create_bainee_btn.Click

        create_bainee()

    End Sub


    ''' <summary>
    ''' Returns True when bai_nee_chk holds at least one row whose date_create_DB equals the current
    ''' "month/year" text. Because the match is on that text, it must be stored in exactly the same
    ''' form as this split produces.
    ''' </summary>
    Private Function this_mounth_Is_created_bainee() As Boolean

        Dim ds1 As DataSet
        Dim arrdate


        With conn1
            ' The connection is closed first so that Open does not fail on a connection that is
            ' still open from an earlier call.
            If (.State <> ConnectionState.Closed) Then
                .Close()
            End If

            .ConnectionString = Global_Var.strConn
            .Open()

        End With


        Dim date_now_use As Date = Now
        arrdate = CStr(date_now_use.Date).Split("/")

        ds1 = New DataSet
        ds1.Clear()
        Me.adap1 = New OleDbDataAdapter("SELECT * FROM bai_nee_chk WHERE (date_create_DB=?)", Me.conn1)
        Me.adap1.SelectCommand.Parameters.AddWithValue("?", arrdate(1) & "/" & arrdate(2))
        Me.adap1.Fill(ds1, "bai_nee_chk")
        conn1.Close()

        Return (Not (ds1.Tables("bai_nee_chk").Rows.Count = 0))

    End Function


    ''' <summary>
    ''' Loads every room whose status_DB is not 'a'. For each room it reads the water and electric
    ''' meter rows dated from fix_date of this month up to the last day of the month.
    ''' </summary>
    Private Function Is_namfai_typed() As Boolean


        Dim is_any_index_No_put As Boolean = False
        Dim ds1 As DataSet
        Dim i
        Dim arrdate
        Dim last_date_in_this_month

        With conn1
            If (.State <> ConnectionState.Closed) Then
                .Close()
            End If

            .ConnectionString = Global_Var.strConn
            .Open()
        End With

        Dim date_now_use As Date = Now
        arrdate = CStr(date_now_use.Date).Split("/")

        ds1 = New DataSet
        ds1.Clear()
        Me.adap1 = New OleDbDataAdapter("SELECT * FROM room WHERE (NOT status_DB='a')", Me.conn1)
        Me.adap1.Fill(ds1, "room")
        conn1.Close()

        If (Not (ds1.Tables("room").Rows.Count = 0)) Then

            ' The end of the range is worked out once, before the loop, and reused as the upper
            ' bound for every room.
            last_date_in_this_month = last_date_in_this_month_cal(CStr(Now.Date))

            For i = 0 To (ds1.Tables("room").Rows.Count) - 1

                With Me.conn1
                    If (.State <> ConnectionState.Closed) Then
                        .Close()
                    End If

                    .ConnectionString = Global_Var.strConn
                    .Open()
                End With

                Me.adap1 = New OleDbDataAdapter("SELECT * FROM unit_water WHERE (room_number_DB=? AND (date_DB>=? AND date_DB<=?)) ORDER BY date_DB DESC", Me.conn1)
                Me.adap1.SelectCommand.Parameters.AddWithValue("?", ds1.Tables("room").Rows(i)("room_number_DB"))
                Me.adap1.SelectCommand.Parameters.AddWithValue("?", Me.fix_date & "/" & arrdate(1) & "/" & arrdate(2))
                Me.adap1.SelectCommand.Parameters.AddWithValue("?", last_date_in_this_month)
                ' Each room's rows are appended to the same unit_water and unit_electric tables in
                ' ds1, so after the loop those tables hold the rows for all rooms.
                Me.adap1.Fill(ds1, "unit_water")

                Me.adap1 = New OleDbDataAdapter("SELECT * FROM unit_electric WHERE (room_number_DB=? AND (date_DB>=? AND date_DB<=?)) ORDER BY date_DB DESC", Me.conn1)
                Me.adap1.SelectCommand.Parameters.AddWithValue("?", ds1.Tables("room").Rows(i)("room_number_DB"))
                Me.adap1.SelectCommand.Parameters.AddWithValue("?", Me.fix_date & "/" & arrdate(1) & "/" & arrdate(2))
                Me.adap1.SelectCommand.Parameters.AddWithValue("?", last_date_in_this_month)
                Me.adap1.Fill(ds1, "unit_electric")

                conn1.Close()
            Next

            ' Each collected meter row is shown in its own message box, giving its date, index and
            ' room number.
            For i = 0 To (ds1.Tables("unit_water").Rows.Count) - 1
                MsgBox(ds1.Tables("unit_water").Rows(i)("date_DB") & " " & ds1.Tables("unit_water").Rows(i)("index_DB") & " " & ds1.Tables("unit_water").Rows(i)("room_number_DB"))
            Next

            For i = 0 To (ds1.Tables("unit_electric").Rows.Count) - 1
                MsgBox(ds1.Tables("unit_electric").Rows(i)("date_DB") & " " & ds1.Tables("unit_electric").Rows(i)("index_DB") & " " & ds1.Tables("unit_electric").Rows(i)("room_number_DB"))
            Next

        End If

        ' Clearing ds1 empties all of its tables, the room rows and the meter rows alike.
        ds1.Clear()

        Return is_any_index_No_put

    End Function


    ''' <summary>
    ''' Builds a "day/month/year" string for the last day of the month in date_now. The year is
    ''' passed to Global_function.set_date_in_month, and the result is indexed by month minus one to
    ''' get the day count. For example, input "15/04/Y" returns days_in_month(3) &amp; "/04/Y",
    ''' keeping the month and year text as they were given.
    ''' </summary>
    Public Function last_date_in_this_month_cal(ByVal date_now As String) As String

        Dim days_in_month
        Dim arrdate
        arrdate = date_now.Split("/")

        days_in_month = Global_function.set_date_in_month(CStr(arrdate(2)))

        date_now = days_in_month(arrdate(1) - 1) & "/" & arrdate(1) & "/" & arrdate(2)

        Return date_now

    End Function

    ''' <summary>
    ''' Refreshes the invoice view on request, the same refresh process_Is_created_bainee runs on
    ''' every call.
    ''' </summary>
    Private Sub bainee_view_bainee_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bainee_view_bainee_btn.Click

        process_view_bainee()

    End Sub


End Class
