Partial Class about_us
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

    Friend WithEvents name_label As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents time_label As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents date_label As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents type_label As System.Windows.Forms.Label
    Friend WithEvents detail_label As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(about_us))
        Me.name_label = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.time_label = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.date_label = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.type_label = New System.Windows.Forms.Label
        Me.detail_label = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'name_label
        '
        Me.name_label.BackColor = System.Drawing.Color.White
        Me.name_label.Location = New System.Drawing.Point(73, 97)
        Me.name_label.Name = "name_label"
        Me.name_label.Size = New System.Drawing.Size(198, 23)
        Me.name_label.TabIndex = 27
        Me.name_label.Text = "developer001@mail.example"
        Me.name_label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label33.Location = New System.Drawing.Point(1, 97)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 23)
        Me.Label33.TabIndex = 26
        Me.Label33.Text = "ติดต่อ"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'time_label
        '
        Me.time_label.BackColor = System.Drawing.Color.White
        Me.time_label.Location = New System.Drawing.Point(73, 73)
        Me.time_label.Name = "time_label"
        Me.time_label.Size = New System.Drawing.Size(198, 23)
        Me.time_label.TabIndex = 25
        Me.time_label.Text = "นายสมชาย ใจดี"
        Me.time_label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label31.Location = New System.Drawing.Point(1, 73)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 23)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "ผู้พัฒนา"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'date_label
        '
        Me.date_label.BackColor = System.Drawing.Color.White
        Me.date_label.Location = New System.Drawing.Point(73, 49)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(198, 23)
        Me.date_label.TabIndex = 23
        Me.date_label.Text = "Microsoft .Net Framework 1.1 "
        Me.date_label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label29.Location = New System.Drawing.Point(1, 49)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(71, 23)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "ความต้องการ"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'type_label
        '
        Me.type_label.BackColor = System.Drawing.Color.White
        Me.type_label.Location = New System.Drawing.Point(73, 25)
        Me.type_label.Name = "type_label"
        Me.type_label.Size = New System.Drawing.Size(198, 23)
        Me.type_label.TabIndex = 21
        Me.type_label.Text = "1.3.1"
        Me.type_label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'detail_label
        '
        Me.detail_label.BackColor = System.Drawing.Color.White
        Me.detail_label.Location = New System.Drawing.Point(73, 1)
        Me.detail_label.Name = "detail_label"
        Me.detail_label.Size = New System.Drawing.Size(198, 23)
        Me.detail_label.TabIndex = 19
        Me.detail_label.Text = "stockMN (โปรแกรมบริหารจัดการโกดังสินค้า)"
        Me.detail_label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label25.Location = New System.Drawing.Point(1, 25)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 23)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "เวอร์ชั่น"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.NavajoWhite
        Me.Label24.Location = New System.Drawing.Point(1, 1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 23)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "ชื่อโปรแกรม"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(272, 121)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Label23"
        '
        'about_us
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(272, 121)
        Me.Controls.Add(Me.name_label)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.time_label)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.date_label)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.type_label)
        Me.Controls.Add(Me.detail_label)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "about_us"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "เกี่ยวกับโปรแกรม"
        Me.ResumeLayout(False)

    End Sub

End Class
