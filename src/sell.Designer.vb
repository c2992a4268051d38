Partial Class sell
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents stBar_sell As System.Windows.Forms.StatusBar
    Friend WithEvents adap3 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents conn3 As System.Data.OleDb.OleDbConnection
    Friend WithEvents Ds_sell1 As stockMN.ds_sell
    Friend WithEvents sell_code_txt As System.Windows.Forms.TextBox
    Friend WithEvents dtView3 As System.Data.DataView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents show_num As System.Windows.Forms.Label
    Friend WithEvents show_sum As System.Windows.Forms.Label
    Friend WithEvents sell_add_btn As System.Windows.Forms.Button
    Friend WithEvents sell_del_btn As System.Windows.Forms.Button
    Friend WithEvents sell_prt_btn As System.Windows.Forms.Button
    Friend WithEvents sell_restart_btn As System.Windows.Forms.Button
    Friend WithEvents cnt_show As System.Windows.Forms.TextBox
    Friend WithEvents option1 As System.Windows.Forms.CheckBox
    Friend WithEvents option2 As System.Windows.Forms.CheckBox
    Friend WithEvents option_list As System.Windows.Forms.GroupBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents menu_option2 As System.Windows.Forms.MenuItem
    Friend WithEvents menu_option1 As System.Windows.Forms.MenuItem
    Friend WithEvents menu_addlist As System.Windows.Forms.MenuItem
    Friend WithEvents menu_dellist As System.Windows.Forms.MenuItem
    Friend WithEvents menu_print As System.Windows.Forms.MenuItem
    Friend WithEvents menu_restart As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents time_now As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(sell))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.dtView3 = New System.Data.DataView()
        Me.Ds_sell1 = New stockMN.ds_sell()
        Me.stBar_sell = New System.Windows.Forms.StatusBar()
        Me.sell_code_txt = New System.Windows.Forms.TextBox()
        Me.show_num = New System.Windows.Forms.Label()
        Me.adap3 = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.conn3 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.sell_add_btn = New System.Windows.Forms.Button()
        Me.sell_del_btn = New System.Windows.Forms.Button()
        Me.sell_prt_btn = New System.Windows.Forms.Button()
        Me.sell_restart_btn = New System.Windows.Forms.Button()
        Me.show_sum = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cnt_show = New System.Windows.Forms.TextBox()
        Me.option1 = New System.Windows.Forms.CheckBox()
        Me.option2 = New System.Windows.Forms.CheckBox()
        Me.option_list = New System.Windows.Forms.GroupBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.menu_addlist = New System.Windows.Forms.MenuItem()
        Me.menu_dellist = New System.Windows.Forms.MenuItem()
        Me.menu_print = New System.Windows.Forms.MenuItem()
        Me.menu_restart = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.menu_option1 = New System.Windows.Forms.MenuItem()
        Me.menu_option2 = New System.Windows.Forms.MenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.time_now = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dtView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_sell1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.option_list.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "รหัสสินค้า"
        '
        'List1
        '
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List1.DataSource = Me.dtView3
        Me.List1.DisplayMember = "name_DB"
        Me.List1.Location = New System.Drawing.Point(8, 216)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(312, 210)
        Me.List1.TabIndex = 8
        Me.List1.ValueMember = "code_DB"
        '
        'dtView3
        '
        Me.dtView3.Table = Me.Ds_sell1.stock
        '
        'Ds_sell1
        '
        Me.Ds_sell1.DataSetName = "ds_sell"
        Me.Ds_sell1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'stBar_sell
        '
        Me.stBar_sell.Location = New System.Drawing.Point(0, 576)
        Me.stBar_sell.Name = "stBar_sell"
        Me.stBar_sell.Size = New System.Drawing.Size(960, 22)
        Me.stBar_sell.TabIndex = 2
        '
        'sell_code_txt
        '
        Me.sell_code_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sell_code_txt.Location = New System.Drawing.Point(88, 48)
        Me.sell_code_txt.Name = "sell_code_txt"
        Me.sell_code_txt.Size = New System.Drawing.Size(144, 20)
        Me.sell_code_txt.TabIndex = 1
        Me.sell_code_txt.Text = ""
        '
        'show_num
        '
        Me.show_num.BackColor = System.Drawing.SystemColors.ControlText
        Me.show_num.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.show_num.Font = New System.Drawing.Font("Microsoft Sans Serif", 35.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.show_num.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.show_num.Location = New System.Drawing.Point(640, 64)
        Me.show_num.Name = "show_num"
        Me.show_num.Size = New System.Drawing.Size(288, 80)
        Me.show_num.TabIndex = 7
        Me.show_num.Text = "0"
        Me.show_num.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'adap3
        '
        Me.adap3.DeleteCommand = Me.OleDbDeleteCommand1
        Me.adap3.InsertCommand = Me.OleDbInsertCommand1
        Me.adap3.SelectCommand = Me.OleDbSelectCommand1
        Me.adap3.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "stock", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code_DB", "code_DB"), New System.Data.Common.DataColumnMapping("detail_DB", "detail_DB"), New System.Data.Common.DataColumnMapping("name_DB", "name_DB"), New System.Data.Common.DataColumnMapping("value_DB", "value_DB")})})
        Me.adap3.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM stock WHERE (code_DB = ?) AND (detail_DB = ? OR ? IS NULL AND detail" & _
        "_DB IS NULL) AND (name_DB = ? OR ? IS NULL AND name_DB IS NULL) AND (value_DB = " & _
        "? OR ? IS NULL AND value_DB IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.conn3
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_code_DB", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_detail_DB", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "detail_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_detail_DB1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "detail_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_name_DB", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "name_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_name_DB1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "name_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_value_DB", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "value_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_value_DB1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "value_DB", System.Data.DataRowVersion.Original, Nothing))
        '
        'conn3
        '
        Me.conn3.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database L" & _
        "ocking Mode=1;Jet OLEDB:Database Password=;Data Source=""C:\stockMN\stockMN\bin\da" & _
        "tabase.mdb"";Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transaction" & _
        "s=1;Provider=""Microsoft.ACE.OLEDB.12.0"";Jet OLEDB:System database=;Jet OLEDB:SF" & _
        "P=False;Extended Properties=;Mode=Share Deny None;Jet OLEDB:New Database Passwor" & _
        "d=;Jet OLEDB:Create System Database=False;Jet OLEDB:Don't Copy Locale on Compact" & _
        "=False;Jet OLEDB:Compact Without Replica Repair=False;User ID=Admin;Jet OLEDB:En" & _
        "crypt Database=False"
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO stock(code_DB, detail_DB, name_DB, value_DB) VALUES (?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.conn3
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("code_DB", System.Data.OleDb.OleDbType.VarWChar, 30, "code_DB"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("detail_DB", System.Data.OleDb.OleDbType.VarWChar, 50, "detail_DB"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("name_DB", System.Data.OleDb.OleDbType.VarWChar, 50, "name_DB"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("value_DB", System.Data.OleDb.OleDbType.[Double], 0, "value_DB"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT code_DB, detail_DB, name_DB, value_DB FROM stock"
        Me.OleDbSelectCommand1.Connection = Me.conn3
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE stock SET code_DB = ?, detail_DB = ?, name_DB = ?, value_DB = ? WHERE (cod" & _
        "e_DB = ?) AND (detail_DB = ? OR ? IS NULL AND detail_DB IS NULL) AND (name_DB = " & _
        "? OR ? IS NULL AND name_DB IS NULL) AND (value_DB = ? OR ? IS NULL AND value_DB " & _
        "IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.conn3
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("code_DB", System.Data.OleDb.OleDbType.VarWChar, 30, "code_DB"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("detail_DB", System.Data.OleDb.OleDbType.VarWChar, 50, "detail_DB"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("name_DB", System.Data.OleDb.OleDbType.VarWChar, 50, "name_DB"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("value_DB", System.Data.OleDb.OleDbType.[Double], 0, "value_DB"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_code_DB", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_detail_DB", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "detail_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_detail_DB1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "detail_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_name_DB", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "name_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_name_DB1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "name_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_value_DB", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "value_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_value_DB1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "value_DB", System.Data.DataRowVersion.Original, Nothing))
        '
        'sell_add_btn
        '
        Me.sell_add_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sell_add_btn.Location = New System.Drawing.Point(360, 48)
        Me.sell_add_btn.Name = "sell_add_btn"
        Me.sell_add_btn.Size = New System.Drawing.Size(104, 24)
        Me.sell_add_btn.TabIndex = 2
        Me.sell_add_btn.Text = "เพิ่มรายการ"
        '
        'sell_del_btn
        '
        Me.sell_del_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sell_del_btn.Location = New System.Drawing.Point(360, 80)
        Me.sell_del_btn.Name = "sell_del_btn"
        Me.sell_del_btn.Size = New System.Drawing.Size(104, 24)
        Me.sell_del_btn.TabIndex = 3
        Me.sell_del_btn.Text = "ลบรายการ"
        '
        'sell_prt_btn
        '
        Me.sell_prt_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sell_prt_btn.Location = New System.Drawing.Point(360, 112)
        Me.sell_prt_btn.Name = "sell_prt_btn"
        Me.sell_prt_btn.Size = New System.Drawing.Size(104, 24)
        Me.sell_prt_btn.TabIndex = 4
        Me.sell_prt_btn.Text = "พิมพ์ใบเสร็จรับเงิน"
        '
        'sell_restart_btn
        '
        Me.sell_restart_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.sell_restart_btn.Location = New System.Drawing.Point(360, 144)
        Me.sell_restart_btn.Name = "sell_restart_btn"
        Me.sell_restart_btn.Size = New System.Drawing.Size(104, 24)
        Me.sell_restart_btn.TabIndex = 6
        Me.sell_restart_btn.Text = "เริ่มทำรายการใหม่"
        '
        'show_sum
        '
        Me.show_sum.BackColor = System.Drawing.SystemColors.ControlText
        Me.show_sum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.show_sum.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.show_sum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.show_sum.Location = New System.Drawing.Point(640, 208)
        Me.show_sum.Name = "show_sum"
        Me.show_sum.Size = New System.Drawing.Size(288, 80)
        Me.show_sum.TabIndex = 10
        Me.show_sum.Text = "0"
        Me.show_sum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(640, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(288, 40)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "ยอดรวม"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(640, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(288, 40)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "ราคาต่อหน่วย"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cnt_show
        '
        Me.cnt_show.BackColor = System.Drawing.SystemColors.HighlightText
        Me.cnt_show.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cnt_show.Cursor = System.Windows.Forms.Cursors.Default
        Me.cnt_show.Location = New System.Drawing.Point(169, 149)
        Me.cnt_show.Name = "cnt_show"
        Me.cnt_show.Size = New System.Drawing.Size(55, 20)
        Me.cnt_show.TabIndex = 13
        Me.cnt_show.Text = "0"
        '
        'option1
        '
        Me.option1.Location = New System.Drawing.Point(16, 24)
        Me.option1.Name = "option1"
        Me.option1.Size = New System.Drawing.Size(112, 16)
        Me.option1.TabIndex = 16
        Me.option1.Text = "ไม่ระบุจำนวนสินค้า"
        '
        'option2
        '
        Me.option2.Location = New System.Drawing.Point(160, 24)
        Me.option2.Name = "option2"
        Me.option2.Size = New System.Drawing.Size(104, 16)
        Me.option2.TabIndex = 17
        Me.option2.Text = "ระบุจำนวนสินค้า"
        '
        'option_list
        '
        Me.option_list.Controls.Add(Me.option1)
        Me.option_list.Controls.Add(Me.option2)
        Me.option_list.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.option_list.Location = New System.Drawing.Point(8, 72)
        Me.option_list.Name = "option_list"
        Me.option_list.Size = New System.Drawing.Size(280, 56)
        Me.option_list.TabIndex = 18
        Me.option_list.TabStop = False
        Me.option_list.Text = "ตัวเลือก"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_addlist, Me.menu_dellist, Me.menu_print, Me.menu_restart, Me.MenuItem2})
        Me.MenuItem1.Text = "&ขายสินค้า"
        '
        'menu_addlist
        '
        Me.menu_addlist.Index = 0
        Me.menu_addlist.Text = "เพิ่มรายการ"
        '
        'menu_dellist
        '
        Me.menu_dellist.Index = 1
        Me.menu_dellist.Text = "ลบรายการ"
        '
        'menu_print
        '
        Me.menu_print.Index = 2
        Me.menu_print.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.menu_print.Text = "พิมพ์ใบเสร็จรับเงิน"
        '
        'menu_restart
        '
        Me.menu_restart.Index = 3
        Me.menu_restart.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.menu_restart.Text = "เริ่มทำรายการใหม่"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_option1, Me.menu_option2})
        Me.MenuItem2.Text = "ตัวเลือก"
        '
        'menu_option1
        '
        Me.menu_option1.Index = 0
        Me.menu_option1.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.menu_option1.Text = "ไม่ระบุจำนวนสินค้า"
        '
        'menu_option2
        '
        Me.menu_option2.Index = 1
        Me.menu_option2.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.menu_option2.Text = "ระบุจำนวนสินค้า"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Purple
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(8, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(312, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "  รายการสินค้าในบิล"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 24)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "จำนวนสินค้ารวมทั้งหมดในรายการ"
        '
        'time_now
        '
        Me.time_now.BackColor = System.Drawing.SystemColors.HighlightText
        Me.time_now.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.time_now.Cursor = System.Windows.Forms.Cursors.Default
        Me.time_now.Location = New System.Drawing.Point(360, 184)
        Me.time_now.Name = "time_now"
        Me.time_now.ReadOnly = True
        Me.time_now.Size = New System.Drawing.Size(136, 20)
        Me.time_now.TabIndex = 21
        Me.time_now.Text = ""
        Me.time_now.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'sell
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(960, 598)
        Me.Controls.Add(Me.time_now)
        Me.Controls.Add(Me.cnt_show)
        Me.Controls.Add(Me.sell_code_txt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.option_list)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.show_sum)
        Me.Controls.Add(Me.sell_restart_btn)
        Me.Controls.Add(Me.sell_prt_btn)
        Me.Controls.Add(Me.sell_del_btn)
        Me.Controls.Add(Me.sell_add_btn)
        Me.Controls.Add(Me.show_num)
        Me.Controls.Add(Me.stBar_sell)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.List1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "sell"
        Me.Text = "ขายสินค้า"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dtView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_sell1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.option_list.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
