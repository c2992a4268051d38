Partial Class restore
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
    Friend WithEvents restore_choose_path_btn As System.Windows.Forms.Button
    Friend WithEvents restore_path_txt As System.Windows.Forms.TextBox
    Friend WithEvents dtGrid1 As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents restore_path As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents restore_dat As System.Windows.Forms.Label
    Friend WithEvents restore_view_btn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents start_restore_label_btn As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(restore))
        Me.restore_choose_path_btn = New System.Windows.Forms.Button
        Me.restore_path_txt = New System.Windows.Forms.TextBox
        Me.dtGrid1 = New System.Windows.Forms.ListView
        Me.Label1 = New System.Windows.Forms.Label
        Me.restore_dat = New System.Windows.Forms.Label
        Me.start_restore_label_btn = New System.Windows.Forms.Label
        Me.restore_path = New System.Windows.Forms.FolderBrowserDialog
        Me.restore_view_btn = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'restore_choose_path_btn
        '
        Me.restore_choose_path_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.restore_choose_path_btn.Location = New System.Drawing.Point(192, 32)
        Me.restore_choose_path_btn.Name = "restore_choose_path_btn"
        Me.restore_choose_path_btn.Size = New System.Drawing.Size(96, 24)
        Me.restore_choose_path_btn.TabIndex = 0
        Me.restore_choose_path_btn.Text = "เลือกเป้าหมาย"
        '
        'restore_path_txt
        '
        Me.restore_path_txt.Location = New System.Drawing.Point(24, 33)
        Me.restore_path_txt.Name = "restore_path_txt"
        Me.restore_path_txt.Size = New System.Drawing.Size(168, 20)
        Me.restore_path_txt.TabIndex = 1
        Me.restore_path_txt.Text = ""
        '
        'dtGrid1
        '
        Me.dtGrid1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dtGrid1.Location = New System.Drawing.Point(24, 56)
        Me.dtGrid1.MultiSelect = False
        Me.dtGrid1.Name = "dtGrid1"
        Me.dtGrid1.Size = New System.Drawing.Size(336, 160)
        Me.dtGrid1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(24, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 24)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "กู้คืนข้อมูลวันที่ "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'restore_dat
        '
        Me.restore_dat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.restore_dat.Location = New System.Drawing.Point(95, 215)
        Me.restore_dat.Name = "restore_dat"
        Me.restore_dat.Size = New System.Drawing.Size(209, 24)
        Me.restore_dat.TabIndex = 8
        Me.restore_dat.Text = "เลือกข้อมูลกู้คืนด้านบน"
        Me.restore_dat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'start_restore_label_btn
        '
        Me.start_restore_label_btn.BackColor = System.Drawing.Color.Lavender
        Me.start_restore_label_btn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.start_restore_label_btn.Location = New System.Drawing.Point(303, 215)
        Me.start_restore_label_btn.Name = "start_restore_label_btn"
        Me.start_restore_label_btn.Size = New System.Drawing.Size(57, 24)
        Me.start_restore_label_btn.TabIndex = 9
        Me.start_restore_label_btn.Text = "เริ่มกู้คืน"
        Me.start_restore_label_btn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'restore_view_btn
        '
        Me.restore_view_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.restore_view_btn.Location = New System.Drawing.Point(288, 32)
        Me.restore_view_btn.Name = "restore_view_btn"
        Me.restore_view_btn.Size = New System.Drawing.Size(72, 24)
        Me.restore_view_btn.TabIndex = 10
        Me.restore_view_btn.Text = "ดูข้อมูล"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "เลือกเป้าหมายที่มีข้อมูลที่ถูกสำรองเอาไว้โดยกดที่ปุ่ม เลือกเป้าหมาย"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'restore
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(386, 264)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.restore_view_btn)
        Me.Controls.Add(Me.start_restore_label_btn)
        Me.Controls.Add(Me.restore_dat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtGrid1)
        Me.Controls.Add(Me.restore_path_txt)
        Me.Controls.Add(Me.restore_choose_path_btn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "restore"
        Me.Text = "กู้คืนข้อมูล"
        Me.ResumeLayout(False)

    End Sub

End Class
