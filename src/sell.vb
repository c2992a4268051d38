' Runs a point-of-sale form: each entered product code is looked up in the stock table and
' appended to the Ds_sell1 dataset, a running total and item count are kept, clicked lines can be
' removed, and the sale is printed as a receipt of up to 36 lines per page. Adding and deleting
' share the dataset and the counters cnt and del_num, which keep live rows at indices 0 to cnt-1
' with blanked rows behind them; Process_Add, Process_del and Process_prt all depend on that
' layout. sell_event_now decides whether Enter adds or deletes. Process_prt groups the rows into
' name, quantity and price arrays, PrintNow splits them into pages, and the PrintPage handler
' reads the page range from shared fields.
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class sell

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Running sale total; Process_Add adds unit price times quantity, Process_del subtracts one
    ''' row's price, and the receipt prints it through show_sum.
    ''' </summary>
    Dim sum As Double = 0.0
    ''' <summary>
    ''' Number of live rows at the top of the stock table; rows from index cnt onward are blanks or
    ''' newly fetched rows.
    ''' </summary>
    Dim cnt As Integer = 0
    ''' <summary>
    ''' Count of rows blanked by deletes that still sit in the table behind the live rows.
    ''' </summary>
    Dim del_num As Integer = 0
    ''' <summary>
    ''' Input state: "" or "Process_deled" makes Enter add, "list_clicked" makes Enter delete the
    ''' clicked row; "Process_deled" also forces the compaction step in Process_Add.
    ''' </summary>
    Dim sell_event_now As String = ""
    ''' <summary>
    ''' Set by option1_process and option2_process; "option2" makes Process_Add ask for a quantity
    ''' before fetching.
    ''' </summary>
    Dim option_now As Object = "option1"
    Dim tmp As Object
    ''' <summary>
    ''' Parallel arrays built by Process_prt with one entry per distinct product: name, quantity
    ''' sold and unit price share an index.
    ''' </summary>
    Private name_sell() As String
    Private num_sell() As Integer
    Private value_sell() As Double
    ''' <summary>
    ''' 1-based first and last receipt line of the page being printed, set by PrintNow before each
    ''' Print call and read by StringToPrint_Print; the initial values are replaced before use.
    ''' </summary>
    Private start_index As Integer = -36
    Private stop_index As Integer = -1
    ''' <summary>
    ''' Total pages and the page currently printing, read by the page handler for the page label and
    ''' the footer.
    ''' </summary>
    Private num_page As Integer = 1
    Private num_page_now As Integer = 1
    Private UseFont As New System.Drawing.Font("MS Sans serif", 10)
    Private prtDoc As New PrintDocument
    Private prtDoc1 As New PrintDocument
    Private prtDialog As New System.Windows.Forms.PrintDialog

    ''' <summary>
    ''' Timer1 drives the clock label, the dataset is cleared so the sale starts empty, and option1
    ''' is the default mode.
    ''' </summary>
    Private Sub sell_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        Timer1.Start()
        Ds_sell1.Clear()
        cnt_show.ReadOnly = True
        option1.Checked = True
        now_event = ""
        sell_code_txt.Focus()
        sell_code_txt.SelectAll()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clicking a line copies its code into the text box, so the non-empty check before Enter
    ''' passes. It also remembers the row index for Process_del.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.Click
        Me.sell_code_txt.Text = Me.List1.SelectedValue
        sell_code_txt.Focus()
        sell_code_txt.SelectAll()
        tmp = List1.SelectedIndex
        sell_event_now = "list_clicked"
    End Sub

    ''' <summary>
    ''' Enter is ignored on an empty box. After a list click the state stays "list_clicked" until
    ''' Process_del runs, so Enter deletes instead of adding.
    ''' </summary>
    Private Sub sell_code_txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sell_code_txt.KeyDown
        If e.KeyCode = Keys.Enter And sell_code_txt.Text <> "" Then
            If sell_event_now = "" Or sell_event_now = "Process_deled" Then Process_Add()
            If sell_event_now = "list_clicked" Then Process_del()
        End If
    End Sub

    Private Sub Process_Add()
        Dim j
        Cursor.Current = Cursors.WaitCursor
        ' The shared connection is closed if still open and reopened on strConn for every lookup,
        ' then closed again on each exit path.
        With conn3
            If .State <> ConnectionState.Closed Then
                .Close()
            End If
            .ConnectionString = strConn
            .Open()
        End With
        ' The OleDb placeholder is positional, so the single parameter binds to ? whatever name it
        ' is given.
        adap3 = New OleDbDataAdapter("SELECT * FROM stock WHERE (code_DB=?)", conn3)
        adap3.SelectCommand.Parameters.AddWithValue("code_DB", Me.sell_code_txt.Text)
        t = 1
        ' option1 fetches the code once; option2 shows a quantity dialog modally and repeats the
        ' fetch t times, appending a matching row each time. If t is not above zero after the
        ' dialog closes, the sale is left unchanged.
        If option_now = "option1" Then
            adap3.Fill(Me.Ds_sell1, "stock")
        ElseIf option_now = "option2" Then
            t = 0
            xInput_num_sell.ShowDialog()
            If t > 0 Then
                For j = 0 To t - 1
                    adap3.Fill(Me.Ds_sell1, "stock")
                Next
            Else
                conn3.Close()
                Exit Sub
            End If
        End If

        ' Deletes leave blank rows after the live ones, so a newly fetched row lands after them.
        ' Each one is copied into the next blank slot, from index cnt on, and its end row is blanked
        ' instead, so live rows stay at 0 to cnt-1 and del_num still counts the blanks.
        If (del_num <> 0 And cnt <> 0) Or sell_event_now = "Process_deled" Then
            ' Example: cnt=2, del_num=1 and one fetched row give 4 rows, so k runs 0 to 0: row 3
            ' moves into row 2 and row 3 is blanked. When nothing was fetched the upper bound is
            ' -1 and no row moves.
            For k As Integer = 0 To Me.Ds_sell1.Tables("stock").Rows.Count - cnt - del_num - 1
                Dim src As Integer = cnt + del_num + k
                Me.Ds_sell1.Tables("stock").Rows(cnt + k).Item("value_DB") = Me.Ds_sell1.Tables("stock").Rows(src).Item("value_DB")
                Me.Ds_sell1.Tables("stock").Rows(cnt + k).Item("code_DB") = Me.Ds_sell1.Tables("stock").Rows(src).Item("code_DB")
                Me.Ds_sell1.Tables("stock").Rows(cnt + k).Item("name_DB") = Me.Ds_sell1.Tables("stock").Rows(src).Item("name_DB")
                Me.Ds_sell1.Tables("stock").Rows(cnt + k).Item("detail_DB") = Me.Ds_sell1.Tables("stock").Rows(src).Item("detail_DB")
                Me.Ds_sell1.Tables("stock").Rows(src).Item("value_DB") = 0
                Me.Ds_sell1.Tables("stock").Rows(src).Item("code_DB") = ""
                Me.Ds_sell1.Tables("stock").Rows(src).Item("name_DB") = ""
                Me.Ds_sell1.Tables("stock").Rows(src).Item("detail_DB") = ""
            Next
            ' Clearing the state here is what lets the add button work again after a delete.
            sell_event_now = ""
        End If

        ' The lookup counts as found only if the table now holds del_num blanks plus cnt+t live
        ' rows; in the example above 4-1 equals 2+1. Row cnt is then the first new row, and its
        ' price times t goes onto the total. A code that matches no stock row adds nothing and
        ' falls through to the message.
        If Me.Ds_sell1.Tables("stock").Rows.Count - del_num = cnt + t Then
            Me.show_num.Text = Me.Ds_sell1.Tables("stock").Rows(cnt).Item("value_DB")
            sum = sum + (Me.Ds_sell1.Tables("stock").Rows(cnt).Item("value_DB") * t)
            Me.show_sum.Text = sum
            Me.sell_code_txt.Focus()
            Me.sell_code_txt.SelectAll()
            cnt = cnt + t
            Me.cnt_show.Text = cnt
        Else
            MsgBox("รหัสสินค้า " & Me.sell_code_txt.Text & " ไม่มีอยู่ในฐานข้อมูล", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "คลังสินค้า")
            Me.sell_code_txt.Focus()
            Me.sell_code_txt.SelectAll()
        End If

        conn3.Close()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removes the row at the index remembered from the list click: its price comes off the total,
    ''' the rows below it shift up one slot and row cnt-1 is blanked, keeping live rows contiguous.
    ''' Example: with A, B, C and tmp=0, B and C move to rows 0 and 1, row 2 is blanked, cnt becomes
    ''' 2 and del_num 1.
    ''' </summary>
    Private Sub Process_del()
        Cursor.Current = Cursors.WaitCursor
        ' With no table in the dataset there is nothing to remove, and the counters stay as they
        ' are.
        If Me.Ds_sell1.Tables.Count = 0 Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        sum = sum - Me.Ds_sell1.Tables("stock").Rows(tmp).Item("value_DB")
        Me.show_num.Text = "-" & Me.Ds_sell1.Tables("stock").Rows(tmp).Item("value_DB")
        If tmp = Me.Ds_sell1.Tables("stock").Rows.Count - del_num Then
            Me.Ds_sell1.Tables("stock").Rows(cnt - 1).Item("value_DB") = 0.0
            Me.Ds_sell1.Tables("stock").Rows(cnt - 1).Item("code_DB") = ""
            Me.Ds_sell1.Tables("stock").Rows(cnt - 1).Item("name_DB") = ""
            Me.Ds_sell1.Tables("stock").Rows(cnt - 1).Item("detail_DB") = ""
        Else
            For i As Integer = tmp To cnt - 2
                Me.Ds_sell1.Tables("stock").Rows(i).Item("value_DB") = Me.Ds_sell1.Tables("stock").Rows(i + 1).Item("value_DB")
                Me.Ds_sell1.Tables("stock").Rows(i).Item("code_DB") = Me.Ds_sell1.Tables("stock").Rows(i + 1).Item("code_DB")
                Me.Ds_sell1.Tables("stock").Rows(i).Item("name_DB") = Me.Ds_sell1.Tables("stock").Rows(i + 1).Item("name_DB")
                Me.Ds_sell1.Tables("stock").Rows(i).Item("detail_DB") = Me.Ds_sell1.Tables("stock").Rows(i + 1).Item("detail_DB")
            Next
            Me.Ds_sell1.Tables("stock").Rows(cnt - 1).Item("value_DB") = 0.0
            Me.Ds_sell1.Tables("stock").Rows(cnt - 1).Item("code_DB") = ""
            Me.Ds_sell1.Tables("stock").Rows(cnt - 1).Item("name_DB") = ""
            Me.Ds_sell1.Tables("stock").Rows(cnt - 1).Item("detail_DB") = ""
        End If
        Me.show_sum.Text = sum

        del_num = del_num + 1
        cnt = cnt - 1
        Me.cnt_show.Text = cnt
        ' Marks the delete so the next add runs the compaction in Process_Add, moving freshly
        ' fetched rows into the blank slots.
        sell_event_now = "Process_deled"
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns the form to the empty-sale state; Ds_sell1.Clear drops the blank rows as well, so
    ''' del_num can go back to zero.
    ''' </summary>
    Private Sub Process_restart()
        Cursor.Current = Cursors.WaitCursor
        sum = 0.0
        cnt = 0
        del_num = 0
        tmp = ""
        Me.show_sum.Text = 0.0
        Me.show_num.Text = 0.0
        Me.Ds_sell1.Clear()
        sell_event_now = ""
        option_now = "option1"
        Me.option1.Checked = True
        Me.option2.Checked = False
        Me.sell_code_txt.Text = ""
        Me.cnt_show.Text = 0
        Me.sell_code_txt.Focus()
        Me.sell_code_txt.SelectAll()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub sell_restart_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sell_restart_btn.Click
        Process_restart()
    End Sub

    ''' <summary>
    ''' The button adds only in the idle state, unlike Enter, which also adds straight after a
    ''' delete.
    ''' </summary>
    Private Sub sell_add_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sell_add_btn.Click, menu_addlist.Click
        If sell_event_now = "" And Me.sell_code_txt.Text <> "" Then Process_Add()
        If Me.sell_code_txt.Text = "" Then
            Me.sell_code_txt.Focus()
            Me.sell_code_txt.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Deleting needs a preceding list click; otherwise focus just returns to the code box.
    ''' </summary>
    Private Sub sell_del_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sell_del_btn.Click, menu_dellist.Click
        If Not (Me.sell_code_txt.Text = "") And sell_event_now = "list_clicked" Then
            Process_del()
        Else
            Me.sell_code_txt.Focus()
            Me.sell_code_txt.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing for an empty sale. Otherwise it turns the stock rows into one receipt line per
    ''' distinct product code and hands the arrays to PrintNow.
    ''' </summary>
    Private Sub Process_prt()
        Dim i, j
        If cnt <> 0 Then
            ' Removing before adding keeps exactly one PrintPage handler attached however often
            ' the sale is printed.
            RemoveHandler prtDoc.PrintPage, AddressOf StringToPrint_Print
            AddHandler prtDoc.PrintPage, AddressOf StringToPrint_Print

            Dim tmparray(Me.Ds_sell1.Tables("stock").Rows.Count) As String
            Dim tmparray1(Me.Ds_sell1.Tables("stock").Rows.Count) As String
            Dim check_first As Boolean = False
            Dim count_first As Boolean = False
            Dim tmp As Object = 0
            Dim num_tmp As Object = 0
            i = 0
            j = 0
            For i = 0 To Me.Ds_sell1.Tables("stock").Rows.Count - 1
                tmparray(i) = ""
                tmparray1(i) = ""
            Next
            ' Row 0 seeds the distinct list; each later row's code is compared with the filled
            ' entries and appended if none matches. A blanked row's empty code matches no filled
            ' entry, so each blank adds an empty entry of its own.
            tmparray(0) = Me.Ds_sell1.Tables("stock").Rows(0).Item("code_DB")
            tmparray1(0) = Me.Ds_sell1.Tables("stock").Rows(0).Item("name_DB")
            tmp = tmp + 1
            For i = 1 To Me.Ds_sell1.Tables("stock").Rows.Count - 1
                For j = 0 To Me.Ds_sell1.Tables("stock").Rows.Count - 1

                    If (Me.Ds_sell1.Tables("stock").Rows(i).Item("code_DB") = tmparray(j)) And (tmparray(j) <> "") Then
                        check_first = False
                        Exit For
                    ElseIf (Not (Me.Ds_sell1.Tables("stock").Rows(i).Item("code_DB") = tmparray(j))) And (tmparray(j) <> "") Then
                        check_first = True
                    End If

                Next

                If check_first = True Then
                    tmparray(tmp) = Me.Ds_sell1.Tables("stock").Rows(i).Item("code_DB")
                    tmparray1(tmp) = Me.Ds_sell1.Tables("stock").Rows(i).Item("name_DB")
                    tmp = tmp + 1
                    check_first = False
                End If
            Next
            ' From here tmparray holds the names collected alongside the codes, which become the
            ' receipt's product column.
            tmparray = tmparray1

            ' Blank rows sit after the live ones, so their empty entries come last, and
            ' subtracting del_num leaves the distinct live products. Example: rows A, B, A plus
            ' one blank give entries A, B and "", so tmp=3 and 2 products remain.
            tmp = tmp - del_num
            Dim tmparray_name_sell() As String
            ReDim tmparray_name_sell((tmp - 1))
            For i = 0 To (tmparray_name_sell.Length() - 1)
                If Not (tmparray(i) = "") Then
                    tmparray_name_sell(i) = tmparray(i)
                End If
            Next
            name_sell = tmparray_name_sell

            Dim tmparray_num_sell() As Integer
            ReDim tmparray_num_sell((tmp - 1))
            For i = 0 To (tmparray_num_sell.Length() - 1)
                tmparray_num_sell(i) = 0
            Next

            ' Quantity per product is the number of table rows carrying the same name; blank rows
            ' carry empty names.
            For i = 0 To (Me.Ds_sell1.Tables("stock").Rows.Count() - 1)
                For j = 0 To tmparray_num_sell.Length - 1
                    If tmparray_name_sell(j) = Me.Ds_sell1.Tables("stock").Rows(i).Item("name_DB") Then
                        tmparray_num_sell((j)) = tmparray_num_sell(j) + 1
                    End If
                Next
            Next
            num_sell = tmparray_num_sell

            Dim tmparray_value_sell() As Double
            ReDim tmparray_value_sell((tmp - 1))
            For i = 0 To (tmparray_value_sell.Length() - 1)
                tmparray_value_sell(i) = 0
            Next

            ' Unit price is the value_DB of the last row carrying that name.
            For i = 0 To (Me.Ds_sell1.Tables("stock").Rows.Count() - 1)
                For j = 0 To tmparray_value_sell.Length - 1
                    If tmparray_name_sell(j) = Me.Ds_sell1.Tables("stock").Rows(i).Item("name_DB") Then
                        tmparray_value_sell((j)) = Me.Ds_sell1.Tables("stock").Rows(i).Item("value_DB")
                    End If
                Next
            Next
            value_sell = tmparray_value_sell
            ' The sale is printed and then cleared when a printer is installed, so its data is gone once printing returns.
            Me.PrintNow()
            If IsInstallPrinter() Then Process_restart()
        End If
    End Sub

    Private Sub sell_prt_btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sell_prt_btn.Click
        Process_prt()
        Me.sell_code_txt.Focus()
        Me.sell_code_txt.SelectAll()
    End Sub

    ''' <summary>
    ''' Prints one document per page of 36 lines, stopping with a message when no printer is found.
    ''' Each Print call raises PrintPage, which reads start_index, stop_index and num_page_now, so
    ''' these fields must be set before each call.
    ''' </summary>
    Private Sub PrintNow()
        Dim i As Object
        Dim num_index As Integer
        If Not IsInstallPrinter() Then
            MsgBox("ยังไม่มีการติดตั้งเครื่องพิมพ์ในเครื่องของคุณ", MsgBoxStyle.Information, "Printer Checked !")
            Exit Sub
        End If

        Me.start_index = 1
        Me.stop_index = 0
        Dim num_Rows As Integer = Me.name_sell.Length()
        If num_Rows >= 36 Then
            ' Page count is the quotient rounded up: 80 lines give (80-8)/36 = 2, plus 1 for the
            ' remainder, so 3 pages.
            num_index = (num_Rows - (num_Rows Mod 36)) / 36
            If (num_Rows Mod 36) <> 0 Then
                num_index = num_index + 1
            End If
        Else
            Me.stop_index = (Me.name_sell.Length - 1)
            num_index = 1
        End If

        Me.num_page = num_index
        MsgBox("ใบเสร็จรับเงินสดมีทั้งหมด " & num_index & "แผ่น" & vbLf & "จากสินค้าทั้งหมด " & Me.name_sell.Length & " ประเภท", MsgBoxStyle.Information Or MsgBoxStyle.OKOnly, "รายละเอียดการพิมพ์ใบเสร็จรับเงิน")

        For i = 1 To Me.num_page
            If i = Me.num_page Then
                If Me.num_page = 1 Then
                    Me.stop_index = ((Me.num_page - 1) * 36) + Me.name_sell.Length
                    num_Rows = num_Rows - 36
                Else
                    Me.stop_index = Me.name_sell.Length
                    num_Rows = num_Rows - 36
                End If
            End If
            If Not (i = Me.num_page) Then
                Me.stop_index = Me.stop_index + 36
                num_Rows = num_Rows - 36
            End If
            Me.num_page_now = i
            prtDoc.DocumentName = "ใบเสร็จรับเงิน หน้าที่" & i
            prtDialog.Document = prtDoc
            prtDoc.Print()
            Me.start_index = Me.start_index + 36
        Next
    End Sub

    ''' <summary>
    ''' Draws one receipt page: title, a 785 by 950 table with a 40-high total box beneath, column
    ''' headings and dividers, then lines start_index to stop_index. Rows begin at y 150 and step by
    ''' 25, so 36 rows fill the space down to 1050, the bottom of the table.
    ''' </summary>
    Private Sub StringToPrint_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim i
        Dim x, y, width, height
        Dim tmpint_x As Integer = 0
        Dim tmpint_y As Integer = 0
        tmpint_x = 350
        tmpint_y = 20
        AnyString(e.Graphics, "ใบเสร็จรับเงินสด", 14, "b", tmpint_x, tmpint_y)
        tmpint_y += 25
        tmpint_x += 20
        AnyString(e.Graphics, "Bill Cash", 14, "b", tmpint_x, tmpint_y)
        tmpint_y -= 25

        x = 20
        y = 100
        width = 785
        height = 950
        tmpint_x = 48
        DrawTablePrt(e.Graphics, x, y, width, height)
        DrawTablePrt(e.Graphics, x, y + height, width, 40)
        DrawLinePrt(e.Graphics, x, y + 40, x + width, y + 40)
        tmpint_x = x
        tmpint_y = y + 10
        tmpint_x += 3
        AnyString(e.Graphics, "ลำดับ", 12, "b", tmpint_x, tmpint_y)
        tmpint_x -= 3
        tmpint_x += 250
        AnyString(e.Graphics, "ชิ่อสินค้า", 12, "b", tmpint_x, tmpint_y)
        tmpint_x -= 250
        tmpint_x += 505
        AnyString(e.Graphics, "จำนวน", 12, "b", tmpint_x, tmpint_y)
        tmpint_x -= 505
        tmpint_x += 560
        AnyString(e.Graphics, "ราคาต่อหน่วย", 12, "b", tmpint_x, tmpint_y)
        tmpint_x -= 560
        tmpint_x += 685
        AnyString(e.Graphics, "ราคารวม", 12, "b", tmpint_x, tmpint_y)
        tmpint_x -= 685

        AnyString(e.Graphics, "รวมจำนวนเงินทั้งสิ้น", 12, "b", x + 270, y + height + 8)
        ' Only a single-page receipt or the last page shows the sale total from show_sum; earlier
        ' pages print a different footer text in its place.
        If num_page > 1 Then
            AnyString(e.Graphics, "หน้าที่ " & num_page_now, 10, "", 690, 10)
            If num_page_now = num_page Then
                AnyString(e.Graphics, Me.show_sum.Text, 12, "b", x + 658, y + height + 8)
            Else
                AnyString(e.Graphics, "รวมยอดหน้าที่ " & num_page, 10, "", x + 658, y + height + 8)
            End If
        Else
            AnyString(e.Graphics, Me.show_sum.Text, 12, "b", x + 658, y + height + 8)
        End If
        ' The year is converted to the Buddhist era by adding 543, and the month name is looked up
        ' with a zero-based index.
        AnyString(e.Graphics, "วันที่ออกใบเสร็จ: " & Now.Day & " " & data_mount(Now.Month - 1) & " พ.ศ." & Now.Year + 543, 11, "", x, y - 25)
        tmpint_x = 48
        ' Column dividers sit at 48, 508, 558 and 658 from the left edge; the last one runs down
        ' into the total box beside the printed total.
        DrawLinePrt(e.Graphics, x + tmpint_x, y, x + tmpint_x, y + height)
        tmpint_x += 460
        DrawLinePrt(e.Graphics, x + tmpint_x, y, x + tmpint_x, y + height)
        tmpint_x += 50
        DrawLinePrt(e.Graphics, x + tmpint_x, y, x + tmpint_x, y + height)
        tmpint_x += 100
        DrawLinePrt(e.Graphics, x + tmpint_x, y, x + tmpint_x, y + height + 40)

        'ส่วนของรายการสินค้า
        tmpint_y = 150
        tmpint_x = 30
        ' start_index and stop_index are 1-based and inclusive, so the loop runs over 0-based
        ' indices; the printed line number is i + 1 and the last column is unit price times
        ' quantity.
        For i = start_index - 1 To stop_index - 1
            AnyString(e.Graphics, i + 1, 12, "", tmpint_x, tmpint_y)
            tmpint_x += 50
            AnyString(e.Graphics, name_sell(i), 12, "", tmpint_x, tmpint_y)
            tmpint_x -= 50
            tmpint_x += 505
            AnyString(e.Graphics, num_sell(i), 12, "", tmpint_x, tmpint_y)
            tmpint_x -= 505
            tmpint_x += 550
            AnyString(e.Graphics, value_sell(i), 12, "", tmpint_x, tmpint_y)
            tmpint_x -= 550
            tmpint_x += 650
            AnyString(e.Graphics, value_sell(i) * num_sell(i), 12, "", tmpint_x, tmpint_y)
            tmpint_x -= 650
            tmpint_y += 25
        Next
    End Sub

    ''' <summary>
    ''' A printer counts as missing when the default printer name is this literal (Windows) or
    ''' empty (Mono).
    ''' </summary>
    Private Function IsInstallPrinter() As Boolean
        IsInstallPrinter = False
        If prtDoc.PrinterSettings.PrinterName = "<no default printer>" Or prtDoc.PrinterSettings.PrinterName = "" Then
            IsInstallPrinter = False
        Else
            IsInstallPrinter = True
        End If
    End Function

    ''' <summary>
    ''' Re-checks option1 if both buttons end up cleared, keeping one of the two checked.
    ''' </summary>
    Private Sub option1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option1.CheckedChanged
        If Not option1.Checked And Not option2.Checked Then option1.Checked = True
    End Sub

    Private Sub option2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles option2.CheckedChanged
        If Not option2.Checked And Not option1.Checked Then option2.Checked = True
    End Sub

    Private Sub option1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles option1.Click
        option1_process()
    End Sub

    ''' <summary>
    ''' Keeps a single option checked and records the choice in option_now, which Process_Add reads
    ''' on the next lookup.
    ''' </summary>
    Private Sub option1_process()

        If option2.Checked = True Then
            option2.Checked = False
            option1.Checked = True
        End If
        option_now = "option1"
        Me.sell_code_txt.Focus()
        Me.sell_code_txt.SelectAll()
    End Sub

    Private Sub option2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles option2.Click
        option2_process()
    End Sub

    Private Sub option2_process()

        If option1.Checked = True Then
            option1.Checked = False
            option2.Checked = True
        End If
        option_now = "option2"
        Me.sell_code_txt.Focus()
        Me.sell_code_txt.SelectAll()
    End Sub

    ''' <summary>
    ''' The menu sets the check itself, then runs the same steps as a button click.
    ''' </summary>
    Private Sub menu_option1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_option1.Click
        option1.Checked = True
        option1_process()
    End Sub

    Private Sub menu_option2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_option2.Click
        option2.Checked = True
        option2_process()
    End Sub

    Private Sub menu_restart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_restart.Click
        Process_restart()
    End Sub

    Private Sub menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_print.Click
        Process_prt()
        Me.sell_code_txt.Focus()
        Me.sell_code_txt.SelectAll()
    End Sub

    Private Sub cnt_show_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnt_show.Click
        Me.sell_code_txt.Focus()
        Me.sell_code_txt.SelectAll()
    End Sub

    ''' <summary>
    ''' Refreshes the clock label on each tick of the timer started in sell_Load.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.time_now.Text = Now()
    End Sub

    Private Sub time_now_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles time_now.Click
        Me.sell_code_txt.Focus()
        Me.sell_code_txt.SelectAll()
    End Sub

End Class
