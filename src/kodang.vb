''' <summary>
''' Keeps per-product warehouse amounts in kodang_amount and lets the user build one goods-in or
''' goods-out document as lines in line_view, then save it. Process_add_line checks each line
''' against stock and, for goods out, against held_amount less the lines already listed.
''' Process_save writes the document and adjusts the amounts. Process_view_amount re-reads
''' load_amount into amount_view after loading, saving and resetting. Printing copies the chosen
''' rows of load_amount into prt_rows, and prtDoc_PrintPage walks them across pages with prt_index,
''' so print_btn_Click must set both before it calls Print.
''' </summary>
Public Class kodang

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Raises PrintPage once per page; its handler draws from prt_rows and prt_index, which
    ''' print_btn_Click fills and resets before each job.
    ''' </summary>
    Private WithEvents prtDoc As New PrintDocument
    Private prt_rows() As DataRow
    ''' <summary>
    ''' Index of the next row to print; it carries over between PrintPage calls so each page resumes
    ''' where the last one stopped.
    ''' </summary>
    Private prt_index As Integer

    Private Sub kodang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Process_view_amount()
    End Sub

    ''' <summary>
    ''' What the warehouse holds of each product, by code, with the product's name from stock.
    ''' </summary>
    Private Function load_amount() As DataTable
        Dim dat As New DataSet
        ' The LEFT JOIN keeps amounts whose code has no stock row; their name_DB is DBNull, which
        ' & "" turns into an empty string in the view and on the report.
        fill_sql(dat, "kodang_amount", "SELECT kodang_amount.code_DB, stock.name_DB, kodang_amount.amount FROM kodang_amount LEFT JOIN stock ON kodang_amount.code_DB = stock.code_DB ORDER BY kodang_amount.code_DB")
        Return dat.Tables("kodang_amount")
    End Function

    Private Sub Process_view_amount()
        ' Cleared first so each refresh replaces the rows rather than adding to them.
        amount_view.Items.Clear()
        For Each r As DataRow In load_amount().Rows
            amount_view.Items.Add(New ListViewItem(New String() {r.Item("code_DB") & "", r.Item("name_DB") & "", r.Item("amount") & ""}))
        Next
    End Sub

    ''' <summary>
    ''' Returns 0 when the code has no kodang_amount row, so a product never stocked counts as
    ''' holding nothing; otherwise returns the first matching row's amount.
    ''' </summary>
    Private Function held_amount(ByVal code As String) As Long
        Dim dat As New DataSet
        fill_sql(dat, "kodang_amount", "SELECT * FROM kodang_amount WHERE code_DB=?", code)
        If dat.Tables("kodang_amount").Rows.Count = 0 Then Return 0
        Return CLng(dat.Tables("kodang_amount").Rows(0).Item("amount"))
    End Function

    ''' <summary>
    ''' A line is a product of stock and a whole number above zero; goods out may not take more
    ''' than the warehouse holds, counting the lines of this document already listed.
    ''' </summary>
    Private Sub Process_add_line()
        ' OrElse keeps CLng from running on empty or non-digit text: Like "*[!0-9]*" is true for
        ' any text holding a character other than 0-9, and text can reach the box without passing
        ' num_txt_KeyPress, for example by pasting.
        If num_txt.Text = "" OrElse num_txt.Text Like "*[!0-9]*" OrElse CLng(num_txt.Text) = 0 Then
            MsgBox("โปรดระบุจำนวนสินค้าเป็นจำนวนเต็มที่มากกว่าศูนย์", MsgBoxStyle.Exclamation, "โกดังสินค้า")
            num_txt.Focus()
            num_txt.SelectAll()
            Return
        End If
        Dim dat As New DataSet
        ' The lookup does not test isdeleted_DB, so a code marked deleted in the product list is
        ' still accepted here.
        fill_sql(dat, "stock", "SELECT * FROM stock WHERE code_DB=?", code_txt.Text)
        If dat.Tables("stock").Rows.Count = 0 Then
            MsgBox("รหัสสินค้า " & code_txt.Text & " ไม่มีอยู่ในฐานข้อมูล", MsgBoxStyle.Information, "โกดังสินค้า")
            code_txt.Focus()
            code_txt.SelectAll()
            Return
        End If
        ' The code is taken from the stock row, so the line holds the code as stored.
        Dim code As String = dat.Tables("stock").Rows(0).Item("code_DB")
        If out_opt.Checked Then
            Dim left_amount As Long = held_amount(code)
            ' A code may be listed more than once, and each earlier line is subtracted. Example:
            ' 10 held with lines of 3 and 4 listed leaves 3, so an entry of 5 is refused and 3 is
            ' shown.
            For Each line As ListViewItem In line_view.Items
                If line.Text = code Then left_amount -= CLng(line.SubItems(2).Text)
            Next
            If CLng(num_txt.Text) > left_amount Then
                MsgBox("สินค้ารหัส " & code & " ในโกดังมีไม่พอ คงเหลือ " & left_amount, MsgBoxStyle.Exclamation, "โกดังสินค้า")
                num_txt.Focus()
                num_txt.SelectAll()
                Return
            End If
        End If
        ' Column 2 holds the quantity as text; the goods-out check and Process_save read it back
        ' from SubItems(2).
        line_view.Items.Add(New ListViewItem(New String() {code, dat.Tables("stock").Rows(0).Item("name_DB") & "", CLng(num_txt.Text) & ""}))
        code_txt.Text = ""
        num_txt.Text = ""
        code_txt.Focus()
    End Sub

    ''' <summary>
    ''' One document: its kodang_doc_number row, its lines in kodang_in or kodang_out, and the
    ''' amount of each product raised or lowered.
    ''' </summary>
    Private Sub Process_save()
        If line_view.Items.Count = 0 Then
            MsgBox("ยังไม่มีรายการสินค้า", MsgBoxStyle.Exclamation, "โกดังสินค้า")
            code_txt.Focus()
            Return
        End If
        Cursor.Current = Cursors.WaitCursor
        ' type_doc is both the document's type_DB and the table suffix, giving kodang_in or
        ' kodang_out.
        Dim type_doc As String = IIf(in_opt.Checked, "in", "out")
        ' The 17-digit timestamp, year down to milliseconds, is the key that ties the
        ' kodang_doc_number row to its lines.
        Dim list_number As String = Format(Now, "yyyyMMddHHmmssfff")
        Dim date_now As String = CStr(Now.Date)
        run_sql("INSERT INTO kodang_doc_number (list_number,time_DB,date_DB,user_DB,type_DB,search_date_DB) VALUES (?,?,?,?,?,?)", list_number, Format(Now, "HH:mm:ss"), date_now, username_now, type_doc, convert_to_search_date(date_now))
        For Each line As ListViewItem In line_view.Items
            Dim num As Long = CLng(line.SubItems(2).Text)
            run_sql("INSERT INTO kodang_" & type_doc & " (list_number,code_DB,num_DB) VALUES (?,?,?)", list_number, line.Text, num & "")
            Dim dat As New DataSet
            ' Read afresh for every line, so repeated codes build on each other. With 10 held and
            ' out lines of 3 and 4, the first update writes 7, and the second reads 7 and writes
            ' 3.
            fill_sql(dat, "kodang_amount", "SELECT * FROM kodang_amount WHERE code_DB=?", line.Text)
            ' With no amount row, the line's count is inserted as it stands. An out line for such
            ' a code was refused when added, because held_amount gave 0.
            If dat.Tables("kodang_amount").Rows.Count = 0 Then
                run_sql("INSERT INTO kodang_amount (code_DB,amount) VALUES (?,?)", line.Text, num & "")
            Else
                ' Negated only in this branch, so goods out lowers the stored amount and goods in
                ' raises it.
                If type_doc = "out" Then num = -num
                run_sql("UPDATE kodang_amount SET amount=? WHERE code_DB=?", CLng(dat.Tables("kodang_amount").Rows(0).Item("amount")) + num & "", line.Text)
            End If
        Next
        ' Lines are cleared only after all writes; the amounts view is then re-read to show the
        ' new totals.
        line_view.Items.Clear()
        Process_view_amount()
        Cursor.Current = Cursors.Default
        If type_doc = "in" Then
            MsgBox("บันทึกรายการนำเข้าสินค้าเรียบร้อยแล้ว", MsgBoxStyle.Information, "โกดังสินค้า")
        Else
            MsgBox("บันทึกรายการนำออกสินค้าเรียบร้อยแล้ว", MsgBoxStyle.Information, "โกดังสินค้า")
        End If
    End Sub

    Private Sub add_line_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles add_line_btn.Click
        Process_add_line()
    End Sub

    Private Sub num_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles num_txt.KeyDown
        If e.KeyCode = Keys.Enter Then Process_add_line()
    End Sub

    Private Sub code_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles code_txt.KeyDown
        If e.KeyCode = Keys.Enter And code_txt.Text <> "" Then
            num_txt.Focus()
            num_txt.SelectAll()
        End If
    End Sub

    Private Sub num_txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles num_txt.KeyPress
        e.Handled = Not ((e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = vbBack)
    End Sub

    Private Sub del_line_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles del_line_btn.Click
        ' Only the first selected line is removed.
        If line_view.SelectedItems.Count <> 0 Then line_view.Items.Remove(line_view.SelectedItems(0))
    End Sub

    ''' <summary>
    ''' Lines checked for one kind of document are not saved as the other.
    ''' </summary>
    Private Sub in_opt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles in_opt.CheckedChanged
        line_view.Items.Clear()
    End Sub

    Private Sub save_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save_btn.Click
        Process_save()
    End Sub

    Private Sub view_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles view_btn.Click
        Process_view_amount()
    End Sub

    Private Sub reset_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reset_btn.Click
        Process_reset_data_inkodang()
        ' Re-read afterwards so the view shows what the reset left.
        Process_view_amount()
    End Sub

    ''' <summary>
    ''' kodang_print_opt chooses the rows: opt1 the amounts that are not zero, opt2 those at zero,
    ''' opt3 all of them; only its OK ("เริ่มพิมพ์") prints.
    ''' </summary>
    Private Sub print_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print_btn.Click
        If xkodang_print_opt.ShowDialog() <> DialogResult.OK Then Return
        ' An empty printer name and the text "<no default printer>" both stop the job before any
        ' rows are gathered.
        If prtDoc.PrinterSettings.PrinterName = "<no default printer>" Or prtDoc.PrinterSettings.PrinterName = "" Then
            MsgBox("ยังไม่มีการติดตั้งเครื่องพิมพ์ในเครื่องของคุณ", MsgBoxStyle.Information, "Printer Checked !")
            Return
        End If
        Dim rows As New ArrayList
        For Each r As DataRow In load_amount().Rows
            ' Any value other than opt2 and opt3, opt1 included, keeps the non-zero amounts.
            Select Case opt_print_amount_inkodang
                Case "opt2"
                    If CLng(r.Item("amount")) = 0 Then rows.Add(r)
                Case "opt3"
                    rows.Add(r)
                Case Else
                    If CLng(r.Item("amount")) <> 0 Then rows.Add(r)
            End Select
        Next
        ' Made a DataRow array, and prt_index reset to 0 before Print, because PrintPage reads
        ' both from the fields.
        prt_rows = rows.ToArray(GetType(DataRow))
        prt_index = 0
        prtDoc.Print()
    End Sub

    Private Sub prtDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtDoc.PrintPage
        ' The title, the date, user_now from sign-in and the column headings are drawn again on
        ' every page.
        AnyString(e.Graphics, "รายงานสินค้าคงเหลือในโกดัง", 14, "b", 60, 40)
        AnyString(e.Graphics, "พิมพ์วันที่ " & CStr(Now.Date) & "  ผู้พิมพ์ " & user_now, 10, "", 60, 70)
        AnyString(e.Graphics, "รหัสสินค้า", 10, "b", 70, 104)
        AnyString(e.Graphics, "ชื่อสินค้า", 10, "b", 230, 104)
        AnyString(e.Graphics, "คงเหลือ", 10, "b", 640, 104)
        DrawTablePrt(e.Graphics, 60, 100, 680, 24)
        Dim y As Integer = 124
        ' Rows 24 units tall start at y 124 and are drawn while y is under 1050, so a page takes
        ' 39 rows, the last at 1036. For example, 100 rows print as 39, 39 and 22 on three pages.
        Do While prt_index < prt_rows.Length And y < 1050
            AnyString(e.Graphics, prt_rows(prt_index).Item("code_DB") & "", 10, "", 70, y + 4)
            AnyString(e.Graphics, prt_rows(prt_index).Item("name_DB") & "", 10, "", 230, y + 4)
            AnyString(e.Graphics, prt_rows(prt_index).Item("amount") & "", 10, "", 640, y + 4)
            DrawTablePrt(e.Graphics, 60, y, 680, 24)
            y += 24
            prt_index += 1
        Loop
        ' Another page is requested while rows remain, and the next call continues from prt_index.
        e.HasMorePages = prt_index < prt_rows.Length
    End Sub

End Class
