' Shared helpers used across the forms. They open an MDI child chosen by Global_Var.now_event and
' draw text, boxes, lines and Code 39 barcodes onto a Graphics. They also size a barcode area on a
' late-bound drawing object, turn d/m/y strings into sortable yyyymmdd keys, give month lengths
' and leap years, test a 13-digit check digit, clear four tables and copy database files into
' numbered backups. Data access goes through Global_Var.strConn, and run_sql and fill_sql get
' their own connection on each call. Backups flow create_backup_file → backupDB →
' create_backup_name, with add_zero_for_date padding the date parts and the counter.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Data.OleDb
Module Global_function
    ''' <summary>
    ''' Creates a new instance of the form whose key matches Global_Var.now_event and makes it a
    ''' child of whatever form is active at call time. The keys are distinct, so at most one form
    ''' opens per call, and each call with a matching key creates another instance.
    ''' </summary>
    Sub event_page_open()
        If Global_Var.now_event = "xlist_open" Then
            Dim list1 As New list
            If list1.IsMdiChild = False Then
                list1.MdiParent = System.Windows.Forms.Form.ActiveForm
                list1.Show()
            End If
        End If
        If Global_Var.now_event = "xsell_open" Then
            Dim sell1 As New sell
            If sell1.IsMdiChild = False Then
                sell1.MdiParent = System.Windows.Forms.Form.ActiveForm
                sell1.Show()
            End If
        End If
        If Global_Var.now_event = "xkodang_open" Then
            Dim kodang1 As New kodang
            If kodang1.IsMdiChild = False Then
                kodang1.MdiParent = System.Windows.Forms.Form.ActiveForm
                kodang1.Show()
            End If
        End If

        If Global_Var.now_event = "xflat_open" Then
            Dim flat1 As New flat
            If flat1.IsMdiChild = False Then
                flat1.MdiParent = System.Windows.Forms.Form.ActiveForm
                flat1.Show()
            End If
        End If
        If Global_Var.now_event = "xaccount_manage_open" Then
            Dim account_manage1 As New account_manage
            If account_manage1.IsMdiChild = False Then
                account_manage1.MdiParent = System.Windows.Forms.Form.ActiveForm
                account_manage1.Show()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Draws black text at (xPos, yPos) in the given point size. Style "b", "i" or "u" picks bold,
    ''' italic or underline, and any other value, including Nothing or an empty string, draws
    ''' regular text. The font is made on each call and disposed right after drawing.
    ''' </summary>
    Sub AnyString(ByVal g As Graphics, ByVal PrintString As String, ByVal size As Integer, ByVal style As String, ByVal xPos As Integer, ByVal yPos As Integer)

        Dim Pos672 As New PointF(xPos, yPos)

        If style = "b" Then
            Dim Font672_B As New System.Drawing.Font("Ms Sans serif", size, System.Drawing.FontStyle.Bold)
            g.DrawString(PrintString, Font672_B, Brushes.Black, Pos672)
            Font672_B.Dispose()
        ElseIf style = "i" Then
            Dim Font672_I As New System.Drawing.Font("Ms Sans serif", size, System.Drawing.FontStyle.Italic)
            g.DrawString(PrintString, Font672_I, Brushes.Black, Pos672)
            Font672_I.Dispose()
        ElseIf style = "u" Then
            Dim Font672_U As New System.Drawing.Font("Ms Sans serif", size, System.Drawing.FontStyle.Underline)
            g.DrawString(PrintString, Font672_U, Brushes.Black, Pos672)
            Font672_U.Dispose()
        Else
            Dim Font672_R As New System.Drawing.Font("Ms Sans serif", size, System.Drawing.FontStyle.Regular)
            g.DrawString(PrintString, Font672_R, Brushes.Black, Pos672)
            Font672_R.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' The Double coordinates are converted to Integer for the Rectangle, so fractional values are
    ''' rounded before the outline is drawn.
    ''' </summary>
    Sub DrawTablePrt(ByVal g As Graphics, ByVal xStart As Double, ByVal yStart As Double, ByVal W As Double, ByVal H As Double)

        g.DrawRectangle(New Pen(Color.Black), New Rectangle(xStart, yStart, W, H))

    End Sub
    Sub DrawLinePrt(ByVal g As Graphics, ByVal xStart As Single, ByVal yStart As Single, ByVal xStop As Single, ByVal yStop As Single)
        g.DrawLine(New Pen(Color.Black), xStart, yStart, xStop, yStop)
    End Sub
    ''' <summary>
    ''' Draws the barcode directly on g as a start pattern, one 15-module pattern per character and
    ''' then a stop pattern. Each module is dw pixels wide and dh pixels tall, with one blank module
    ''' after the start pattern and after each character. Example: "AB" with dw=1 spans 16 + 16 + 16
    ''' + 15 = 63 pixels.
    ''' </summary>
    Public Sub DrawBarcode(ByVal g As Graphics, ByVal bc_str As String, ByVal x_pos As Integer, ByVal y_pos As Integer, ByVal dw As Integer, ByVal dh As Integer)

        'Character set code 39

        Cursor.Current = Cursors.WaitCursor

        ' Each entry is a run of 15 modules where "1" is drawn as a bar and "0" is left blank; the
        ' character it encodes is the entry at the same index in Chares39.
        Dim Code39(43) As String
        Code39(0) = "111010001010111"
        Code39(1) = "101110001010111"
        Code39(2) = "111011100010101"
        Code39(3) = "101000111010111"
        Code39(4) = "111010001110101"
        Code39(5) = "101110001110101"
        Code39(6) = "101000101110111"
        Code39(7) = "111010001011101"
        Code39(8) = "101110001011101"
        Code39(9) = "101000111011101"
        Code39(10) = "111010100010111"
        Code39(11) = "101110100010111"
        Code39(12) = "111011101000101"
        Code39(13) = "101011100010111"
        Code39(14) = "111010111000101"
        Code39(15) = "101110111000101"
        Code39(16) = "101010001110111"
        Code39(17) = "111010100011101"
        Code39(18) = "101110100011101"
        Code39(19) = "101011100011101"
        Code39(20) = "111010101000111"
        Code39(21) = "101110101000111"
        Code39(22) = "111011101010001"
        Code39(23) = "101011101000111"
        Code39(24) = "111010111010001"
        Code39(25) = "101110111010001"
        Code39(26) = "101010111000111"
        Code39(27) = "111010101110001"
        Code39(28) = "101110101110001"
        Code39(29) = "101011101110001"
        Code39(30) = "111000101010111"
        Code39(31) = "100011101010111"
        Code39(32) = "111000111010101"
        Code39(33) = "100010111010111"
        Code39(34) = "111000101110101"
        Code39(35) = "100011101110101"
        Code39(36) = "100010101110111"
        Code39(37) = "111000101011101"
        Code39(38) = "100011101011101"
        Code39(39) = "100010111011101"
        Code39(40) = "100010001000101"
        Code39(41) = "100010001010001"
        Code39(42) = "100010100010001"
        Code39(43) = "101000100010001"

        Dim Chares39(43) As String
        Chares39(0) = "1"
        Chares39(1) = "2"
        Chares39(2) = "3"
        Chares39(3) = "4"
        Chares39(4) = "5"
        Chares39(5) = "6"
        Chares39(6) = "7"
        Chares39(7) = "8"
        Chares39(8) = "9"
        Chares39(9) = "0"
        Chares39(10) = "A"
        Chares39(11) = "B"
        Chares39(12) = "C"
        Chares39(13) = "D"
        Chares39(14) = "E"
        Chares39(15) = "F"
        Chares39(16) = "G"
        Chares39(17) = "H"
        Chares39(18) = "I"
        Chares39(19) = "J"
        Chares39(20) = "K"
        Chares39(21) = "L"
        Chares39(22) = "M"
        Chares39(23) = "N"
        Chares39(24) = "O"
        Chares39(25) = "P"
        Chares39(26) = "Q"
        Chares39(27) = "R"
        Chares39(28) = "S"
        Chares39(29) = "T"
        Chares39(30) = "U"
        Chares39(31) = "V"
        Chares39(32) = "W"
        Chares39(33) = "X"
        Chares39(34) = "Y"
        Chares39(35) = "Z"
        Chares39(36) = "-"
        Chares39(37) = "."
        Chares39(38) = " "
        Chares39(39) = "*"
        Chares39(40) = "$"
        Chares39(41) = "/"
        Chares39(42) = "+"
        Chares39(43) = "%"

        Dim x_move As Object = x_pos
        Dim barPen As New Pen(Color.Black)

        Dim eLine As Object
        Dim eChar As Object
        Dim ePos As Object

        Dim bmp As Bitmap = New Bitmap(dw * 15 * (Len(bc_str) + 2) + dw * (Len(bc_str) + 2) + 10, dh + 10, PixelFormat.Format32bppArgb)

        For eChar = 0 To bc_str.Length - 1

            If eChar = 0 Then 'drawing start
                ' Index 39 pairs with "*" in Chares39, and this pattern is drawn only before the
                ' first character, followed by one extra blank module.
                For eLine = 0 To Code39(39).Length - 1
                    If Code39(39).Substring(eLine, 1) = "1" Then
                        ' Each "1" is filled with dw adjacent one-pixel vertical lines, so dw acts
                        ' as the module width in pixels.
                        For ePos = 0 To dw - 1
                            g.DrawLine(barPen, x_move + ePos, y_pos, x_move + ePos, y_pos + dh)
                        Next
                    End If
                    x_move += dw
                Next
                x_move += dw
            End If

            'Search Code39 index
            Dim varcode As Object = 0
            ' Matching uses the upper-cased character. A character not found in Chares39 leaves
            ' varcode at 0, so it is drawn with the pattern at index 0.
            For eLine = 0 To Code39.Length - 1
                If bc_str.ToUpper.Substring(eChar, 1) = Chares39(eLine) Then
                    varcode = eLine
                    Exit For
                End If
            Next

            'Drawing character
            For eLine = 0 To Code39(varcode).Length - 1
                If Code39(varcode).Substring(eLine, 1) = "1" Then
                    For ePos = 0 To dw - 1
                        g.DrawLine(barPen, x_move + ePos, y_pos, x_move + ePos, y_pos + dh)
                    Next
                End If
                x_move += dw
            Next
            ' One blank module separates each character from the next one, or from the stop
            ' pattern.
            x_move += dw

            ' The stop pattern is the same index-39 pattern, drawn after the last character with
            ' no trailing gap. An empty bc_str skips the loop entirely, so no bars are drawn and
            ' x_move stays at x_pos.
            If eChar = bc_str.Length - 1 Then ' Drawing last *
                For eLine = 0 To Code39(39).Length - 1
                    If Code39(39).Substring(eLine, 1) = "1" Then
                        For ePos = 0 To dw - 1
                            g.DrawLine(barPen, x_move + ePos, y_pos, x_move + ePos, y_pos + dh)
                        Next
                    End If
                    x_move += dw
                Next

            End If

        Next

        'Drawing string value of bar code
        Dim bcFont As New Font("arial black", 9, FontStyle.Regular)
        Dim bcBrush As New HatchBrush(HatchStyle.Cross, Color.Black)
        ' Centres the caption under the bars, assuming about 10 pixels per character. For "AB" at
        ' dw=1, x_move - x_pos is 63, so the offset is CInt((63 - 20) / 2) = CInt(21.5) = 22. The
        ' text sits directly below the bars at y_pos + dh.
        g.DrawString(bc_str.ToUpper, bcFont, bcBrush, x_pos + CInt((x_move - x_pos - (bc_str.Length * 10)) / 2), y_pos + dh + 0)
        bcFont.Dispose()
        bcBrush.Dispose()
        barPen.Dispose()

        bmp.Dispose()

        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Used as a KeyPress filter, where setting Handled to True drops the key. The backtick, single
    ''' and double quote, semicolon, percent, comma and equals sign therefore cannot be typed, and
    ''' every other key, backspace included, passes through.
    ''' </summary>
    Public Sub Chk_Escape_For_Login(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (e.KeyChar = "`" Or e.KeyChar = "'" Or e.KeyChar = ";" Or e.KeyChar = """" Or e.KeyChar = "%" Or e.KeyChar = "," Or e.KeyChar = "=") Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' After a Yes answer, empties kodang_amount, kodang_doc_number, kodang_in and kodang_out in
    ''' that order on one connection. A failing DELETE closes the connection through Finally and
    ''' propagates, so later tables are left as they were and the success message is not shown.
    ''' Tables already emptied stay empty because no transaction is used.
    ''' </summary>
    Sub Process_reset_data_inkodang()
        If MsgBox("ข้อมูลรายการนำเข้านำออกสินค้าและจำนวนสินค้าคงเหลือในโกดังทั้งหมดจะสูญหาย" & vbLf & "คุณต้องการทำหรือไม่?", MsgBoxStyle.YesNo, "คำยืนยัน") = MsgBoxResult.Yes Then
            Dim chk_conn As New OleDbConnection
            With chk_conn
                If .State <> ConnectionState.Closed Then
                    .Close()
                End If
                .ConnectionString = Global_Var.strConn
                .Open()
            End With
            Dim cmd As OleDbCommand
            Dim sql As String
            Try
            sql = "DELETE * FROM kodang_amount"
            cmd = New OleDbCommand(sql, chk_conn)
            cmd.ExecuteNonQuery()

            sql = "DELETE * FROM kodang_doc_number"
            cmd = New OleDbCommand(sql, chk_conn)
            cmd.ExecuteNonQuery()

            sql = "DELETE * FROM kodang_in"
            cmd = New OleDbCommand(sql, chk_conn)
            cmd.ExecuteNonQuery()

            sql = "DELETE * FROM kodang_out"
            cmd = New OleDbCommand(sql, chk_conn)
            cmd.ExecuteNonQuery()

            Finally
                chk_conn.Close()
            End Try
            MsgBox("ข้อมูลสินค้าในโกดังทั้งหมดถูกลบเรียบร้อยแล้ว", MsgBoxStyle.Information, "รีเซ็ตข้อมูล")

        End If
    End Sub
    ''' <summary>
    ''' Turns "d/m/yyyy" into "yyyymmdd" by padding a one-character day and month with a leading
    ''' zero, so the keys compare correctly as plain strings; "7/12/yyyy" becomes "yyyy1207". Input
    ''' with fewer than three "/" parts throws IndexOutOfRangeException.
    ''' </summary>
    Function convert_to_search_date(ByVal v As String) As String
        Dim dt_p() As String
        Dim k9 As Object
        Dim m9 As Object
        dt_p = v.Split("/")
        If Len(dt_p(1)) < 2 Then
            k9 = dt_p(1)
            dt_p(1) = "0" & k9
        End If
        If Len(dt_p(0)) < 2 Then
            m9 = dt_p(0)
            dt_p(0) = "0" & m9
        End If
        Return dt_p(2) & dt_p(1) & dt_p(0)
    End Function
    ''' <summary>
    ''' Works on a late-bound picture-style object. It clears the object, measures the encoded width
    ''' in pixels by walking each character's pattern, resizes the object to fit and prints
    ''' bc_string centred near the bottom. An empty string only clears the object.
    ''' </summary>
    Sub DrawBarcode(ByVal bc_string As String, ByVal obj As Object)

        If bc_string = "" Then
            obj.Cls()
            Exit Sub
        End If

        ' Patterns are indexed by character code up to 90, with indexes 1 and 2 holding the
        ' framing patterns placed around the text. Codes without an entry hold Nothing, which has
        ' length 0 and adds no width.
        Dim bCode(90) As String

        'framing characters

        bCode(1) = "1 1221"
        bCode(2) = "1 1221"

        'numbers

        bCode(Asc("0")) = "11 221"
        bCode(Asc("1")) = "21 112"
        bCode(Asc("2")) = "12 112"
        bCode(Asc("3")) = "22 111"
        bCode(Asc("4")) = "11 212"
        bCode(Asc("5")) = "21 211"
        bCode(Asc("6")) = "12 211"
        bCode(Asc("7")) = "11 122"
        bCode(Asc("8")) = "21 121"
        bCode(Asc("9")) = "12 121"

        ' characters

        bCode(Asc("A")) = "211 12"
        bCode(Asc("B")) = "121 12"
        bCode(Asc("C")) = "221 11"
        bCode(Asc("D")) = "112 12"
        bCode(Asc("E")) = "212 11"
        bCode(Asc("F")) = "122 11"
        bCode(Asc("G")) = "111 22"
        bCode(Asc("H")) = "211 21"
        bCode(Asc("I")) = "121 21"
        bCode(Asc("J")) = "112 21"
        bCode(Asc("K")) = "2111 2"
        bCode(Asc("L")) = "1211 2"
        bCode(Asc("M")) = "2211 1"
        bCode(Asc("N")) = "1121 2"
        bCode(Asc("O")) = "2121 1"
        bCode(Asc("P")) = "1221 1"
        bCode(Asc("Q")) = "1112 2"
        bCode(Asc("R")) = "2112 1"
        bCode(Asc("S")) = "1212 1"
        bCode(Asc("T")) = "1122 1"
        bCode(Asc("U")) = "2 1112"
        bCode(Asc("V")) = "1 2112"
        bCode(Asc("W")) = "2 2111"
        bCode(Asc("X")) = "1 1212"
        bCode(Asc("Y")) = "2 1211"
        bCode(Asc("Z")) = "1 2211"

        ' special characters

        bCode(Asc(" ")) = "1 2121"
        bCode(Asc("#")) = "" ' !!! reserve for end of numbered
        bCode(Asc("$")) = "1 1 1 11"
        bCode(Asc("%")) = "11 1 1 1"
        bCode(Asc("+")) = "1 11 1 1"
        bCode(Asc("-")) = "1 1122"
        bCode(Asc("/")) = "1 1 11 1"
        bCode(Asc(".")) = "2 1121"
        bCode(Asc("@")) = "" ' !!! reserve for code-C
        bCode(Asc("*")) = "1 1221"


        Dim cc ' Char Code

        'convert to uppercase

        bc_string = UCase(bc_string)

        obj.ScaleMode = 3 'pixel
        obj.Cls()
        obj.Picture = Nothing

        ' define magnification of size, i.e.
        ' width of narrow bar is 1 pixel
        ' height of bar is 40 pixels (approx. 1 cm)

        'change mag not below 1 !

        Dim magFactor As Integer = obj.ScaleHeight / 40
        ' magFactor is the narrow-bar width in pixels, ScaleHeight/40 with Integer rounding. A
        ' ScaleHeight of 100 gives 2.5, which rounds to 2, while heights of 20 or less round to 0
        ' and are raised to 1.
        If magFactor < 1 Then magFactor = 1

        Dim Height As Single = obj.TextHeight(bc_string)
        Dim TextWidth = obj.TextWidth(bc_string)

        ' framing characters add extra-space

        Dim Text As String = Chr(1) & bc_string & Chr(2)

        ' set up printing line horizontal (X) and vertical (Y)

        Dim printX As Single
        Dim printY As Single
        Dim X1 As Single

        ' bottom of barcode

        X1 = obj.ScaleTop
        ' printY leaves 1.5 text heights of room at the bottom for the caption.
        printY = obj.ScaleTop + obj.ScaleHeight - 1.5 * Height

        ' Multiplying by Width/ScaleWidth converts a pixel count into the object's own Width
        ' units. This first size is an estimate of 15 narrow bars per character plus 10%, and the
        ' measured width replaces it later.
        obj.Width = 1.1 * Len(Text) * (15 * magFactor) * obj.Width / obj.ScaleWidth

        Dim bCode2 As String

        printX = obj.ScaleLeft

        Dim pp
        Dim cPos

        For pp = 1 To Len(Text)
            cc = Asc(Mid(Text, pp, 1))

            'try ignoring 16 bit characters...
            If cc > 90 Then cc = 0

            ' Any code above 90 was mapped to index 0, which has no entry, so such characters add
            ' no width.
            bCode2 = bCode(cc)

            For cPos = 1 To Len(bCode2)
                ' A space advances printX by one magFactor, "1" by two and "2" by three. With
                ' magFactor 2, the pattern "1 1221" advances (2+1+2+3+3+2) × 2 = 26 pixels.
                Select Case Mid(bCode2, cPos, 1)
                    Case " "
                        printX = printX + magFactor
                    Case "1"
                        printX = printX + magFactor
                        printX = printX + magFactor
                    Case "2"
                        printX = printX + magFactor
                        printX = printX + 2 * magFactor
                End Select
            Next
        Next

        printX = printX + magFactor

        ' The final width is the measured printX plus one more narrow bar, added on top of the
        ' margin just before it, again converted into Width units.
        obj.Width = (printX + magFactor) * obj.Width / obj.ScaleWidth

        ' TextWidth was measured before the resize. CurrentX centres the caption within the new
        ' ScaleWidth, and CurrentY places it a quarter text height below printY.
        obj.CurrentX = (obj.ScaleWidth - TextWidth) / 2
        obj.CurrentY = printY + (0.25 * Height)


        obj.Print(bc_string)

    End Sub
    ''' <summary>
    ''' Returns the day counts of January through December at indexes 0 to 11, with February set to
    ''' 29 when Is_urudoshi(years) is true.
    ''' </summary>
    Function set_date_in_month(ByVal years As String) As Integer()
        Dim day_inmonth As Object = 28
        If Is_urudoshi(years) Then
            day_inmonth = 29
        Else
            day_inmonth = 28
        End If
        Dim chk_date(11) As Integer
        chk_date(0) = 31
        chk_date(1) = day_inmonth
        chk_date(2) = 31
        chk_date(3) = 30
        chk_date(4) = 31
        chk_date(5) = 30
        chk_date(6) = 31
        chk_date(7) = 31
        chk_date(8) = 30
        chk_date(9) = 31
        chk_date(10) = 30
        chk_date(11) = 31
        Return chk_date
    End Function

    ''' <summary>
    ''' Applies the divisible-by-4, not-by-100-unless-by-400 rule to the numeric value of years: 8
    ''' and 400 give True, and 100 gives False. A string that CDbl cannot parse throws
    ''' InvalidCastException.
    ''' </summary>
    Function Is_urudoshi(ByVal years As String) As Boolean
        Dim chk_a As Object
        Dim a_y As Object = CDbl(years) Mod 4
        chk_a = CDbl(years) Mod 100
        Dim chk_b As Object = CDbl(years) Mod 400
        Dim output As Object = False
        If a_y = 0 Then
            If chk_a = 0 Then
                If chk_b = 0 Then
                    output = True
                End If
            Else
                output = True
            End If
        End If
        Return output

    End Function
    ''' <summary>
    ''' Checks a 13-digit number by weighting the first 12 digits from 13 down to 2; (11 - total Mod
    ''' 11) Mod 10 must equal the last digit. With twelve 1s, total = 90 and 90 Mod 11 = 2, so (11 -
    ''' 2) Mod 10 = 9 and "1111111111119" passes. Any length other than 13 returns False, and a
    ''' non-digit among the first 12 throws from CInt.
    ''' </summary>
    Function ChkIdent(ByVal ident As String) As Boolean
        Dim y As Boolean = False
        Dim i As Object
        Dim total As Object
        If Len(ident) <> 13 Then Return False

        For i = 1 To 12
            total = total + (CInt(Mid(ident, i, 1)) * (14 - i))
        Next
        ' After the loop i is 13, so Mid(ident, i, 13) yields just the 13th character.
        If ((11 - (total Mod 11)) Mod 10) = CInt(Mid(ident, i, 13)) Then
            y = True
        End If
        Return y
    End Function
    ''' <summary>
    ''' Performs the same conversion as convert_to_search_date: "d/m/yyyy" becomes "yyyymmdd", with
    ''' a one-character day and month padded to two digits.
    ''' </summary>
    Function Convert_for_compare_date(ByVal str As String) As String
        Dim a() As String
        a = str.Split("/")

        If Len(a(1)) < 2 Then
            Dim konvz As Object = a(1)
            a(1) = "0" & konvz

        End If

        If Len(a(0)) < 2 Then
            Dim konvz As Object = a(0)
            a(0) = "0" & konvz

        End If

        Dim return_str As Object = a(2) & a(1) & a(0)
        Return return_str
    End Function
    ''' <summary>
    ''' Copies four database files from the startup folder into backup_path plus
    ''' Global_Var.bk_fld_name. They are named stockMNbackup plus the current year-month-day with
    ''' suffixes A to D, and because overWrite is False each name gets a counter that steps past
    ''' existing copies.
    ''' </summary>
    Sub create_backup_file(ByVal backup_path As String)
        backupDB(backup_path, "\database.mdb", Global_Var.bk_fld_name & "\stockMNbackup" & CStr(Now.Year) & "-" & add_zero_for_date(Now.Month, 1) & "-" & add_zero_for_date(Now.Day, 1) & "_A.bak", False)
        backupDB(backup_path, "\database_1_1.mdb", Global_Var.bk_fld_name & "\stockMNbackup" & CStr(Now.Year) & "-" & add_zero_for_date(Now.Month, 1) & "-" & add_zero_for_date(Now.Day, 1) & "_B.bak", False)
        backupDB(backup_path, "\database_1_2.mdb", Global_Var.bk_fld_name & "\stockMNbackup" & CStr(Now.Year) & "-" & add_zero_for_date(Now.Month, 1) & "-" & add_zero_for_date(Now.Day, 1) & "_C.bak", False)
        backupDB(backup_path, "\update1_0.mdb", Global_Var.bk_fld_name & "\stockMNbackup" & CStr(Now.Year) & "-" & add_zero_for_date(Now.Month, 1) & "-" & add_zero_for_date(Now.Day, 1) & "_D.bak", False)
    End Sub
    ''' <summary>
    ''' Left-pads val with zeros to num_of_zero + 1 characters, since the loop runs num_of_zero -
    ''' Len(val) + 1 times. ("3", 1) gives "03" and ("1", 2) gives "001", while values already that
    ''' long or longer come back unchanged.
    ''' </summary>
    Private Function add_zero_for_date(ByVal val As String, ByVal num_of_zero As Integer) As String
        Dim sum As Object = val
        If Len(val) < num_of_zero + 1 Then
            For i7 As Object = 0 To num_of_zero - Len(val)
                sum = "0" & sum
            Next

        End If

        Return sum
    End Function
    ''' <summary>
    ''' Builds the target name with counter 001 between the date and the letter, for example
    ''' ..._001_A.bak. While that file exists, the counter is rewritten with the current Count,
    ''' which is then incremented; the first pass still uses 1, and names then move through 002, 003
    ''' and so on until a free one is found. The folder is created if missing before
    ''' Application.StartupPath &amp; Origin is copied.
    ''' </summary>
    Sub backupDB(ByVal backup_path As String, ByVal Origin As String, ByVal Purpose As String, ByVal overWrite As Boolean)
        'The database files are taken from the application start up path
        Dim Count As Object, dbBackup As String
        Dim temp_var As String = Application.StartupPath
        Count = 1

        Dim p2 As Object = (backup_path & Purpose).Split(".")

        dbBackup = create_backup_name(backup_path & Purpose, add_zero_for_date(Count, 2))
        If overWrite = False Then
            'Increment the backup file number so existing backup files are not overwritten
            While (File.Exists(dbBackup))
                dbBackup = create_backup_name(dbBackup, add_zero_for_date(Count, 2))
                Count = Count + 1
            End While
        End If
        'if overwrite is false then name of backup file depend a number
        If Not Directory.Exists(backup_path & Global_Var.bk_fld_name) Then
            Directory.CreateDirectory(backup_path & Global_Var.bk_fld_name)
        End If
        FileSystem.FileCopy(temp_var & Origin, dbBackup)

    End Sub
    ''' <summary>
    ''' Splits off the extension, rejoins every folder segment with a trailing "\" and splits the
    ''' file stem on "_". A two-part stem such as "stem_A" becomes "stem_001_A", and a stem of three
    ''' or more parts keeps parts 0 and 2, so an existing counter is replaced. A stem with no "_"
    ''' matches neither branch, and only the folder path is returned.
    ''' </summary>
    Private Function create_backup_name(ByVal backupDB_name As String, ByVal Count As String) As String
        ' The last "." in the path is taken as the extension separator, so folders may hold dots.
        Dim backupDB_name_p1 As String() = {backupDB_name.Remove(backupDB_name.LastIndexOf(".")), backupDB_name.Substring(backupDB_name.LastIndexOf(".") + 1)}
        Dim backupDB_name_backup_folder As String()
        backupDB_name_backup_folder = (backupDB_name_p1(0)).Split("\")

        Dim backupDB_name_p2 As String() = (backupDB_name_backup_folder(backupDB_name_backup_folder.Length - 1)).Split("_")

        backupDB_name = ""
        For i9 As Object = 0 To backupDB_name_backup_folder.Length - 2
            backupDB_name = backupDB_name & backupDB_name_backup_folder(i9) & "\"
        Next

        If backupDB_name_p2.Length = 2 Then
            backupDB_name = backupDB_name & backupDB_name_p2(0) & "_" & Count & "_" & backupDB_name_p2(1) & "." & backupDB_name_p1(1)
        ElseIf backupDB_name_p2.Length > 2 Then
            backupDB_name = backupDB_name & backupDB_name_p2(0) & "_" & Count & "_" & backupDB_name_p2(2) & "." & backupDB_name_p1(1)
        End If

        Return backupDB_name
    End Function
    ''' <summary>
    ''' Runs one statement on strConn; the values are bound to its ? marks in their order.
    ''' </summary>
    Sub run_sql(ByVal sql As String, ByVal ParamArray values() As Object)
        ' OleDb ignores parameter names, so each "?" binds purely by order. The connection is
        ' opened for this one statement and closed by Finally even when the statement throws, and
        ' the exception still reaches the caller.
        Dim cmd_conn As New OleDbConnection
        cmd_conn.ConnectionString = Global_Var.strConn
        cmd_conn.Open()
        Try
            Dim cmd As New OleDbCommand(sql, cmd_conn)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        Finally
            cmd_conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills one table of a DataSet from a query on strConn, with its values bound as run_sql does.
    ''' </summary>
    Sub fill_sql(ByVal dat As DataSet, ByVal table As String, ByVal sql As String, ByVal ParamArray values() As Object)
        ' Fill opens the closed connection itself and closes it when done. Rows go into the
        ' DataSet table named by table, which is created if it does not exist yet.
        Dim cmd_conn As New OleDbConnection
        cmd_conn.ConnectionString = Global_Var.strConn
        Dim adap As New OleDbDataAdapter(sql, cmd_conn)
        For Each v As Object In values
            adap.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        adap.Fill(dat, table)
    End Sub
End Module
