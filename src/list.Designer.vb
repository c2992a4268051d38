Partial Class list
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents code_txt As System.Windows.Forms.TextBox
    Friend WithEvents name_txt As System.Windows.Forms.TextBox
    Friend WithEvents value_txt As System.Windows.Forms.TextBox
    Friend WithEvents detail_txt As System.Windows.Forms.TextBox
    Friend WithEvents add_btn As System.Windows.Forms.Button
    Friend WithEvents edit_btn As System.Windows.Forms.Button
    Friend WithEvents del_btn As System.Windows.Forms.Button
    Friend WithEvents list_view As System.Windows.Forms.ListView
    Friend WithEvents DsforDt1 As stockMN.DsforDt
    Friend WithEvents Ds_del1 As stockMN.ds_del
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.code_txt = New System.Windows.Forms.TextBox
        Me.name_txt = New System.Windows.Forms.TextBox
        Me.value_txt = New System.Windows.Forms.TextBox
        Me.detail_txt = New System.Windows.Forms.TextBox
        Me.add_btn = New System.Windows.Forms.Button
        Me.edit_btn = New System.Windows.Forms.Button
        Me.del_btn = New System.Windows.Forms.Button
        Me.list_view = New System.Windows.Forms.ListView
        Me.DsforDt1 = New stockMN.DsforDt
        Me.Ds_del1 = New stockMN.ds_del
        CType(Me.DsforDt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_del1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "รหัสสินค้า"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ชื่อสินค้า"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ราคาขายต่อชิ้น"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "รายละเอียดสินค้า"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'code_txt
        '
        Me.code_txt.Location = New System.Drawing.Point(120, 16)
        Me.code_txt.Name = "code_txt"
        Me.code_txt.Size = New System.Drawing.Size(160, 20)
        Me.code_txt.TabIndex = 1
        Me.code_txt.Text = ""
        '
        'name_txt
        '
        Me.name_txt.Location = New System.Drawing.Point(120, 44)
        Me.name_txt.Name = "name_txt"
        Me.name_txt.Size = New System.Drawing.Size(240, 20)
        Me.name_txt.TabIndex = 3
        Me.name_txt.Text = ""
        '
        'value_txt
        '
        Me.value_txt.Location = New System.Drawing.Point(120, 72)
        Me.value_txt.Name = "value_txt"
        Me.value_txt.Size = New System.Drawing.Size(96, 20)
        Me.value_txt.TabIndex = 5
        Me.value_txt.Text = ""
        '
        'detail_txt
        '
        Me.detail_txt.Location = New System.Drawing.Point(120, 100)
        Me.detail_txt.Name = "detail_txt"
        Me.detail_txt.Size = New System.Drawing.Size(240, 20)
        Me.detail_txt.TabIndex = 7
        Me.detail_txt.Text = ""
        '
        'add_btn
        '
        Me.add_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.add_btn.Location = New System.Drawing.Point(376, 16)
        Me.add_btn.Name = "add_btn"
        Me.add_btn.Size = New System.Drawing.Size(104, 24)
        Me.add_btn.TabIndex = 8
        Me.add_btn.Text = "เพิ่มสินค้า"
        '
        'edit_btn
        '
        Me.edit_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.edit_btn.Location = New System.Drawing.Point(376, 44)
        Me.edit_btn.Name = "edit_btn"
        Me.edit_btn.Size = New System.Drawing.Size(104, 24)
        Me.edit_btn.TabIndex = 9
        Me.edit_btn.Text = "แก้ไขสินค้า"
        '
        'del_btn
        '
        Me.del_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.del_btn.Location = New System.Drawing.Point(376, 72)
        Me.del_btn.Name = "del_btn"
        Me.del_btn.Size = New System.Drawing.Size(104, 24)
        Me.del_btn.TabIndex = 10
        Me.del_btn.Text = "ลบสินค้า"
        '
        'list_view
        '
        Me.list_view.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.list_view.Columns.Add("รหัสสินค้า", 100, System.Windows.Forms.HorizontalAlignment.Left)
        Me.list_view.Columns.Add("ชื่อสินค้า", 160, System.Windows.Forms.HorizontalAlignment.Left)
        Me.list_view.Columns.Add("ราคาขายต่อชิ้น", 90, System.Windows.Forms.HorizontalAlignment.Right)
        Me.list_view.Columns.Add("รายละเอียดสินค้า", 160, System.Windows.Forms.HorizontalAlignment.Left)
        Me.list_view.FullRowSelect = True
        Me.list_view.GridLines = True
        Me.list_view.Location = New System.Drawing.Point(16, 136)
        Me.list_view.MultiSelect = False
        Me.list_view.Name = "list_view"
        Me.list_view.Size = New System.Drawing.Size(528, 264)
        Me.list_view.TabIndex = 11
        Me.list_view.View = System.Windows.Forms.View.Details
        '
        'DsforDt1
        '
        Me.DsforDt1.DataSetName = "DsforDt"
        Me.DsforDt1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Ds_del1
        '
        Me.Ds_del1.DataSetName = "ds_del"
        Me.Ds_del1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'list
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 416)
        Me.Controls.Add(Me.list_view)
        Me.Controls.Add(Me.del_btn)
        Me.Controls.Add(Me.edit_btn)
        Me.Controls.Add(Me.add_btn)
        Me.Controls.Add(Me.detail_txt)
        Me.Controls.Add(Me.value_txt)
        Me.Controls.Add(Me.name_txt)
        Me.Controls.Add(Me.code_txt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "list"
        Me.Text = "ฐานข้อมูลสินค้า"
        CType(Me.DsforDt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_del1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
