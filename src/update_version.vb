' Finds warehouse product codes that have no product details yet, lets the user fill those details
' in one code at a time, and records the version update once none are left. On load, the
' kodang_amount and stock tables are read into Ds_kodang_input2. Every code found in kodang_amount
' but not in stock is collected into kodang_amount_update. Clicking the list loads a code into the
' edit boxes, and Process_edit inserts the stock row and removes that entry. When the update table
' is empty, finality_data writes the condition_update marker through a second connection string
' and closes the form. One connection object, conn5, serves every step.
Partial Public Class update_version
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Both tables are read over one connection, which is closed again before the comparison. If
    ''' kodang_amount is empty, or every code already has a stock row, finality_data runs at once
    ''' and the form closes during Load.
    ''' </summary>
    Private Sub update_version_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '---ตรวจสอบว่าถ้า conn ไว้ ให้ปิดซะ---

        If conn5.State <> ConnectionState.Closed Then
            ' The connection must be closed before its ConnectionString can be reassigned, since
            ' an open OleDbConnection rejects the change.
            conn5.Close()
        End If
        '---ดึง connectionstring ออกมาใช้---
        conn5.ConnectionString = strConn
        conn5.Open()
        '-----------------------------

        '---ล้างค่าใน Ds_kodang_input2---
        Ds_kodang_input2.Clear()

        '---ตรงนี้จะจัดการกับข้อมูล---
        '---เปิดตาราง kodang_amount และ stock มาเพื่อดู code_DB ที่ยังไม่มีชื่อสินค้า เก็บไว้ใน kodang_amount_update---
        adap5 = New OleDb.OleDbDataAdapter("SELECT * FROM kodang_amount", conn5)
        adap5.Fill(Ds_kodang_input2, "kodang_amount")

        adap5 = New OleDb.OleDbDataAdapter("SELECT * FROM stock", conn5)
        adap5.Fill(Ds_kodang_input2, "stock")
        conn5.Close()

        '---จัดการให้รหัสสินค้าที่ในโกดังและยังไม่ใส่ชื่อสินค้า เก็บไว้ใน kodang_amount_update

        If Ds_kodang_input2.Tables("kodang_amount").Rows.Count <> 0 Then
            ' Every kodang_amount row is compared against every stock row. For example, with
            ' warehouse codes A, B, C and stock codes A, C, only B is added to
            ' kodang_amount_update.
            For k As Integer = 0 To Ds_kodang_input2.Tables("kodang_amount").Rows.Count - 1

                ' The flag is reset for each warehouse row. The inner loop does not stop at the
                ' first match, so it scans the whole stock table every time.
                Dim chk As Boolean = False

                If Ds_kodang_input2.Tables("stock").Rows.Count <> 0 Then
                    For j As Integer = 0 To Ds_kodang_input2.Tables("stock").Rows.Count - 1
                        If Ds_kodang_input2.Tables("stock").Rows(j).Item("code_DB") = Ds_kodang_input2.Tables("kodang_amount").Rows(k).Item("code_DB") Then
                            chk = True
                        End If
                    Next
                    '----ถ้าโกดาง กะ สต๊อกมาซ้ำ แสดงว่าสนค้าชิ้นนี้มีข้อมูลสินค้าแล้ว
                    If chk = False Then
                        ' Each warehouse row is judged on its own, so a code that appears twice in
                        ' kodang_amount without a stock row is added twice.
                        Ds_kodang_input2.kodang_amount_update.Addkodang_amount_updateRow(Ds_kodang_input2.Tables("kodang_amount").Rows(k).Item("code_DB"))
                    End If

                Else
                    '---ถ้าสต๊อกมีข้อมูลอยู่ 0 รายการเลย ให้ add ข้อมูลเข้าทั้งหมดได้เลย
                    Ds_kodang_input2.kodang_amount_update.Addkodang_amount_updateRow(Ds_kodang_input2.Tables("kodang_amount").Rows(k).Item("code_DB"))
                End If

            Next

            'ล้าง stock
            Ds_kodang_input2.Tables("stock").Clear()

            '-----ตรวจสอบจำนวน kodang_amount_update ถ้าเป็น 0 ให้อัพเดทข้อมูล
            If Ds_kodang_input2.Tables("kodang_amount_update").Rows.Count = 0 Then
                ' Finalise only when there is nothing left for the user to name.
                Call finality_data()
            End If
        Else
            Call finality_data()
        End If

        '---จบตรงนี้----


    End Sub

    ''' <summary>
    ''' Called both from Load and from Process_edit. Because it ends with Me.Close, any code after
    ''' its call site still runs on a closing form.
    ''' </summary>
    Private Sub finality_data()

        '---ตรวจสอบว่าถ้า conn ไว้ ให้ปิดซะ---

        If conn5.State <> ConnectionState.Closed Then
            conn5.Close()
        End If
        '---ดึง connectionstring ออกมาใช้---
        conn5.ConnectionString = strConn_update_version
        ' From here on conn5 points at the update-version database instead of the stock database.
        conn5.Open()
        '-----------------------------

        '----ให้ลบฐานข้อมูลเดิมของ version นั้น แล้วแทนที่ด้วยค่าใหม่
        Dim del As Object = "DELETE * FROM condition_update WHERE (version_update='1_0')"
        Dim cmd13 As New OleDb.OleDbCommand(del, conn5)
        cmd13.ExecuteNonQuery()

        '---ให้ add ข้อมูลใหม่ เข้าตาราง condition_update---
        Dim add As Object = "INSERT INTO condition_update (version_update,value_update)" & _
                            " VALUES ('" & "1_1" & "','" & "1" & "')"
        Dim cmd15 As New OleDb.OleDbCommand(add, conn5)
        cmd15.ExecuteNonQuery()

        conn5.Close()

        MsgBox("อัพเดทข้อมูลเรียบร้อยแล้ว โปรแกรมจะปิดตัวเองอัตโนมัติ " & vbLf & "และเข้าโปรแกรมใหม่อีกครั้ง", MsgBoxStyle.Information, "อัพเดทเวอร์ชัน")

        ' Closing the form ends the update step once the condition_update row has been written.
        Me.Close()

    End Sub

    Private Sub Process_edit()
        ' Nothing is written unless every edit box passes chk.
        If chk() = True Then
            Cursor.Current = Cursors.WaitCursor
            '---ตรวจสอบว่าถ้า conn ไว้ ให้ปิดซะ---

            If conn5.State = ConnectionState.Open Then
                conn5.Close()
            End If
            '---ดึง connectionstring ออกมาใช้---
            conn5.ConnectionString = strConn
            conn5.Open()
            '-----------------------------

            '---add รหัสสินค้าและข้อมูลสินค้าลงตาราง stock---
            Dim sql As Object = "INSERT INTO stock (code_DB,name_DB,value_DB,detail_DB)" & _
                                " VALUES ("

            ' OleDb binds ? placeholders by position, so the four AddWithValue calls below must
            ' stay in the same order as the column list. The parameter names are not used for
            ' matching.
            sql &= "?,?,?,?)"

            Dim cmd26 As New OleDb.OleDbCommand(sql, conn5)
            cmd26.Parameters.AddWithValue("@code_DB", edit_code_txt.Text)
            cmd26.Parameters.AddWithValue("@name_DB", edit_name_txt.Text)
            cmd26.Parameters.AddWithValue("@value_DB", edit_value_txt.Text)
            cmd26.Parameters.AddWithValue("@detail_DB", edit_detail_txt.Text)
            Try
                cmd26.ExecuteNonQuery()
            Finally
                conn5.Close()
            End Try
            MsgBox("อัพเดทข้อมูลสินค้ารหัส " & edit_code_txt.Text & " ในฐานข้อมูลเรียบร้อยแล้ว", MsgBoxStyle.Information, "อัพเดทข้อมูล")

            edit_code_txt.Text = ""
            edit_name_txt.Text = ""
            edit_detail_txt.Text = ""
            edit_value_txt.Text = ""

            ' The list position is used as the row index, so the list order must match the row
            ' order of kodang_amount_update.
            Ds_kodang_input2.Tables("kodang_amount_update").Rows.RemoveAt(list_input.SelectedIndex)

            '---ยิงoptionไปเพื่อเช็คว่า มี record เหลือในตารางมั้ย--
            If Chk_datainlist() = False Then
                ' When the last pending code has been saved, the update is finalised and the form
                ' closes.
                Call finality_data()
            End If

            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Fields are checked in the order code, name, detail, value. Only a missing code shows a
    ''' message; for the others, the empty box is focused and the function returns False.
    ''' </summary>
    Private Function chk() As Boolean


        If edit_code_txt.Text = "" Then
            MsgBox("เลือกรหัสสินค้าในรายการก่อน", MsgBoxStyle.Exclamation, "อัพเดทข้อมูล")
            Return False

        End If

        If edit_name_txt.Text = "" Then
            edit_name_txt.Focus()
            Return False
        End If

        If edit_detail_txt.Text = "" Then
            edit_detail_txt.Focus()
            Return False
        End If

        If edit_value_txt.Text = "" Then
            edit_value_txt.Focus()
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns True while any code is still waiting for details.
    ''' </summary>
    Private Function Chk_datainlist() As Boolean
        If Ds_kodang_input2.Tables("kodang_amount_update").Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    Private Sub list_input_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles list_input.SelectedIndexChanged
        edit_name_txt.Focus()
        edit_name_txt.SelectAll()
    End Sub

    Private Sub list_input_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles list_input.Click
        Cursor.Current = Cursors.WaitCursor

        ' The other boxes are cleared so that values typed for a previously selected code are not
        ' saved under the new one.
        edit_code_txt.Text = Ds_kodang_input2.Tables("kodang_amount_update").Rows(list_input.SelectedIndex).Item("code_DB")
        edit_name_txt.Text = ""
        edit_detail_txt.Text = ""
        edit_value_txt.Text = ""

        edit_name_txt.Focus()
        edit_name_txt.SelectAll()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub edit_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edit_btn.Click
        Call Process_edit()
    End Sub

    Private Sub edit_name_txt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edit_name_txt.KeyDown
        ' Pressing Enter moves from name to detail only after a code has been picked from the
        ' list.
        If e.KeyCode = Keys.Enter And edit_code_txt.Text <> "" Then
            edit_detail_txt.Focus()
            edit_detail_txt.SelectAll()
        End If
    End Sub

    Private Sub edit_detail_txt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edit_detail_txt.KeyDown
        If e.KeyCode = Keys.Enter And edit_detail_txt.Text <> "" Then
            edit_value_txt.Focus()
            edit_value_txt.SelectAll()
        End If
    End Sub

    Private Sub edit_value_txt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles edit_value_txt.KeyDown
        ' Pressing Enter in the value box saves the entry, which chains name, detail and value
        ' entry into one keyboard flow.
        If e.KeyCode = Keys.Enter And edit_value_txt.Text <> "" Then
            Call Process_edit()
        End If

    End Sub

    Private Sub edit_value_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles edit_value_txt.KeyPress

        ' Only digits and backspace are accepted; every other key is swallowed.
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = vbBack) Then

            ' This condition is true only for the character "0" typed into an empty box, so a
            ' leading zero is refused while "10" can still be typed.
            If (e.KeyChar.ToString.IndexOf("0") = 0 And edit_value_txt.Text = "") Then
                '----กรณีกดตัวเลข 0 เป็นตัวแรก จะให้กรอกไม่ได้ เพราะจะได้ตัวเลขหน้าเศษ
                '----กรณีพิมพ์ 0 ตัวแรกซ้ำ จะไม่แอดเข้าใน textbox อีกต่างหากล่ะ
                e.Handled = True
            Else
                e.Handled = False
            End If

        Else
            e.Handled = True

        End If
    End Sub

    Private Sub edit_value_txt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles edit_value_txt.Leave
        'ตัดเลข 0 หน้าสุดทิ้งซะ
        Dim textstr As Object = edit_value_txt.Text
        ' The loop bound is fixed from the original length, and each pass strips at most one
        ' leading zero. For example, "007" becomes "07" and then "7".
        For j As Integer = 0 To (textstr.Length - 1)
            If textstr.IndexOf("0") = 0 Then
                textstr = textstr.Substring(1)
            End If
        Next

        edit_value_txt.Text = textstr
        ' An empty or all-zero entry becomes "1". For example, "000" is stripped to "" and then
        ' set to "1".
        If edit_value_txt.Text = "" Or edit_value_txt.Text = "0" Then
            edit_value_txt.Text = "1"
        End If

    End Sub
End Class
