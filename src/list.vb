''' <summary>
''' Maintains the stock product table through add, edit and soft delete, listing the active products
''' in list_view. Process_view fills DsforDt1 and list_view in the same order, so a clicked item's
''' index finds its DataRow. Is_product fills Ds_del1, which code_txt_KeyDown then reads. Every
''' successful change ends in clear_input, which empties the boxes and re-reads the list.
''' </summary>
Public Class list

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub list_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Process_view()
    End Sub

    ''' <summary>
    ''' Products on sale. A deleted product keeps its row, marked isdeleted_DB 'y', so that the
    ''' warehouse still finds its name; it only leaves this list.
    ''' </summary>
    Private Sub Process_view()
        ' Cleared before the fill so the table holds only this fill's rows.
        DsforDt1.Clear()
        fill_sql(DsforDt1, "stock", "SELECT * FROM stock WHERE isdeleted_DB=? ORDER BY code_DB", "n")
        list_view.Items.Clear()
        For Each r As DataRow In DsforDt1.stock.Rows
            list_view.Items.Add(New ListViewItem(New String() {r.Item("code_DB") & "", r.Item("name_DB") & "", r.Item("value_DB") & "", r.Item("detail_DB") & ""}))
        Next
    End Sub

    ''' <summary>
    ''' Only active rows, those with isdeleted_DB 'n', count. When none is found it shows the
    ''' not-found message itself and returns False, so callers just return. The row found stays in
    ''' Ds_del1 for code_txt_KeyDown.
    ''' </summary>
    Private Function Is_product(ByVal code As String) As Boolean
        Ds_del1.Clear()
        fill_sql(Ds_del1, "stock", "SELECT * FROM stock WHERE code_DB=? AND isdeleted_DB=?", code, "n")
        If Ds_del1.stock.Rows.Count = 0 Then
            MsgBox("รหัสสินค้า " & code & " ไม่มีอยู่ในฐานข้อมูล", MsgBoxStyle.Information, "ฐานข้อมูลสินค้า")
            Return False
        End If
        Return True
    End Function

    Private Function chk_input() As Boolean
        ' Code, name and price are required; the detail may be empty.
        If code_txt.Text = "" Or name_txt.Text = "" Or value_txt.Text = "" Then
            MsgBox("โปรดกรอกรหัสสินค้า ชื่อสินค้า และราคาขายต่อชิ้น", MsgBoxStyle.Exclamation, "ฐานข้อมูลสินค้า")
            code_txt.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub clear_input()
        code_txt.Text = ""
        name_txt.Text = ""
        value_txt.Text = ""
        detail_txt.Text = ""
        code_txt.Focus()
        Process_view()
    End Sub

    Private Sub add_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles add_btn.Click
        If Not chk_input() Then Return
        Try
            ' New products start active, with isdeleted_DB 'n'.
            run_sql("INSERT INTO stock (code_DB,name_DB,value_DB,detail_DB,isdeleted_DB) VALUES (?,?,?,?,?)", code_txt.Text, name_txt.Text, value_txt.Text, detail_txt.Text, "n")
            MsgBox("เพิ่มสินค้ารหัส " & code_txt.Text & " เรียบร้อยแล้ว", MsgBoxStyle.Information, "ฐานข้อมูลสินค้า")
            clear_input()
        Catch
            ' The code is the key of stock, so a code already there is refused (Err 5).
            If Err.Number = 5 Then
                MsgBox("รหัสสินค้า " & code_txt.Text & " มีอยู่ในฐานข้อมูลแล้ว", MsgBoxStyle.Critical, "ข้อผิดพลาด")
                code_txt.Focus()
                code_txt.SelectAll()
            Else
                MsgBox(Err.Description, MsgBoxStyle.Critical, "ข้อผิดพลาด")
            End If
        End Try
    End Sub

    Private Sub edit_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edit_btn.Click
        If Not chk_input() OrElse Not Is_product(code_txt.Text) Then Return
        ' The code is the WHERE key, so it cannot be changed here; only the name, price and detail
        ' are written.
        run_sql("UPDATE stock SET name_DB=?, value_DB=?, detail_DB=? WHERE code_DB=?", name_txt.Text, value_txt.Text, detail_txt.Text, code_txt.Text)
        MsgBox("แก้ไขข้อมูลสินค้ารหัส " & code_txt.Text & " เรียบร้อยแล้ว", MsgBoxStyle.Information, "ฐานข้อมูลสินค้า")
        clear_input()
    End Sub

    Private Sub del_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles del_btn.Click
        If Not Is_product(code_txt.Text) Then Return
        If MsgBox("คุณต้องการลบสินค้ารหัส " & code_txt.Text & " ใช่หรือไม่?", MsgBoxStyle.YesNo, "คำยืนยัน") = MsgBoxResult.Yes Then
            ' The row stays in stock, so adding the same code again is refused as already present.
            run_sql("UPDATE stock SET isdeleted_DB=? WHERE code_DB=?", "y", code_txt.Text)
            MsgBox("ลบสินค้ารหัส " & code_txt.Text & " เรียบร้อยแล้ว", MsgBoxStyle.Information, "ฐานข้อมูลสินค้า")
            clear_input()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the code box finds the product, to be changed or deleted.
    ''' </summary>
    Private Sub code_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles code_txt.KeyDown
        If e.KeyCode = Keys.Enter And code_txt.Text <> "" Then
            If Is_product(code_txt.Text) Then show_product(Ds_del1.stock.Rows(0))
        End If
    End Sub

    Private Sub list_view_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles list_view.MouseUp
        ' Relies on list_view and DsforDt1.stock holding the same rows in the same order, both
        ' from the last Process_view.
        If list_view.SelectedItems.Count <> 0 Then show_product(DsforDt1.stock.Rows(list_view.SelectedItems(0).Index))
    End Sub

    Private Sub show_product(ByVal r As DataRow)
        code_txt.Text = r.Item("code_DB") & ""
        name_txt.Text = r.Item("name_DB") & ""
        value_txt.Text = r.Item("value_DB") & ""
        detail_txt.Text = r.Item("detail_DB") & ""
        ' Focus goes to the name because the code is the key that edit and delete look up.
        name_txt.Focus()
    End Sub

    ''' <summary>
    ''' The price takes digits only, not starting with 0, as update_version's price box.
    ''' </summary>
    Private Sub value_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles value_txt.KeyPress
        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or (e.KeyChar = vbBack) Then
            ' Backspace passes. A 0 is refused only while the box is empty, so 105 can be typed
            ' but a leading 0 cannot.
            e.Handled = (e.KeyChar = "0" And value_txt.Text = "")
        Else
            e.Handled = True
        End If
    End Sub

End Class
