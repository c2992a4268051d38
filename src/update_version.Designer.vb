Partial Class update_version
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents G3 As System.Windows.Forms.GroupBox
    Friend WithEvents edit_detail_txt As System.Windows.Forms.TextBox
    Friend WithEvents edit_btn As System.Windows.Forms.Button
    Friend WithEvents edit_name_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents edit_value_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents edit_code_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents title_list As System.Windows.Forms.Label
    Friend WithEvents title_list_frame As System.Windows.Forms.Label
    Friend WithEvents list_input As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents conn5 As System.Data.OleDb.OleDbConnection
    Friend WithEvents Ds_kodang_input2 As stockMN.ds_kodang_input
    Friend WithEvents adap5 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Ds2 As stockMN.ds

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(update_version))
        Me.G3 = New System.Windows.Forms.GroupBox
        Me.edit_detail_txt = New System.Windows.Forms.TextBox
        Me.edit_btn = New System.Windows.Forms.Button
        Me.edit_name_txt = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.edit_value_txt = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.edit_code_txt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.title_list = New System.Windows.Forms.Label
        Me.title_list_frame = New System.Windows.Forms.Label
        Me.list_input = New System.Windows.Forms.ListBox
        Me.Ds_kodang_input2 = New stockMN.ds_kodang_input
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.conn5 = New System.Data.OleDb.OleDbConnection
        Me.adap5 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.Ds2 = New stockMN.ds
        Me.G3.SuspendLayout()
        CType(Me.Ds_kodang_input2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Ds2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'G3
        '
        Me.G3.Controls.Add(Me.edit_detail_txt)
        Me.G3.Controls.Add(Me.edit_btn)
        Me.G3.Controls.Add(Me.edit_name_txt)
        Me.G3.Controls.Add(Me.Label8)
        Me.G3.Controls.Add(Me.edit_value_txt)
        Me.G3.Controls.Add(Me.Label9)
        Me.G3.Controls.Add(Me.Label10)
        Me.G3.Controls.Add(Me.edit_code_txt)
        Me.G3.Controls.Add(Me.Label11)
        Me.G3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.G3.Location = New System.Drawing.Point(24, 216)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(248, 216)
        Me.G3.TabIndex = 5
        Me.G3.TabStop = False
        Me.G3.Text = "ข้อมูลสินค้า"
        '
        'edit_detail_txt
        '
        Me.edit_detail_txt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.edit_detail_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.edit_detail_txt.ForeColor = System.Drawing.Color.Black
        Me.edit_detail_txt.Location = New System.Drawing.Point(88, 91)
        Me.edit_detail_txt.MaxLength = 50
        Me.edit_detail_txt.Name = "edit_detail_txt"
        Me.edit_detail_txt.Size = New System.Drawing.Size(152, 20)
        Me.edit_detail_txt.TabIndex = 5
        Me.edit_detail_txt.Text = ""
        '
        'edit_btn
        '
        Me.edit_btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.edit_btn.Image = CType(resources.GetObject("edit_btn.Image"), System.Drawing.Image)
        Me.edit_btn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.edit_btn.Location = New System.Drawing.Point(8, 152)
        Me.edit_btn.Name = "edit_btn"
        Me.edit_btn.Size = New System.Drawing.Size(104, 56)
        Me.edit_btn.TabIndex = 9
        Me.edit_btn.Text = "บันทึกรายการแก้ไข"
        Me.edit_btn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'edit_name_txt
        '
        Me.edit_name_txt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.edit_name_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.edit_name_txt.ForeColor = System.Drawing.Color.Black
        Me.edit_name_txt.Location = New System.Drawing.Point(80, 53)
        Me.edit_name_txt.MaxLength = 50
        Me.edit_name_txt.Name = "edit_name_txt"
        Me.edit_name_txt.Size = New System.Drawing.Size(152, 20)
        Me.edit_name_txt.TabIndex = 3
        Me.edit_name_txt.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 24)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "ชื่อสินค้า"
        '
        'edit_value_txt
        '
        Me.edit_value_txt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.edit_value_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.edit_value_txt.ForeColor = System.Drawing.Color.Black
        Me.edit_value_txt.Location = New System.Drawing.Point(80, 128)
        Me.edit_value_txt.MaxLength = 50
        Me.edit_value_txt.Name = "edit_value_txt"
        Me.edit_value_txt.Size = New System.Drawing.Size(56, 20)
        Me.edit_value_txt.TabIndex = 7
        Me.edit_value_txt.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 24)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "ราคาขายต่อชิ้น"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 24)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "รายละเอียดสินค้า"
        '
        'edit_code_txt
        '
        Me.edit_code_txt.BackColor = System.Drawing.SystemColors.Window
        Me.edit_code_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.edit_code_txt.Location = New System.Drawing.Point(80, 27)
        Me.edit_code_txt.MaxLength = 30
        Me.edit_code_txt.Name = "edit_code_txt"
        Me.edit_code_txt.ReadOnly = True
        Me.edit_code_txt.Size = New System.Drawing.Size(152, 20)
        Me.edit_code_txt.TabIndex = 1
        Me.edit_code_txt.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 24)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "รหัสสินค้า"
        '
        'title_list
        '
        Me.title_list.BackColor = System.Drawing.Color.Lavender
        Me.title_list.Location = New System.Drawing.Point(25, 17)
        Me.title_list.Name = "title_list"
        Me.title_list.Size = New System.Drawing.Size(246, 16)
        Me.title_list.TabIndex = 15
        Me.title_list.Text = "รหัสสินค้าในโกดังที่ยังไม่มีชื่อสินค้า"
        Me.title_list.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'title_list_frame
        '
        Me.title_list_frame.BackColor = System.Drawing.Color.Black
        Me.title_list_frame.Location = New System.Drawing.Point(24, 16)
        Me.title_list_frame.Name = "title_list_frame"
        Me.title_list_frame.Size = New System.Drawing.Size(248, 18)
        Me.title_list_frame.TabIndex = 14
        Me.title_list_frame.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'list_input
        '
        Me.list_input.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.list_input.DataSource = Me.Ds_kodang_input2.kodang_amount_update
        Me.list_input.DisplayMember = "code_DB"
        Me.list_input.Location = New System.Drawing.Point(24, 33)
        Me.list_input.Name = "list_input"
        Me.list_input.Size = New System.Drawing.Size(248, 171)
        Me.list_input.TabIndex = 13
        '
        'Ds_kodang_input2
        '
        Me.Ds_kodang_input2.DataSetName = "ds_kodang_input"
        Me.Ds_kodang_input2.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(296, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 184)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "คำแนะนำ"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 104)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "เลือกรหัสสินค้าที่ปรากฏในรายการ รหัสสินค้าในโกดังที่ยังไม่มีชื่อสินค้า จากนั้นใส่ข้อ" & _
        "มูลสินค้าให้ครบในกรอบข้อมูลสินค้า แล้วกดปุ่มบันทึกรายการ    ทำไปจนกระทั่งครบทุกต" & _
        "ัว โปรแกรมจะปิดหน้าต่างเอง หลังจากนั้น ให้เปิดโปรแกรมและล๊อคอินใหม่อีกครั้ง" & _
        "จะสามารถให้โปรแกรมได้ตามปกติ"
        '
        'conn5
        '
        Me.conn5.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database L" & _
        "ocking Mode=1;Jet OLEDB:Database Password=;Data Source=""C:\stockMN\stockMN\databa" & _
        "se.mdb"";Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transactions=1;" & _
        "Provider=""Microsoft.ACE.OLEDB.12.0"";Jet OLEDB:System database=;Jet OLEDB:SFP=Fa" & _
        "lse;Extended Properties=;Mode=Share Deny None;Jet OLEDB:New Database Password=;J" & _
        "et OLEDB:Create System Database=False;Jet OLEDB:Don't Copy Locale on Compact=Fa" & _
        "lse;Jet OLEDB:Compact Without Replica Repair=False;User ID=Admin;Jet OLEDB:Encry" & _
        "pt Database=False"
        '
        'adap5
        '
        Me.adap5.SelectCommand = Me.OleDbSelectCommand1
        Me.adap5.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "kodang_doc_number", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("list_number", "list_number"), New System.Data.Common.DataColumnMapping("code_DB", "code_DB"), New System.Data.Common.DataColumnMapping("Expr1", "Expr1"), New System.Data.Common.DataColumnMapping("num_DB", "num_DB"), New System.Data.Common.DataColumnMapping("time_DB", "time_DB"), New System.Data.Common.DataColumnMapping("user_DB", "user_DB")})})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT kodang_doc_number.list_number, kodang.code_DB, kodang.list_number AS Expr1" & _
        ", kodang.num_DB, kodang.time_DB, kodang.user_DB FROM (kodang_doc_number INNER JO" & _
        "IN kodang ON kodang_doc_number.list_number = kodang.list_number)"
        '
        'Ds2
        '
        Me.Ds2.DataSetName = "ds"
        Me.Ds2.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'update_version
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 446)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.title_list)
        Me.Controls.Add(Me.title_list_frame)
        Me.Controls.Add(Me.list_input)
        Me.Controls.Add(Me.G3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "update_version"
        Me.Text = "ปรับปรุงฐานข้อมูล"
        Me.G3.ResumeLayout(False)
        CType(Me.Ds_kodang_input2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Ds2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
