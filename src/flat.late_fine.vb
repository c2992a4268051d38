' Works out a late charge, a month gap and whether a room has a row with status 'a'. find_charge
' sets a due date on the 5th of the month after a billing date, counts the days from it to a
' current date and charges 70 per day. find_diff_month counts months between two month/year
' strings. Is_room_spacing reopens the shared conn1 with strConn, fills from the room table
' through adap1 and closes conn1 again.
Partial Public Class flat
    Inherits System.Windows.Forms.Form

    Private Function find_charge(ByVal tmp_date_para As String, ByVal tmp_date_now_para As String) As Integer
        Dim tmpArr, arrDate_now, tmp_day, tmp_month, CompareNow, CompareUser, sum_ As Object
        tmpArr = tmp_date_para.Split("/")

        sum_ = 0
        ' Both dates are split as day/month/year. The day becomes 5 and the month moves one ahead,
        ' with December rolling into January of the next year, e.g. "20/12/2020" becomes 5/1/2021.
        tmpArr(0) = "5"
        If tmpArr(1) = 12 Then
            tmpArr(2) = CStr(CInt(tmpArr(2) + 1))
        End If
        tmpArr(1) = CStr(CInt(tmpArr(1)) Mod 12 + 1)

        arrDate_now = tmp_date_now_para.Split("/")
        tmp_day = tmpArr(0)
        tmp_month = tmpArr(1)
        If Len(tmp_month & "") < 2 Then
            tmp_month = "0" & tmp_month
        End If
        If Len(tmp_day & "") < 2 Then
            tmp_day = "0" & tmp_day
        End If
        ' Both dates become zero-padded yyyymmdd numbers so one integer comparison orders them,
        ' e.g. 5/1/2021 gives 20210105; anything not strictly later than that is charged 0.
        CompareNow = tmpArr(2) & tmp_month & tmp_day

        tmp_day = arrDate_now(0)
        tmp_month = arrDate_now(1)
        If Len(tmp_month & "") < 2 Then
            tmp_month = "0" & tmp_month
        End If
        If Len(tmp_day & "") < 2 Then
            tmp_day = "0" & tmp_day
        End If
        CompareUser = arrDate_now(2) & tmp_month & tmp_day

        If CInt(CompareUser) > CInt(CompareNow) Then
            Dim after_chg, i As Object
            after_chg = 0
            i = 0
            ' Each year from the due year up to the year before the current one adds 365, or 366
            ' where Is_urudoshi holds. The loops below then take off the offset into the due year
            ' and add the offset into the current year.
            For i = CInt(tmpArr(2)) To CInt(arrDate_now(2)) - 1
                If Is_urudoshi(i) Then
                    after_chg = after_chg + 366
                Else
                    after_chg = after_chg + 365
                End If
            Next
            Dim now_date_in_month, after_chg_date_in_month As Object
            now_date_in_month = set_date_in_month(arrDate_now(2))
            after_chg_date_in_month = set_date_in_month(tmpArr(2))

            For i = 0 To tmpArr(1) - 1
                after_chg = after_chg - (after_chg_date_in_month(i) + 1)
            Next

            after_chg = after_chg - tmpArr(0)

            For i = 0 To arrDate_now(1) - 1
                after_chg = after_chg + (now_date_in_month(i) + 1)
            Next
            after_chg = after_chg + arrDate_now(0)
            sum_ = after_chg * 70
        Else
            sum_ = 0
        End If


        find_charge = sum_
    End Function
    ''' <summary>
    ''' Dates here are month/year. Each year step adds 12 and each month step adds 1, e.g. 3/2020 to
    ''' 5/2021 gives 12 + 2 = 14; each month step back takes 1, e.g. 11/2020 to 2/2021 gives 12 - 9 = 3.
    ''' </summary>
    Private Function find_diff_month(ByVal date1 As String, ByVal date2 As String) As Integer
        Dim tmp_date1, tmp_date2, DiffMonth, i As Object
        tmp_date1 = date1.Split("/")
        tmp_date2 = date2.Split("/")
        DiffMonth = 0
        i = 0
        ' If the second year is not later than the first, this loop adds nothing.
        For i = CInt(tmp_date1(1)) To CInt(tmp_date2(1)) - 1

            DiffMonth = DiffMonth + 12
        Next i

        For i = CInt(tmp_date1(0)) To CInt(tmp_date2(0)) - 1

            DiffMonth = DiffMonth + 1
        Next i

        ' At most one of the two month loops runs, since the other's range is empty.
        For i = CInt(tmp_date2(0)) To CInt(tmp_date1(0)) - 1

            DiffMonth = DiffMonth - 1
        Next i

        find_diff_month = DiffMonth
    End Function
    Private Function Is_room_spacing(ByVal room_number As String) As Boolean
        With conn1
            ' Closing first lets Open succeed even if conn1 was left open.
            If .State <> ConnectionState.Closed Then .Close()
            .ConnectionString = strConn
            .Open()
        End With

        Dim dsTmp As New DataSet
        dsTmp.Clear()

        ' OLE DB binds ? by position, so the single parameter fills it; a Nothing room number is
        ' sent as an empty string.
        adap1 = New OleDb.OleDbDataAdapter("SELECT * FROM room WHERE (room_number_DB=? AND status_DB='a')", conn1)
        adap1.SelectCommand.Parameters.AddWithValue("?", If(room_number, ""))
        adap1.Fill(dsTmp, "room")
        conn1.Close()

        Return dsTmp.Tables("room").Rows.Count <> 0 'true = หรืออยู่ false = ไม่

    End Function
End Class
