Partial Public Class account_manage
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents type_usr_fix As System.Windows.Forms.ComboBox
    Friend WithEvents Ds1 As stockMN.ds
    Friend WithEvents user_txt_fix As System.Windows.Forms.TextBox
    Friend WithEvents pass_txt_fix As System.Windows.Forms.TextBox
    Friend WithEvents add_btn As System.Windows.Forms.Button
    Friend WithEvents conn5 As System.Data.OleDb.OleDbConnection
    Friend WithEvents adap5 As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents name_txt_fix As System.Windows.Forms.TextBox
    Friend WithEvents lastname_txt_fix As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lock_user_btn As System.Windows.Forms.Button
    Friend WithEvents lock_user_label As System.Windows.Forms.Label
    Friend WithEvents lock_user_txt As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(account_manage))
        Me.user_txt_fix = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pass_txt_fix = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lastname_txt_fix = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.name_txt_fix = New System.Windows.Forms.TextBox
        Me.add_btn = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.type_usr_fix = New System.Windows.Forms.ComboBox
        Me.Ds1 = New stockMN.ds
        Me.conn5 = New System.Data.OleDb.OleDbConnection
        Me.adap5 = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lock_user_btn = New System.Windows.Forms.Button
        Me.lock_user_label = New System.Windows.Forms.Label
        Me.lock_user_txt = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.Ds1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'user_txt_fix
        '
        Me.user_txt_fix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.user_txt_fix.Location = New System.Drawing.Point(128, 32)
        Me.user_txt_fix.Name = "user_txt_fix"
        Me.user_txt_fix.Size = New System.Drawing.Size(128, 20)
        Me.user_txt_fix.TabIndex = 1
        Me.user_txt_fix.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "กำหนดUser(ชื่อบัญชี)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "กำหนดPass(รหัสผ่าน)"
        '
        'pass_txt_fix
        '
        Me.pass_txt_fix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pass_txt_fix.Location = New System.Drawing.Point(128, 64)
        Me.pass_txt_fix.Name = "pass_txt_fix"
        Me.pass_txt_fix.PasswordChar = Global.Microsoft.VisualBasic.ChrW(126)
        Me.pass_txt_fix.Size = New System.Drawing.Size(128, 20)
        Me.pass_txt_fix.TabIndex = 3
        Me.pass_txt_fix.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lastname_txt_fix)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.name_txt_fix)
        Me.GroupBox1.Controls.Add(Me.add_btn)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.type_usr_fix)
        Me.GroupBox1.Controls.Add(Me.pass_txt_fix)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.user_txt_fix)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(40, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 280)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เพิ่มบัญชีผู้ใช้โปรแกรม"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 24)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "กำหนดนามสกุล"
        '
        'lastname_txt_fix
        '
        Me.lastname_txt_fix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lastname_txt_fix.Location = New System.Drawing.Point(128, 128)
        Me.lastname_txt_fix.Name = "lastname_txt_fix"
        Me.lastname_txt_fix.Size = New System.Drawing.Size(128, 20)
        Me.lastname_txt_fix.TabIndex = 7
        Me.lastname_txt_fix.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 24)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "กำหนดชื่อ"
        '
        'name_txt_fix
        '
        Me.name_txt_fix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.name_txt_fix.Location = New System.Drawing.Point(128, 96)
        Me.name_txt_fix.Name = "name_txt_fix"
        Me.name_txt_fix.Size = New System.Drawing.Size(128, 20)
        Me.name_txt_fix.TabIndex = 5
        Me.name_txt_fix.Text = ""
        '
        'add_btn
        '
        Me.add_btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.add_btn.Image = CType(resources.GetObject("add_btn.Image"), System.Drawing.Image)
        Me.add_btn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.add_btn.Location = New System.Drawing.Point(16, 208)
        Me.add_btn.Name = "add_btn"
        Me.add_btn.Size = New System.Drawing.Size(88, 56)
        Me.add_btn.TabIndex = 10
        Me.add_btn.Text = "เพิ่มบัญชี"
        Me.add_btn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "ประเภทบัญชี"
        '
        'type_usr_fix
        '
        Me.type_usr_fix.DataSource = Me.Ds1.type_usr_fix_tb
        Me.type_usr_fix.DisplayMember = "show_data"
        Me.type_usr_fix.Location = New System.Drawing.Point(128, 160)
        Me.type_usr_fix.Name = "type_usr_fix"
        Me.type_usr_fix.Size = New System.Drawing.Size(128, 21)
        Me.type_usr_fix.TabIndex = 9
        Me.type_usr_fix.ValueMember = "value"
        '
        'Ds1
        '
        Me.Ds1.DataSetName = "ds"
        Me.Ds1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'conn5
        '
        Me.conn5.ConnectionString = "Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Registry Path=;Jet OLEDB:Database " & _
        "Locking Mode=1;Jet OLEDB:Database Password=;Data Source=""C:\stockMN\stockMN\dat" & _
        "abase.mdb"";Password=;Jet OLEDB:Engine Type=5;Jet OLEDB:Global Bulk Transactions" & _
        "=1;Provider=""Microsoft.Jet.OLEDB.4.0"";Jet OLEDB:System database=;Jet OLEDB:SFP=F" & _
        "alse;Extended Properties=;Mode=Share Deny None;Jet OLEDB:New Database Password=;" & _
        "Jet OLEDB:Create System Database=False;Jet OLEDB:Don't Copy Locale on Compact=Fal" & _
        "se;Jet OLEDB:Compact Without Replica Repair=False;User ID=Admin;Jet OLEDB:Encry" & _
        "pt Database=False"
        '
        'adap5
        '
        Me.adap5.DeleteCommand = Me.OleDbDeleteCommand1
        Me.adap5.InsertCommand = Me.OleDbInsertCommand1
        Me.adap5.SelectCommand = Me.OleDbSelectCommand1
        Me.adap5.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "stock", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code_DB", "code_DB"), New System.Data.Common.DataColumnMapping("detail_DB", "detail_DB"), New System.Data.Common.DataColumnMapping("name_DB", "name_DB"), New System.Data.Common.DataColumnMapping("value_DB", "value_DB")})})
        Me.adap5.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM stock WHERE (code_DB = ?) AND (detail_DB = ? OR ? IS NULL AND detail" & _
        "_DB IS NULL) AND (name_DB = ? OR ? IS NULL AND name_DB IS NULL) AND (value_DB = " & _
        "? OR ? IS NULL AND value_DB IS NULL)"
        Me.OleDbDeleteCommand1.Connection = Me.conn5
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_code_DB", System.Data.OleDb.OleDbType.VarWChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_detail_DB", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "detail_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_detail_DB1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "detail_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_name_DB", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "name_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_name_DB1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "name_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_value_DB", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "value_DB", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_value_DB1", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "value_DB", System.Data.DataRowVersion.Original, Nothing))
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO stock(code_DB, detail_DB, name_DB, value_DB) VALUES (?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.conn5
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("code_DB", System.Data.OleDb.OleDbType.VarWChar, 30, "code_DB"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("detail_DB", System.Data.OleDb.OleDbType.VarWChar, 50, "detail_DB"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("name_DB", System.Data.OleDb.OleDbType.VarWChar, 50, "name_DB"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("value_DB", System.Data.OleDb.OleDbType.[Double], 0, "value_DB"))
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT code_DB, detail_DB, name_DB, value_DB FROM stock"
        Me.OleDbSelectCommand1.Connection = Me.conn5
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE stock SET code_DB = ?, detail_DB = ?, name_DB = ?, value_DB = ? WHERE (cod" & _
        "e_DB = ?) AND (detail_DB = ? OR ? IS NULL AND detail_DB IS NULL) AND (name_DB = " & _
        "? OR ? IS NULL AND name_DB IS NULL) AND (value_DB = ? OR ? IS NULL AND value_DB " & _
        "IS NULL)"
        Me.OleDbUpdateCommand1.Connection = Me.conn5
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lock_user_btn)
        Me.GroupBox2.Controls.Add(Me.lock_user_label)
        Me.GroupBox2.Controls.Add(Me.lock_user_txt)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(352, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 144)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ล๊อคบัญชีผู้ใช้โปรแกรม"
        '
        'lock_user_btn
        '
        Me.lock_user_btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lock_user_btn.Image = CType(resources.GetObject("lock_user_btn.Image"), System.Drawing.Image)
        Me.lock_user_btn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lock_user_btn.Location = New System.Drawing.Point(16, 72)
        Me.lock_user_btn.Name = "lock_user_btn"
        Me.lock_user_btn.Size = New System.Drawing.Size(88, 56)
        Me.lock_user_btn.TabIndex = 10
        Me.lock_user_btn.Text = "ล๊อคบัญชี"
        Me.lock_user_btn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lock_user_label
        '
        Me.lock_user_label.Location = New System.Drawing.Point(16, 32)
        Me.lock_user_label.Name = "lock_user_label"
        Me.lock_user_label.Size = New System.Drawing.Size(136, 24)
        Me.lock_user_label.TabIndex = 0
        Me.lock_user_label.Text = "User(ชื่อบัญชี)ที่ต้องการล๊อค"
        '
        'lock_user_txt
        '
        Me.lock_user_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lock_user_txt.Location = New System.Drawing.Point(152, 32)
        Me.lock_user_txt.Name = "lock_user_txt"
        Me.lock_user_txt.Size = New System.Drawing.Size(128, 20)
        Me.lock_user_txt.TabIndex = 1
        Me.lock_user_txt.Text = ""
        '
        'account_manage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(824, 390)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "account_manage"
        Me.Text = "ดูแลจัดการชื่อบัญชีผู้ใช้"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Ds1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
