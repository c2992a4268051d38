''' <summary>
''' Collects the current water and electric meter readings for the first room row in the shared
''' dataset, showing a prorated rent for the rest of the month. On load it adds a starting row to
''' either meter table that is empty, computes the rent, builds the Thai message and fills the two
''' text boxes from the stored last readings. OK writes the edited readings back into those rows and
''' returns OK. Cancel clears the whole shared dataset and returns Cancel.
''' </summary>
Public Class InputAlertBox_flat_input


    ''' <summary>
    ''' Only "ok" and "cancle" set a DialogResult; any other value still closes the form without
    ''' changing data.
    ''' </summary>
    Private Sub p(ByVal val As String)
        If val = "ok" Then
            stockMN.ds_public.Tables("unit_water").Rows(0).Item("unit_last_DB") = msg_nam_txt.Text
            stockMN.ds_public.Tables("unit_electric").Rows(0).Item("unit_last_DB") = msg_fai_txt.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
        ElseIf val = "cancle" Then
            stockMN.ds_public.Clear()
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If

        Me.Close()
    End Sub
    Private Sub OK_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_btn.Click
        p("ok")
    End Sub

    Private Sub Cancle_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancle_btn.Click
        p("cancle")
    End Sub
    ''' <summary>
    ''' Each part except the year is zero-padded to two digits, giving a 14-character yyyyMMddHHmmss
    ''' value that is used as a row ID suffix.
    ''' </summary>
    Private Function create_list_number() As String
        'this function return the number in year_month_day_hour_minute_second
        Dim day_str, hour_str, minute_str, month_str, second_str, result As String
        month_str = (Now.Month & "")
        day_str = (Now.Day & "")

        hour_str = (Now.Hour & "")
        minute_str = (Now.Minute & "")
        second_str = (Now.Second & "")


        If Len(month_str & "") < 2 Then
            month_str = "0" & month_str
        End If

        If Len(day_str & "") < 2 Then
            day_str = "0" & day_str
        End If
        If Len(hour_str & "") < 2 Then
            hour_str = "0" & hour_str
        End If

        If Len(minute_str & "") < 2 Then
            minute_str = "0" & minute_str
        End If

        If Len(second_str & "") < 2 Then
            second_str = "0" & second_str
        End If
        result = CStr(Now.Year) & month_str & day_str & hour_str & minute_str & second_str
        Return result
    End Function
    Private Sub InputAlertBox_flat_input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim num_of_day_in_month, num_of_day_actual_use, rental_set As Object
        'find the number of day in month from now
        Dim str_sp As Object = Now.Date.ToString("d'/'M'/'yyyy").Split("/")

        ' The result is indexed below by month minus one to get the day count of the current
        ' month.
        num_of_day_in_month = set_date_in_month(CStr(str_sp(2)))
        If ds_public.Tables("unit_water").Rows.Count = 0 Then
            ' A new row holds an ID of "W" plus the timestamp, the room number, two zero readings
            ' and today's date, in the table's column order.
            Dim str() As String = {"W" & create_list_number(), ds_public.Tables("room").Rows(0).Item("room_number_DB"), "0", "0", Now.Date}
            stockMN.ds_public.Tables("unit_water").Rows.Add(str)
        End If
        If ds_public.Tables("unit_electric").Rows.Count = 0 Then
            Dim all_str(4) As Object
            all_str(0) = "E" & create_list_number()
            all_str(1) = stockMN.ds_public.Tables("room").Rows(0).Item("room_number_DB")
            all_str(2) = 0
            all_str(3) = 0
            all_str(4) = Now.Date
            stockMN.ds_public.Tables("unit_electric").Rows.Add(all_str)
        End If
        ' Today is not counted: in a 30-day month, day 10 leaves 20 days.
        num_of_day_actual_use = CInt(num_of_day_in_month(str_sp(1) - 1)) - CInt(str_sp(0))

        ' Rent is prorated as rate times remaining days over month days, so 3000 with 20 of 30
        ' days gives 2000, rounded to a whole number by CInt.
        rental_set = CInt(CInt(stockMN.ds_public.Tables("room").Rows(0).Item("room_rate_DB")) * ((1.0 * num_of_day_actual_use) / CInt(num_of_day_in_month(str_sp(1) - 1))))
        msg_txt.Text = "ห้อง " & stockMN.ds_public.Tables("room").Rows(0).Item("room_number_DB") & " ราคา " & stockMN.ds_public.Tables("room").Rows(0).Item("room_rate_DB") & " บาทต่อเดือน" & vbLf & "วันที่ย้ายเข้า " & str_sp(0) & " " & data_mount(str_sp(1) - 1) & " " & str_sp(2) & " เหลือระยะเวลาจนถึงสิ้นเดือน " & num_of_day_actual_use & " วัน " & vbLf & vbLf & "    คิดค่าห้องเป็นจำนวนเงิน " & rental_set & " บาท " & vbLf

        msg_txt.Text = msg_txt.Text + vbLf + "    โปรดตรวจสอบหน่วยมิเตอร์ไฟและหน่วยมิเตอร์น้ำข้างล่างว่าถูกต้องตามปัจจุบันหรือไม่ ถ้าไม่ถูกต้องโปรดแก้ไขก่อนทำรายการนี้"

        ' These boxes are what OK writes back, so edits here replace the stored readings.
        msg_nam_txt.Text = ds_public.Tables("unit_water").Rows(0).Item("unit_last_DB")
        msg_fai_txt.Text = ds_public.Tables("unit_electric").Rows(0).Item("unit_last_DB")


    End Sub
End Class
