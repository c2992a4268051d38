' Looks up a room by the number typed into the move-out box. When the room holds one of four
' occupant statuses, it fills in the move-out details and enables saving. Otherwise it warns,
' disables those controls and reselects the number so it can be retyped. The two search buttons
' call the input and output lookup routines, and create_list_number builds a digit string from the
' current clock.
Imports System.Data.OleDb

Partial Public Class flat
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
    ' หมายเลขห้อง
    Private Sub Process_output_number_search()
        ds_output.Clear()
        ' The result of search_room replaces ds_output, and only the first row of its "room" table
        ' is read below.
        ds_output = search_room(Ds_flat_01_2, output_number_txt.Text)
        '-------- Start Validate หมายเลขห้องถูกต้อง--------
        If ds_output.Tables("room").Rows.Count <> 0 Then
            ' Only statuses b, c, d and e count as occupied, and any other status is treated as a
            ' vacant room.
            If ds_output.Tables("room").Rows(0).Item("status_DB") = "b" Or ds_output.Tables("room").Rows(0).Item("status_DB") = "c" Or ds_output.Tables("room").Rows(0).Item("status_DB") = "d" Or ds_output.Tables("room").Rows(0).Item("status_DB") = "e" Then
                output_detail_group.Enabled = True
                output_save_btn.Enabled = True
                output_name_txt.Text = ds_output.Tables("room").Rows(0).Item("name_DB")
                output_lastname_txt.Text = ds_output.Tables("room").Rows(0).Item("lastname_DB")
                output_ident_txt.Text = ds_output.Tables("room").Rows(0).Item("ident_DB")
                output_madjam_txt.Text = ds_output.Tables("room").Rows(0).Item("madjam_DB")
                If ds_output.Tables("room").Rows(0).Item("status_DB") = "b" Then
                    output_type.Text = "ผู้เช่าห้องทั่วไป"
                ElseIf ds_output.Tables("room").Rows(0).Item("status_DB") = "c" Then
                    output_type.Text = "แม่"
                ElseIf ds_output.Tables("room").Rows(0).Item("status_DB") = "d" Then
                    output_type.Text = "แม่บ้าน"
                ElseIf ds_output.Tables("room").Rows(0).Item("status_DB") = "e" Then
                    output_type.Text = "ลูกน้อง"
                End If


                ' tab1_2 keeps the matched room number after this routine ends.
                tab1_2 = ds_output.Tables("room").Rows(0).Item("room_number_DB")
            Else '---ห้องนี้ว่างอยู่แล้ว---
                MsgBox("ห้องนี้ว่างอยู่แล้ว", MsgBoxStyle.Critical, "แฟลต")
                output_detail_group.Enabled = False
                output_save_btn.Enabled = False
                ' Focus and SelectAll let the user overwrite the rejected number directly.
                output_number_txt.Focus()
                output_number_txt.SelectAll()
                Exit Sub
            End If
        Else '---หมายเลขห้องไม่ถูกต้อง---
            MsgBox("หมายเลขห้องไม่ถูกต้อง", MsgBoxStyle.Critical, "แฟลต")
            output_detail_group.Enabled = False
            output_save_btn.Enabled = False
            output_number_txt.Focus()
            output_number_txt.SelectAll()
            Exit Sub
        End If

    End Sub

    Private Sub input_search_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles input_search_btn.Click
        Process_input_number_search()
    End Sub
    Private Sub output_search_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles output_search_btn.Click
        Process_output_number_search()
    End Sub
    ''' <summary>
    ''' Now is read once, so every part comes from the same instant and stays consistent even across
    ''' a minute or hour rollover.
    ''' </summary>
    Private Function create_list_number() As String
        Dim dd, mm, yy, hh, nn, ss, time_number As String
        Dim w As Date
        w = Now
        mm = w.Month & ""
        dd = w.Day & ""
        hh = w.Hour & ""
        nn = w.Minute & ""
        ss = w.Second & ""

        ' A single-digit part gets a leading zero so that each part takes two characters, so month
        ' 3 becomes "03" while minute 45 stays "45".
        If Len(mm & "") < 2 Then mm = "0" & mm
        If Len(dd & "") < 2 Then dd = "0" & dd
        If Len(hh & "") < 2 Then hh = "0" & hh
        If Len(nn & "") < 2 Then nn = "0" & nn
        If Len(ss & "") < 2 Then ss = "0" & ss

        ' The year is not padded, so with a four-digit year the result is 14 digits long.
        time_number = CType(w.Year, String) + mm + dd + hh + nn + ss
        Return time_number
    End Function
End Class
