Partial Public Class flat
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(flat))
        Me.flat_tab = New System.Windows.Forms.TabControl()
        Me.rubkahong = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.bainee_edit_showdata_topic_label = New System.Windows.Forms.Label()
        Me.bainee_edit_showdata_panel = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.bainee_edit_room_rate_txt = New System.Windows.Forms.TextBox()
        Me.bainee_edit_btn = New System.Windows.Forms.Button()
        Me.bainee_edit_nam_unit_txt = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.bainee_edit_fai_unit_txt = New System.Windows.Forms.TextBox()
        Me.bainee_edit_search_rubjaicode_txt = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.bainee_edit_search_btn = New System.Windows.Forms.Button()
        Me.bainee_edit_search_baineecode_txt = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.bainee_print_again_gruop = New System.Windows.Forms.GroupBox()
        Me.bainee_print_again_btn = New System.Windows.Forms.Button()
        Me.bainee_print_again_ID_txt = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.bainee_search_group = New System.Windows.Forms.GroupBox()
        Me.bainee_search_btn = New System.Windows.Forms.Button()
        Me.bainee_search_room_number_txt = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.bainee_paid_group = New System.Windows.Forms.GroupBox()
        Me.bainee_cancle_paid_btn = New System.Windows.Forms.Button()
        Me.bainee_paid_cash_btn = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sfdsfsd = New System.Windows.Forms.Panel()
        Me.show_create_date = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.show_room_number = New System.Windows.Forms.Label()
        Me.unit8 = New System.Windows.Forms.Label()
        Me.unit7 = New System.Windows.Forms.Label()
        Me.unit6 = New System.Windows.Forms.Label()
        Me.unit5 = New System.Windows.Forms.Label()
        Me.unit4 = New System.Windows.Forms.Label()
        Me.unit3 = New System.Windows.Forms.Label()
        Me.unit2 = New System.Windows.Forms.Label()
        Me.show4 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.show8 = New System.Windows.Forms.Label()
        Me.show7 = New System.Windows.Forms.Label()
        Me.show6 = New System.Windows.Forms.Label()
        Me.show5 = New System.Windows.Forms.Label()
        Me.show3 = New System.Windows.Forms.Label()
        Me.show2 = New System.Windows.Forms.Label()
        Me.show1 = New System.Windows.Forms.Label()
        Me.show_title8 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.bainee_paid_open_btn = New System.Windows.Forms.Button()
        Me.bainee_paid_ID_txt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.bainee_create_bainee_group = New System.Windows.Forms.GroupBox()
        Me.bainee_print_all_opt2 = New System.Windows.Forms.CheckBox()
        Me.bainee_print_all_opt1 = New System.Windows.Forms.CheckBox()
        Me.bainee_view_bainee_btn = New System.Windows.Forms.Button()
        Me.bainee_view_list = New System.Windows.Forms.ListView()
        Me.bainee_print_all_btn = New System.Windows.Forms.Button()
        Me.bainee_create_bainee_btn = New System.Windows.Forms.Button()
        Me.rairubraijai = New System.Windows.Forms.TabPage()
        Me.rubjai_about_tax_group = New System.Windows.Forms.GroupBox()
        Me.rubjai_printback_group = New System.Windows.Forms.GroupBox()
        Me.rubjai_printback_btn = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.rubjai_year = New System.Windows.Forms.ComboBox()
        Me.Ds_flat_rubjai_tmp = New stockMN.ds_flat_0()
        Me.rubjai_month = New System.Windows.Forms.ComboBox()
        Me.rubjai_create_btn = New System.Windows.Forms.Button()
        Me.rubjai_print_btn = New System.Windows.Forms.Button()
        Me.inputoutput = New System.Windows.Forms.TabPage()
        Me.output_group = New System.Windows.Forms.GroupBox()
        Me.output_save_btn = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.output_search_btn = New System.Windows.Forms.Button()
        Me.output_number_txt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.output_detail_group = New System.Windows.Forms.GroupBox()
        Me.output_type = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.output_madjam_txt = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.output_ident_txt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.output_lastname_txt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.output_name_txt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.input_group = New System.Windows.Forms.GroupBox()
        Me.input_save_btn = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.input_search_btn = New System.Windows.Forms.Button()
        Me.input_number_txt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.input_detail_group = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.input_type = New System.Windows.Forms.ComboBox()
        Me.input_madjam_txt = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.input_ident_txt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.input_lastname_txt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.input_name_txt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.inputoutput_option_group = New System.Windows.Forms.GroupBox()
        Me.inputoutput_opt3 = New System.Windows.Forms.CheckBox()
        Me.inputoutput_opt2 = New System.Windows.Forms.CheckBox()
        Me.inputoutput_opt1 = New System.Windows.Forms.CheckBox()
        Me.meter = New System.Windows.Forms.TabPage()
        Me.namfai_opt_group = New System.Windows.Forms.GroupBox()
        Me.namfai_opt2 = New System.Windows.Forms.CheckBox()
        Me.namfai_opt1 = New System.Windows.Forms.CheckBox()
        Me.fai_group = New System.Windows.Forms.GroupBox()
        Me.fai_data_view = New System.Windows.Forms.ListView()
        Me.fai_save_btn = New System.Windows.Forms.Button()
        Me.fai_detail_group = New System.Windows.Forms.GroupBox()
        Me.fai_date2 = New System.Windows.Forms.Label()
        Me.fai_date = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.fai_last_txt = New System.Windows.Forms.TextBox()
        Me.fai_last_label = New System.Windows.Forms.Label()
        Me.fai_first_txt = New System.Windows.Forms.TextBox()
        Me.fai_first_label = New System.Windows.Forms.Label()
        Me.namfai_select_room_group = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.namfai_select_room_right_btn = New System.Windows.Forms.Button()
        Me.namfai_select_room_left_btn = New System.Windows.Forms.Button()
        Me.namfai_select_room_btn = New System.Windows.Forms.Button()
        Me.namfai_select_number_txt = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.nam_group = New System.Windows.Forms.GroupBox()
        Me.nam_data_view = New System.Windows.Forms.ListView()
        Me.nam_save_btn = New System.Windows.Forms.Button()
        Me.nam_detail_group = New System.Windows.Forms.GroupBox()
        Me.nam_date2 = New System.Windows.Forms.Label()
        Me.nam_date = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.nam_last_txt = New System.Windows.Forms.TextBox()
        Me.nam_last_label = New System.Windows.Forms.Label()
        Me.nam_first_txt = New System.Windows.Forms.TextBox()
        Me.nam_first_label = New System.Windows.Forms.Label()
        Me.namfai_can_do_list = New System.Windows.Forms.ListView()
        Me.setvalue = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.room_now_view = New System.Windows.Forms.ListView()
        Me.del_room_group = New System.Windows.Forms.GroupBox()
        Me.del_room_btn = New System.Windows.Forms.Button()
        Me.del_room_txt = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.add_room_group = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.add_center_txt = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.add_water_protect_txt = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.add_electricvalue_txt = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.add_watervalue_txt = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.add_room_value_txt = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.add_room_btn = New System.Windows.Forms.Button()
        Me.add_room_txt = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.set_room_rate_all_group = New System.Windows.Forms.GroupBox()
        Me.set_room_rate_all_btn = New System.Windows.Forms.Button()
        Me.set_room_rate_all_value_txt = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.set_detail_same_group = New System.Windows.Forms.GroupBox()
        Me.set_detail_same_center_txt = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.set_detail_same_save_btn = New System.Windows.Forms.Button()
        Me.set_detail_same_waterprotect_txt = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.set_detail_once_group = New System.Windows.Forms.GroupBox()
        Me.set_save = New System.Windows.Forms.Button()
        Me.set_electricvalue_txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.set_watervalue_txt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.set_roomvalue_txt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.set_roomsearch_group = New System.Windows.Forms.GroupBox()
        Me.set_roomname_btn = New System.Windows.Forms.Button()
        Me.set_roomname_txt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.adap1 = New System.Data.OleDb.OleDbDataAdapter()
        Me.conn1 = New System.Data.OleDb.OleDbConnection()
        Me.Ds_flat_00 = New stockMN.ds_flat_0()
        Me.Ds_flat_01_1 = New stockMN.ds_flat_0()
        Me.Ds_flat_02 = New stockMN.ds_flat_0()
        Me.Ds_flat_03 = New stockMN.ds_flat_0()
        Me.Ds_flat_04 = New stockMN.ds_flat_0()
        Me.Ds_flat_01_2 = New stockMN.ds_flat_0()
        Me.Ds_flat_center_01 = New stockMN.ds_flat_0()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.flat_tab.SuspendLayout()
        Me.rubkahong.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.bainee_edit_showdata_panel.SuspendLayout()
        Me.bainee_print_again_gruop.SuspendLayout()
        Me.bainee_search_group.SuspendLayout()
        Me.bainee_paid_group.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.sfdsfsd.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.bainee_create_bainee_group.SuspendLayout()
        Me.rairubraijai.SuspendLayout()
        Me.rubjai_about_tax_group.SuspendLayout()
        Me.rubjai_printback_group.SuspendLayout()
        CType(Me.Ds_flat_rubjai_tmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.inputoutput.SuspendLayout()
        Me.output_group.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.output_detail_group.SuspendLayout()
        Me.input_group.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.input_detail_group.SuspendLayout()
        Me.inputoutput_option_group.SuspendLayout()
        Me.meter.SuspendLayout()
        Me.namfai_opt_group.SuspendLayout()
        Me.fai_group.SuspendLayout()
        Me.fai_detail_group.SuspendLayout()
        Me.namfai_select_room_group.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.nam_group.SuspendLayout()
        Me.nam_detail_group.SuspendLayout()
        Me.setvalue.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.del_room_group.SuspendLayout()
        Me.add_room_group.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.set_room_rate_all_group.SuspendLayout()
        Me.set_detail_same_group.SuspendLayout()
        Me.set_detail_once_group.SuspendLayout()
        Me.set_roomsearch_group.SuspendLayout()
        CType(Me.Ds_flat_00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_flat_01_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_flat_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_flat_03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_flat_04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_flat_01_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ds_flat_center_01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'flat_tab
        '
        Me.flat_tab.Controls.Add(Me.rubkahong)
        Me.flat_tab.Controls.Add(Me.rairubraijai)
        Me.flat_tab.Controls.Add(Me.inputoutput)
        Me.flat_tab.Controls.Add(Me.meter)
        Me.flat_tab.Controls.Add(Me.setvalue)
        Me.flat_tab.Location = New System.Drawing.Point(16, 16)
        Me.flat_tab.Name = "flat_tab"
        Me.flat_tab.SelectedIndex = 0
        Me.flat_tab.Size = New System.Drawing.Size(1200, 640)
        Me.flat_tab.TabIndex = 0
        '
        'rubkahong
        '
        Me.rubkahong.BackColor = System.Drawing.Color.White
        Me.rubkahong.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rubkahong.Controls.Add(Me.GroupBox1)
        Me.rubkahong.Controls.Add(Me.bainee_print_again_gruop)
        Me.rubkahong.Controls.Add(Me.bainee_search_group)
        Me.rubkahong.Controls.Add(Me.bainee_paid_group)
        Me.rubkahong.Controls.Add(Me.bainee_create_bainee_group)
        Me.rubkahong.Location = New System.Drawing.Point(4, 22)
        Me.rubkahong.Name = "rubkahong"
        Me.rubkahong.Size = New System.Drawing.Size(1192, 614)
        Me.rubkahong.TabIndex = 0
        Me.rubkahong.Text = "ทำรายการบันทึกรับค่าห้องพักจากผู้เช่า"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.bainee_edit_showdata_panel)
        Me.GroupBox1.Controls.Add(Me.bainee_edit_search_rubjaicode_txt)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.bainee_edit_search_btn)
        Me.GroupBox1.Controls.Add(Me.bainee_edit_search_baineecode_txt)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(936, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 576)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "แก้ไขหน่วยน้ำไฟในใบแจ้งหนี้"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.bainee_edit_showdata_topic_label)
        Me.Panel4.Location = New System.Drawing.Point(7, 155)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(169, 22)
        Me.Panel4.TabIndex = 5
        '
        'bainee_edit_showdata_topic_label
        '
        Me.bainee_edit_showdata_topic_label.Location = New System.Drawing.Point(1, 4)
        Me.bainee_edit_showdata_topic_label.Name = "bainee_edit_showdata_topic_label"
        Me.bainee_edit_showdata_topic_label.Size = New System.Drawing.Size(159, 16)
        Me.bainee_edit_showdata_topic_label.TabIndex = 0
        Me.bainee_edit_showdata_topic_label.Text = "ใบแจ้งหนี้ "
        '
        'bainee_edit_showdata_panel
        '
        Me.bainee_edit_showdata_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_edit_showdata_panel.Controls.Add(Me.Label41)
        Me.bainee_edit_showdata_panel.Controls.Add(Me.bainee_edit_room_rate_txt)
        Me.bainee_edit_showdata_panel.Controls.Add(Me.bainee_edit_btn)
        Me.bainee_edit_showdata_panel.Controls.Add(Me.bainee_edit_nam_unit_txt)
        Me.bainee_edit_showdata_panel.Controls.Add(Me.Label40)
        Me.bainee_edit_showdata_panel.Controls.Add(Me.Label39)
        Me.bainee_edit_showdata_panel.Controls.Add(Me.bainee_edit_fai_unit_txt)
        Me.bainee_edit_showdata_panel.Enabled = False
        Me.bainee_edit_showdata_panel.Location = New System.Drawing.Point(7, 176)
        Me.bainee_edit_showdata_panel.Name = "bainee_edit_showdata_panel"
        Me.bainee_edit_showdata_panel.Size = New System.Drawing.Size(169, 240)
        Me.bainee_edit_showdata_panel.TabIndex = 6
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(10, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(117, 16)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "ราคาห้องพัก"
        '
        'bainee_edit_room_rate_txt
        '
        Me.bainee_edit_room_rate_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_edit_room_rate_txt.Location = New System.Drawing.Point(12, 32)
        Me.bainee_edit_room_rate_txt.Name = "bainee_edit_room_rate_txt"
        Me.bainee_edit_room_rate_txt.Size = New System.Drawing.Size(120, 20)
        Me.bainee_edit_room_rate_txt.TabIndex = 1
        Me.bainee_edit_room_rate_txt.Text = ""
        '
        'bainee_edit_btn
        '
        Me.bainee_edit_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_edit_btn.Location = New System.Drawing.Point(16, 176)
        Me.bainee_edit_btn.Name = "bainee_edit_btn"
        Me.bainee_edit_btn.Size = New System.Drawing.Size(112, 24)
        Me.bainee_edit_btn.TabIndex = 6
        Me.bainee_edit_btn.Text = "แก้ไข"
        '
        'bainee_edit_nam_unit_txt
        '
        Me.bainee_edit_nam_unit_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_edit_nam_unit_txt.Location = New System.Drawing.Point(10, 144)
        Me.bainee_edit_nam_unit_txt.Name = "bainee_edit_nam_unit_txt"
        Me.bainee_edit_nam_unit_txt.Size = New System.Drawing.Size(120, 20)
        Me.bainee_edit_nam_unit_txt.TabIndex = 5
        Me.bainee_edit_nam_unit_txt.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(8, 128)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(117, 24)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "หน่วยมิเตอร์น้ำที่ถูกบันทึก"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(8, 72)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(117, 16)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "หน่วยมิเตอร์ไฟที่ถูกบันทึก"
        '
        'bainee_edit_fai_unit_txt
        '
        Me.bainee_edit_fai_unit_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_edit_fai_unit_txt.Location = New System.Drawing.Point(10, 88)
        Me.bainee_edit_fai_unit_txt.Name = "bainee_edit_fai_unit_txt"
        Me.bainee_edit_fai_unit_txt.Size = New System.Drawing.Size(120, 20)
        Me.bainee_edit_fai_unit_txt.TabIndex = 3
        Me.bainee_edit_fai_unit_txt.Text = ""
        '
        'bainee_edit_search_rubjaicode_txt
        '
        Me.bainee_edit_search_rubjaicode_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_edit_search_rubjaicode_txt.Location = New System.Drawing.Point(8, 88)
        Me.bainee_edit_search_rubjaicode_txt.Name = "bainee_edit_search_rubjaicode_txt"
        Me.bainee_edit_search_rubjaicode_txt.Size = New System.Drawing.Size(136, 20)
        Me.bainee_edit_search_rubjaicode_txt.TabIndex = 3
        Me.bainee_edit_search_rubjaicode_txt.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(6, 72)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(122, 24)
        Me.Label37.TabIndex = 2
        Me.Label37.Text = "หมายเลขรายงานเงินสด"
        '
        'bainee_edit_search_btn
        '
        Me.bainee_edit_search_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_edit_search_btn.Location = New System.Drawing.Point(8, 120)
        Me.bainee_edit_search_btn.Name = "bainee_edit_search_btn"
        Me.bainee_edit_search_btn.Size = New System.Drawing.Size(128, 24)
        Me.bainee_edit_search_btn.TabIndex = 4
        Me.bainee_edit_search_btn.Text = "ค้นหาใบแจ้งหนี้"
        '
        'bainee_edit_search_baineecode_txt
        '
        Me.bainee_edit_search_baineecode_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_edit_search_baineecode_txt.Location = New System.Drawing.Point(8, 40)
        Me.bainee_edit_search_baineecode_txt.Name = "bainee_edit_search_baineecode_txt"
        Me.bainee_edit_search_baineecode_txt.Size = New System.Drawing.Size(136, 20)
        Me.bainee_edit_search_baineecode_txt.TabIndex = 1
        Me.bainee_edit_search_baineecode_txt.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(5, 24)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(68, 24)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "รหัสใบแจ้งหนี้"
        '
        'bainee_print_again_gruop
        '
        Me.bainee_print_again_gruop.Controls.Add(Me.bainee_print_again_btn)
        Me.bainee_print_again_gruop.Controls.Add(Me.bainee_print_again_ID_txt)
        Me.bainee_print_again_gruop.Controls.Add(Me.Label21)
        Me.bainee_print_again_gruop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_print_again_gruop.Location = New System.Drawing.Point(752, 8)
        Me.bainee_print_again_gruop.Name = "bainee_print_again_gruop"
        Me.bainee_print_again_gruop.Size = New System.Drawing.Size(176, 88)
        Me.bainee_print_again_gruop.TabIndex = 3
        Me.bainee_print_again_gruop.TabStop = False
        Me.bainee_print_again_gruop.Text = "พิมพ์ใบแจ้งหนี้อีกครั้ง"
        '
        'bainee_print_again_btn
        '
        Me.bainee_print_again_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_print_again_btn.Location = New System.Drawing.Point(40, 48)
        Me.bainee_print_again_btn.Name = "bainee_print_again_btn"
        Me.bainee_print_again_btn.Size = New System.Drawing.Size(128, 24)
        Me.bainee_print_again_btn.TabIndex = 2
        Me.bainee_print_again_btn.Text = "พิมพ์ใบแจ้งหนี้อีกครั้ง"
        '
        'bainee_print_again_ID_txt
        '
        Me.bainee_print_again_ID_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_print_again_ID_txt.Location = New System.Drawing.Point(74, 24)
        Me.bainee_print_again_ID_txt.Name = "bainee_print_again_ID_txt"
        Me.bainee_print_again_ID_txt.Size = New System.Drawing.Size(94, 20)
        Me.bainee_print_again_ID_txt.TabIndex = 1
        Me.bainee_print_again_ID_txt.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(5, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 24)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "รหัสใบแจ้งหนี้"
        '
        'bainee_search_group
        '
        Me.bainee_search_group.Controls.Add(Me.bainee_search_btn)
        Me.bainee_search_group.Controls.Add(Me.bainee_search_room_number_txt)
        Me.bainee_search_group.Controls.Add(Me.Label19)
        Me.bainee_search_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_search_group.Location = New System.Drawing.Point(568, 8)
        Me.bainee_search_group.Name = "bainee_search_group"
        Me.bainee_search_group.Size = New System.Drawing.Size(176, 88)
        Me.bainee_search_group.TabIndex = 2
        Me.bainee_search_group.TabStop = False
        Me.bainee_search_group.Text = "ค้นหาใบแจ้งหนี้ที่ค้างชำระ"
        '
        'bainee_search_btn
        '
        Me.bainee_search_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_search_btn.Location = New System.Drawing.Point(104, 22)
        Me.bainee_search_btn.Name = "bainee_search_btn"
        Me.bainee_search_btn.Size = New System.Drawing.Size(56, 24)
        Me.bainee_search_btn.TabIndex = 2
        Me.bainee_search_btn.Text = "ค้นหา"
        '
        'bainee_search_room_number_txt
        '
        Me.bainee_search_room_number_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_search_room_number_txt.Location = New System.Drawing.Point(48, 24)
        Me.bainee_search_room_number_txt.Name = "bainee_search_room_number_txt"
        Me.bainee_search_room_number_txt.Size = New System.Drawing.Size(48, 20)
        Me.bainee_search_room_number_txt.TabIndex = 1
        Me.bainee_search_room_number_txt.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 16)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "ระบุห้อง"
        '
        'bainee_paid_group
        '
        Me.bainee_paid_group.Controls.Add(Me.bainee_cancle_paid_btn)
        Me.bainee_paid_group.Controls.Add(Me.bainee_paid_cash_btn)
        Me.bainee_paid_group.Controls.Add(Me.Panel2)
        Me.bainee_paid_group.Controls.Add(Me.bainee_paid_open_btn)
        Me.bainee_paid_group.Controls.Add(Me.bainee_paid_ID_txt)
        Me.bainee_paid_group.Controls.Add(Me.Label16)
        Me.bainee_paid_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_paid_group.Location = New System.Drawing.Point(568, 104)
        Me.bainee_paid_group.Name = "bainee_paid_group"
        Me.bainee_paid_group.Size = New System.Drawing.Size(360, 480)
        Me.bainee_paid_group.TabIndex = 0
        Me.bainee_paid_group.TabStop = False
        Me.bainee_paid_group.Text = "บันทึกรายการรับเงินค่าห้องพักจากผู้เช่า"
        '
        'bainee_cancle_paid_btn
        '
        Me.bainee_cancle_paid_btn.Enabled = False
        Me.bainee_cancle_paid_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_cancle_paid_btn.Location = New System.Drawing.Point(184, 432)
        Me.bainee_cancle_paid_btn.Name = "bainee_cancle_paid_btn"
        Me.bainee_cancle_paid_btn.Size = New System.Drawing.Size(160, 32)
        Me.bainee_cancle_paid_btn.TabIndex = 5
        Me.bainee_cancle_paid_btn.Text = "ปิดใบแจ้งหนี้ (ไม่ชำระเงิน)"
        '
        'bainee_paid_cash_btn
        '
        Me.bainee_paid_cash_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_paid_cash_btn.Location = New System.Drawing.Point(24, 432)
        Me.bainee_paid_cash_btn.Name = "bainee_paid_cash_btn"
        Me.bainee_paid_cash_btn.Size = New System.Drawing.Size(144, 32)
        Me.bainee_paid_cash_btn.TabIndex = 4
        Me.bainee_paid_cash_btn.Text = "ชำระเงิน"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.sfdsfsd)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.unit8)
        Me.Panel2.Controls.Add(Me.unit7)
        Me.Panel2.Controls.Add(Me.unit6)
        Me.Panel2.Controls.Add(Me.unit5)
        Me.Panel2.Controls.Add(Me.unit4)
        Me.Panel2.Controls.Add(Me.unit3)
        Me.Panel2.Controls.Add(Me.unit2)
        Me.Panel2.Controls.Add(Me.show4)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.show8)
        Me.Panel2.Controls.Add(Me.show7)
        Me.Panel2.Controls.Add(Me.show6)
        Me.Panel2.Controls.Add(Me.show5)
        Me.Panel2.Controls.Add(Me.show3)
        Me.Panel2.Controls.Add(Me.show2)
        Me.Panel2.Controls.Add(Me.show1)
        Me.Panel2.Controls.Add(Me.show_title8)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Location = New System.Drawing.Point(24, 64)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 352)
        Me.Panel2.TabIndex = 3
        '
        'sfdsfsd
        '
        Me.sfdsfsd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.sfdsfsd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sfdsfsd.Controls.Add(Me.show_create_date)
        Me.sfdsfsd.Location = New System.Drawing.Point(111, 8)
        Me.sfdsfsd.Name = "sfdsfsd"
        Me.sfdsfsd.Size = New System.Drawing.Size(201, 24)
        Me.sfdsfsd.TabIndex = 24
        '
        'show_create_date
        '
        Me.show_create_date.Location = New System.Drawing.Point(3, 4)
        Me.show_create_date.Name = "show_create_date"
        Me.show_create_date.Size = New System.Drawing.Size(192, 16)
        Me.show_create_date.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.show_room_number)
        Me.Panel3.Location = New System.Drawing.Point(8, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(104, 24)
        Me.Panel3.TabIndex = 23
        '
        'show_room_number
        '
        Me.show_room_number.Location = New System.Drawing.Point(8, 4)
        Me.show_room_number.Name = "show_room_number"
        Me.show_room_number.Size = New System.Drawing.Size(88, 16)
        Me.show_room_number.TabIndex = 0
        '
        'unit8
        '
        Me.unit8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.unit8.Location = New System.Drawing.Point(280, 296)
        Me.unit8.Name = "unit8"
        Me.unit8.Size = New System.Drawing.Size(24, 32)
        Me.unit8.TabIndex = 22
        Me.unit8.Text = "บาท"
        '
        'unit7
        '
        Me.unit7.Location = New System.Drawing.Point(280, 264)
        Me.unit7.Name = "unit7"
        Me.unit7.Size = New System.Drawing.Size(24, 32)
        Me.unit7.TabIndex = 19
        Me.unit7.Text = "บาท"
        '
        'unit6
        '
        Me.unit6.Location = New System.Drawing.Point(280, 232)
        Me.unit6.Name = "unit6"
        Me.unit6.Size = New System.Drawing.Size(24, 32)
        Me.unit6.TabIndex = 16
        Me.unit6.Text = "บาท"
        '
        'unit5
        '
        Me.unit5.Location = New System.Drawing.Point(280, 200)
        Me.unit5.Name = "unit5"
        Me.unit5.Size = New System.Drawing.Size(24, 32)
        Me.unit5.TabIndex = 13
        Me.unit5.Text = "บาท"
        '
        'unit4
        '
        Me.unit4.Location = New System.Drawing.Point(280, 168)
        Me.unit4.Name = "unit4"
        Me.unit4.Size = New System.Drawing.Size(24, 32)
        Me.unit4.TabIndex = 10
        Me.unit4.Text = "บาท"
        '
        'unit3
        '
        Me.unit3.Location = New System.Drawing.Point(280, 136)
        Me.unit3.Name = "unit3"
        Me.unit3.Size = New System.Drawing.Size(24, 32)
        Me.unit3.TabIndex = 7
        Me.unit3.Text = "บาท"
        '
        'unit2
        '
        Me.unit2.Location = New System.Drawing.Point(280, 104)
        Me.unit2.Name = "unit2"
        Me.unit2.Size = New System.Drawing.Size(24, 32)
        Me.unit2.TabIndex = 4
        Me.unit2.Text = "บาท"
        '
        'show4
        '
        Me.show4.Location = New System.Drawing.Point(159, 168)
        Me.show4.Name = "show4"
        Me.show4.Size = New System.Drawing.Size(121, 32)
        Me.show4.TabIndex = 9
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(15, 168)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(128, 24)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "ค่าส่วนกลาง"
        '
        'show8
        '
        Me.show8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.show8.Location = New System.Drawing.Point(160, 296)
        Me.show8.Name = "show8"
        Me.show8.Size = New System.Drawing.Size(120, 32)
        Me.show8.TabIndex = 21
        '
        'show7
        '
        Me.show7.Location = New System.Drawing.Point(160, 264)
        Me.show7.Name = "show7"
        Me.show7.Size = New System.Drawing.Size(120, 32)
        Me.show7.TabIndex = 18
        '
        'show6
        '
        Me.show6.Location = New System.Drawing.Point(160, 232)
        Me.show6.Name = "show6"
        Me.show6.Size = New System.Drawing.Size(120, 32)
        Me.show6.TabIndex = 15
        '
        'show5
        '
        Me.show5.Location = New System.Drawing.Point(160, 200)
        Me.show5.Name = "show5"
        Me.show5.Size = New System.Drawing.Size(120, 32)
        Me.show5.TabIndex = 12
        '
        'show3
        '
        Me.show3.Location = New System.Drawing.Point(160, 136)
        Me.show3.Name = "show3"
        Me.show3.Size = New System.Drawing.Size(120, 32)
        Me.show3.TabIndex = 6
        '
        'show2
        '
        Me.show2.Location = New System.Drawing.Point(160, 104)
        Me.show2.Name = "show2"
        Me.show2.Size = New System.Drawing.Size(120, 32)
        Me.show2.TabIndex = 3
        '
        'show1
        '
        Me.show1.Location = New System.Drawing.Point(160, 72)
        Me.show1.Name = "show1"
        Me.show1.Size = New System.Drawing.Size(120, 32)
        Me.show1.TabIndex = 1
        '
        'show_title8
        '
        Me.show_title8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.show_title8.Location = New System.Drawing.Point(16, 296)
        Me.show_title8.Name = "show_title8"
        Me.show_title8.Size = New System.Drawing.Size(128, 24)
        Me.show_title8.TabIndex = 20
        Me.show_title8.Text = "รวมเงินที่ต้องชำระทั้งสิ้น"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(16, 72)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(128, 24)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "วันที่ชำระ "
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(16, 264)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(128, 24)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "ค่าปรับ "
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(16, 232)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(128, 24)
        Me.Label29.TabIndex = 14
        Me.Label29.Text = "ค่าไฟฟ้า "
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(16, 200)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(128, 24)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "ค่าน้ำ "
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(16, 136)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(128, 24)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "ค่ารักษามิเตอร์น้ำ "
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(16, 104)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(128, 24)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "ค่าเช่าห้อง "
        '
        'bainee_paid_open_btn
        '
        Me.bainee_paid_open_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_paid_open_btn.Location = New System.Drawing.Point(264, 29)
        Me.bainee_paid_open_btn.Name = "bainee_paid_open_btn"
        Me.bainee_paid_open_btn.Size = New System.Drawing.Size(80, 24)
        Me.bainee_paid_open_btn.TabIndex = 2
        Me.bainee_paid_open_btn.Text = "เปิดใบแจ้งหนี้"
        '
        'bainee_paid_ID_txt
        '
        Me.bainee_paid_ID_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_paid_ID_txt.Location = New System.Drawing.Point(96, 32)
        Me.bainee_paid_ID_txt.Name = "bainee_paid_ID_txt"
        Me.bainee_paid_ID_txt.Size = New System.Drawing.Size(152, 20)
        Me.bainee_paid_ID_txt.TabIndex = 1
        Me.bainee_paid_ID_txt.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 24)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "รหัสใบแจ้งหนี้"
        '
        'bainee_create_bainee_group
        '
        Me.bainee_create_bainee_group.Controls.Add(Me.bainee_print_all_opt2)
        Me.bainee_create_bainee_group.Controls.Add(Me.bainee_print_all_opt1)
        Me.bainee_create_bainee_group.Controls.Add(Me.bainee_view_bainee_btn)
        Me.bainee_create_bainee_group.Controls.Add(Me.bainee_view_list)
        Me.bainee_create_bainee_group.Controls.Add(Me.bainee_print_all_btn)
        Me.bainee_create_bainee_group.Controls.Add(Me.bainee_create_bainee_btn)
        Me.bainee_create_bainee_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_create_bainee_group.Location = New System.Drawing.Point(8, 8)
        Me.bainee_create_bainee_group.Name = "bainee_create_bainee_group"
        Me.bainee_create_bainee_group.Size = New System.Drawing.Size(552, 592)
        Me.bainee_create_bainee_group.TabIndex = 1
        Me.bainee_create_bainee_group.TabStop = False
        Me.bainee_create_bainee_group.Text = "ใบแจ้งหนี้ประจำเดือน  ปี"
        '
        'bainee_print_all_opt2
        '
        Me.bainee_print_all_opt2.Location = New System.Drawing.Point(24, 520)
        Me.bainee_print_all_opt2.Name = "bainee_print_all_opt2"
        Me.bainee_print_all_opt2.Size = New System.Drawing.Size(128, 24)
        Me.bainee_print_all_opt2.TabIndex = 5
        Me.bainee_print_all_opt2.Text = "พิมพ์แบบไม่แยกหน้า"
        '
        'bainee_print_all_opt1
        '
        Me.bainee_print_all_opt1.Location = New System.Drawing.Point(24, 488)
        Me.bainee_print_all_opt1.Name = "bainee_print_all_opt1"
        Me.bainee_print_all_opt1.Size = New System.Drawing.Size(128, 24)
        Me.bainee_print_all_opt1.TabIndex = 4
        Me.bainee_print_all_opt1.Text = "พิมพ์แบบแยกหน้า A4"
        '
        'bainee_view_bainee_btn
        '
        Me.bainee_view_bainee_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_view_bainee_btn.Location = New System.Drawing.Point(16, 48)
        Me.bainee_view_bainee_btn.Name = "bainee_view_bainee_btn"
        Me.bainee_view_bainee_btn.Size = New System.Drawing.Size(208, 24)
        Me.bainee_view_bainee_btn.TabIndex = 1
        Me.bainee_view_bainee_btn.Text = "ดูใบแจ้งหนี้ทั้งหมด"
        '
        'bainee_view_list
        '
        Me.bainee_view_list.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bainee_view_list.Location = New System.Drawing.Point(8, 88)
        Me.bainee_view_list.MultiSelect = False
        Me.bainee_view_list.Name = "bainee_view_list"
        Me.bainee_view_list.Size = New System.Drawing.Size(536, 392)
        Me.bainee_view_list.TabIndex = 2
        '
        'bainee_print_all_btn
        '
        Me.bainee_print_all_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_print_all_btn.Location = New System.Drawing.Point(16, 552)
        Me.bainee_print_all_btn.Name = "bainee_print_all_btn"
        Me.bainee_print_all_btn.Size = New System.Drawing.Size(264, 24)
        Me.bainee_print_all_btn.TabIndex = 3
        Me.bainee_print_all_btn.Text = "พิมพ์ใบแจ้งหนี้ทั้งหมด"
        '
        'bainee_create_bainee_btn
        '
        Me.bainee_create_bainee_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bainee_create_bainee_btn.Location = New System.Drawing.Point(16, 24)
        Me.bainee_create_bainee_btn.Name = "bainee_create_bainee_btn"
        Me.bainee_create_bainee_btn.Size = New System.Drawing.Size(208, 24)
        Me.bainee_create_bainee_btn.TabIndex = 0
        Me.bainee_create_bainee_btn.Text = "สร้างใบแจ้งหนี้"
        '
        'rairubraijai
        '
        Me.rairubraijai.BackColor = System.Drawing.SystemColors.Window
        Me.rairubraijai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rairubraijai.Controls.Add(Me.rubjai_about_tax_group)
        Me.rairubraijai.Location = New System.Drawing.Point(4, 22)
        Me.rairubraijai.Name = "rairubraijai"
        Me.rairubraijai.Size = New System.Drawing.Size(1192, 614)
        Me.rairubraijai.TabIndex = 1
        Me.rairubraijai.Text = "รายรับรายจ่าย"
        '
        'rubjai_about_tax_group
        '
        Me.rubjai_about_tax_group.Controls.Add(Me.rubjai_printback_group)
        Me.rubjai_about_tax_group.Controls.Add(Me.rubjai_create_btn)
        Me.rubjai_about_tax_group.Controls.Add(Me.rubjai_print_btn)
        Me.rubjai_about_tax_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rubjai_about_tax_group.Location = New System.Drawing.Point(16, 8)
        Me.rubjai_about_tax_group.Name = "rubjai_about_tax_group"
        Me.rubjai_about_tax_group.Size = New System.Drawing.Size(448, 216)
        Me.rubjai_about_tax_group.TabIndex = 0
        Me.rubjai_about_tax_group.TabStop = False
        Me.rubjai_about_tax_group.Text = "เกี่ยวกับศุลกากร"
        '
        'rubjai_printback_group
        '
        Me.rubjai_printback_group.Controls.Add(Me.rubjai_printback_btn)
        Me.rubjai_printback_group.Controls.Add(Me.Label36)
        Me.rubjai_printback_group.Controls.Add(Me.Label20)
        Me.rubjai_printback_group.Controls.Add(Me.rubjai_year)
        Me.rubjai_printback_group.Controls.Add(Me.rubjai_month)
        Me.rubjai_printback_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rubjai_printback_group.Location = New System.Drawing.Point(16, 128)
        Me.rubjai_printback_group.Name = "rubjai_printback_group"
        Me.rubjai_printback_group.Size = New System.Drawing.Size(416, 72)
        Me.rubjai_printback_group.TabIndex = 2
        Me.rubjai_printback_group.TabStop = False
        Me.rubjai_printback_group.Text = "พิมพ์ใบส่งศุลการกรย้อนหลัง"
        '
        'rubjai_printback_btn
        '
        Me.rubjai_printback_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rubjai_printback_btn.Location = New System.Drawing.Point(272, 30)
        Me.rubjai_printback_btn.Name = "rubjai_printback_btn"
        Me.rubjai_printback_btn.Size = New System.Drawing.Size(136, 24)
        Me.rubjai_printback_btn.TabIndex = 4
        Me.rubjai_printback_btn.Text = "พิมพ์ใบส่งศุลกากรย้อนหลัง"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(152, 32)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(40, 24)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "ปี พ.ศ."
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 24)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "เดือน"
        '
        'rubjai_year
        '
        Me.rubjai_year.DataSource = Me.Ds_flat_rubjai_tmp.year_tb
        Me.rubjai_year.DisplayMember = "show_data"
        Me.rubjai_year.Location = New System.Drawing.Point(192, 32)
        Me.rubjai_year.Name = "rubjai_year"
        Me.rubjai_year.Size = New System.Drawing.Size(72, 21)
        Me.rubjai_year.TabIndex = 3
        Me.rubjai_year.ValueMember = "value"
        '
        'Ds_flat_rubjai_tmp
        '
        Me.Ds_flat_rubjai_tmp.DataSetName = "ds_flat_0"
        Me.Ds_flat_rubjai_tmp.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'rubjai_month
        '
        Me.rubjai_month.DataSource = Me.Ds_flat_rubjai_tmp.month_tb
        Me.rubjai_month.DisplayMember = "show_data"
        Me.rubjai_month.Location = New System.Drawing.Point(40, 32)
        Me.rubjai_month.Name = "rubjai_month"
        Me.rubjai_month.Size = New System.Drawing.Size(88, 21)
        Me.rubjai_month.TabIndex = 1
        Me.rubjai_month.ValueMember = "value"
        '
        'rubjai_create_btn
        '
        Me.rubjai_create_btn.Enabled = False
        Me.rubjai_create_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rubjai_create_btn.Location = New System.Drawing.Point(16, 24)
        Me.rubjai_create_btn.Name = "rubjai_create_btn"
        Me.rubjai_create_btn.Size = New System.Drawing.Size(256, 24)
        Me.rubjai_create_btn.TabIndex = 0
        Me.rubjai_create_btn.Text = "สร้างใบส่งศุลกากร"
        Me.rubjai_create_btn.Visible = False
        '
        'rubjai_print_btn
        '
        Me.rubjai_print_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rubjai_print_btn.Location = New System.Drawing.Point(16, 64)
        Me.rubjai_print_btn.Name = "rubjai_print_btn"
        Me.rubjai_print_btn.Size = New System.Drawing.Size(256, 24)
        Me.rubjai_print_btn.TabIndex = 1
        Me.rubjai_print_btn.Text = "พิมพ์ใบส่งศุลกากร(รายงานเงินสด รับ-จ่าย)"
        '
        'inputoutput
        '
        Me.inputoutput.BackColor = System.Drawing.SystemColors.Window
        Me.inputoutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.inputoutput.Controls.Add(Me.output_group)
        Me.inputoutput.Controls.Add(Me.input_group)
        Me.inputoutput.Controls.Add(Me.inputoutput_option_group)
        Me.inputoutput.Location = New System.Drawing.Point(4, 22)
        Me.inputoutput.Name = "inputoutput"
        Me.inputoutput.Size = New System.Drawing.Size(1192, 614)
        Me.inputoutput.TabIndex = 4
        Me.inputoutput.Text = "บันทึกรายการย้ายเข้าย้ายออก"
        '
        'output_group
        '
        Me.output_group.Controls.Add(Me.output_save_btn)
        Me.output_group.Controls.Add(Me.GroupBox5)
        Me.output_group.Controls.Add(Me.output_detail_group)
        Me.output_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.output_group.Location = New System.Drawing.Point(504, 128)
        Me.output_group.Name = "output_group"
        Me.output_group.Size = New System.Drawing.Size(464, 368)
        Me.output_group.TabIndex = 0
        Me.output_group.TabStop = False
        Me.output_group.Text = "ย้ายออก"
        '
        'output_save_btn
        '
        Me.output_save_btn.Enabled = False
        Me.output_save_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.output_save_btn.Location = New System.Drawing.Point(16, 320)
        Me.output_save_btn.Name = "output_save_btn"
        Me.output_save_btn.Size = New System.Drawing.Size(160, 24)
        Me.output_save_btn.TabIndex = 2
        Me.output_save_btn.Text = "บันทึกการย้ายออก"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.output_search_btn)
        Me.GroupBox5.Controls.Add(Me.output_number_txt)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(400, 56)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "หมายเลขห้อง"
        '
        'output_search_btn
        '
        Me.output_search_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.output_search_btn.Location = New System.Drawing.Point(246, 20)
        Me.output_search_btn.Name = "output_search_btn"
        Me.output_search_btn.Size = New System.Drawing.Size(96, 24)
        Me.output_search_btn.TabIndex = 2
        Me.output_search_btn.Text = "ค้นหาห้อง"
        '
        'output_number_txt
        '
        Me.output_number_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.output_number_txt.Location = New System.Drawing.Point(80, 22)
        Me.output_number_txt.Name = "output_number_txt"
        Me.output_number_txt.Size = New System.Drawing.Size(144, 20)
        Me.output_number_txt.TabIndex = 1
        Me.output_number_txt.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "ห้องหมายเลข"
        '
        'output_detail_group
        '
        Me.output_detail_group.Controls.Add(Me.output_type)
        Me.output_detail_group.Controls.Add(Me.Label43)
        Me.output_detail_group.Controls.Add(Me.output_madjam_txt)
        Me.output_detail_group.Controls.Add(Me.Label34)
        Me.output_detail_group.Controls.Add(Me.output_ident_txt)
        Me.output_detail_group.Controls.Add(Me.Label10)
        Me.output_detail_group.Controls.Add(Me.output_lastname_txt)
        Me.output_detail_group.Controls.Add(Me.Label11)
        Me.output_detail_group.Controls.Add(Me.output_name_txt)
        Me.output_detail_group.Controls.Add(Me.Label12)
        Me.output_detail_group.Enabled = False
        Me.output_detail_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.output_detail_group.Location = New System.Drawing.Point(16, 96)
        Me.output_detail_group.Name = "output_detail_group"
        Me.output_detail_group.Size = New System.Drawing.Size(288, 192)
        Me.output_detail_group.TabIndex = 1
        Me.output_detail_group.TabStop = False
        Me.output_detail_group.Text = "รายละเอียดผู้เช่า"
        '
        'output_type
        '
        Me.output_type.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.output_type.Enabled = False
        Me.output_type.Location = New System.Drawing.Point(120, 160)
        Me.output_type.Name = "output_type"
        Me.output_type.Size = New System.Drawing.Size(152, 20)
        Me.output_type.TabIndex = 12
        Me.output_type.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(16, 160)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(104, 16)
        Me.Label43.TabIndex = 11
        Me.Label43.Text = "ชนิดผู้อยู่อาศัย"
        '
        'output_madjam_txt
        '
        Me.output_madjam_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.output_madjam_txt.Enabled = False
        Me.output_madjam_txt.Location = New System.Drawing.Point(119, 128)
        Me.output_madjam_txt.Name = "output_madjam_txt"
        Me.output_madjam_txt.Size = New System.Drawing.Size(152, 20)
        Me.output_madjam_txt.TabIndex = 9
        Me.output_madjam_txt.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(17, 128)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(104, 16)
        Me.Label34.TabIndex = 8
        Me.Label34.Text = "จำนวนเดือนที่มัดจำห้อง"
        '
        'output_ident_txt
        '
        Me.output_ident_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.output_ident_txt.Location = New System.Drawing.Point(118, 96)
        Me.output_ident_txt.Name = "output_ident_txt"
        Me.output_ident_txt.ReadOnly = True
        Me.output_ident_txt.Size = New System.Drawing.Size(152, 20)
        Me.output_ident_txt.TabIndex = 5
        Me.output_ident_txt.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(14, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 24)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "รหัสประจำตัวประชาชน"
        '
        'output_lastname_txt
        '
        Me.output_lastname_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.output_lastname_txt.Location = New System.Drawing.Point(118, 64)
        Me.output_lastname_txt.Name = "output_lastname_txt"
        Me.output_lastname_txt.ReadOnly = True
        Me.output_lastname_txt.Size = New System.Drawing.Size(152, 20)
        Me.output_lastname_txt.TabIndex = 3
        Me.output_lastname_txt.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(14, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 24)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "นามสกุลผู้เช่า"
        '
        'output_name_txt
        '
        Me.output_name_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.output_name_txt.Location = New System.Drawing.Point(118, 32)
        Me.output_name_txt.Name = "output_name_txt"
        Me.output_name_txt.ReadOnly = True
        Me.output_name_txt.Size = New System.Drawing.Size(152, 20)
        Me.output_name_txt.TabIndex = 1
        Me.output_name_txt.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(14, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 24)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "ชื่อผู้เช่า"
        '
        'input_group
        '
        Me.input_group.Controls.Add(Me.input_save_btn)
        Me.input_group.Controls.Add(Me.GroupBox4)
        Me.input_group.Controls.Add(Me.input_detail_group)
        Me.input_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.input_group.Location = New System.Drawing.Point(16, 128)
        Me.input_group.Name = "input_group"
        Me.input_group.Size = New System.Drawing.Size(464, 368)
        Me.input_group.TabIndex = 2
        Me.input_group.TabStop = False
        Me.input_group.Text = "ย้ายเข้า"
        '
        'input_save_btn
        '
        Me.input_save_btn.Enabled = False
        Me.input_save_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.input_save_btn.Location = New System.Drawing.Point(16, 320)
        Me.input_save_btn.Name = "input_save_btn"
        Me.input_save_btn.Size = New System.Drawing.Size(160, 24)
        Me.input_save_btn.TabIndex = 2
        Me.input_save_btn.Text = "บันทึกการย้ายเข้า"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.input_search_btn)
        Me.GroupBox4.Controls.Add(Me.input_number_txt)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(400, 56)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "หมายเลขห้อง"
        '
        'input_search_btn
        '
        Me.input_search_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.input_search_btn.Location = New System.Drawing.Point(246, 20)
        Me.input_search_btn.Name = "input_search_btn"
        Me.input_search_btn.Size = New System.Drawing.Size(96, 24)
        Me.input_search_btn.TabIndex = 2
        Me.input_search_btn.Text = "ค้นหาห้อง"
        '
        'input_number_txt
        '
        Me.input_number_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.input_number_txt.Location = New System.Drawing.Point(80, 22)
        Me.input_number_txt.Name = "input_number_txt"
        Me.input_number_txt.Size = New System.Drawing.Size(144, 20)
        Me.input_number_txt.TabIndex = 1
        Me.input_number_txt.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "ห้องหมายเลข"
        '
        'input_detail_group
        '
        Me.input_detail_group.Controls.Add(Me.Label42)
        Me.input_detail_group.Controls.Add(Me.input_type)
        Me.input_detail_group.Controls.Add(Me.input_madjam_txt)
        Me.input_detail_group.Controls.Add(Me.Label33)
        Me.input_detail_group.Controls.Add(Me.input_ident_txt)
        Me.input_detail_group.Controls.Add(Me.Label7)
        Me.input_detail_group.Controls.Add(Me.input_lastname_txt)
        Me.input_detail_group.Controls.Add(Me.Label6)
        Me.input_detail_group.Controls.Add(Me.input_name_txt)
        Me.input_detail_group.Controls.Add(Me.Label5)
        Me.input_detail_group.Enabled = False
        Me.input_detail_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.input_detail_group.Location = New System.Drawing.Point(16, 96)
        Me.input_detail_group.Name = "input_detail_group"
        Me.input_detail_group.Size = New System.Drawing.Size(288, 208)
        Me.input_detail_group.TabIndex = 1
        Me.input_detail_group.TabStop = False
        Me.input_detail_group.Text = "รายละเอียดผู้เช่า"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(16, 160)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(104, 16)
        Me.Label42.TabIndex = 9
        Me.Label42.Text = "ชนิดผู้อยู่อาศัย"
        '
        'input_type
        '
        Me.input_type.DataSource = Me.Ds_flat_rubjai_tmp.inputoutput_type_tb
        Me.input_type.DisplayMember = "show_data"
        Me.input_type.Location = New System.Drawing.Point(120, 160)
        Me.input_type.Name = "input_type"
        Me.input_type.Size = New System.Drawing.Size(136, 21)
        Me.input_type.TabIndex = 8
        Me.input_type.ValueMember = "value"
        '
        'input_madjam_txt
        '
        Me.input_madjam_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.input_madjam_txt.Location = New System.Drawing.Point(118, 128)
        Me.input_madjam_txt.Name = "input_madjam_txt"
        Me.input_madjam_txt.Size = New System.Drawing.Size(152, 20)
        Me.input_madjam_txt.TabIndex = 7
        Me.input_madjam_txt.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(16, 128)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 16)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "จำนวนเดือนที่มัดจำห้อง"
        '
        'input_ident_txt
        '
        Me.input_ident_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.input_ident_txt.Location = New System.Drawing.Point(118, 96)
        Me.input_ident_txt.Name = "input_ident_txt"
        Me.input_ident_txt.Size = New System.Drawing.Size(152, 20)
        Me.input_ident_txt.TabIndex = 5
        Me.input_ident_txt.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(14, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 24)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "รหัสประจำตัวประชาชน"
        '
        'input_lastname_txt
        '
        Me.input_lastname_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.input_lastname_txt.Location = New System.Drawing.Point(118, 64)
        Me.input_lastname_txt.Name = "input_lastname_txt"
        Me.input_lastname_txt.Size = New System.Drawing.Size(152, 20)
        Me.input_lastname_txt.TabIndex = 3
        Me.input_lastname_txt.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(14, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 24)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "นามสกุลผู้เช่า"
        '
        'input_name_txt
        '
        Me.input_name_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.input_name_txt.Location = New System.Drawing.Point(118, 32)
        Me.input_name_txt.Name = "input_name_txt"
        Me.input_name_txt.Size = New System.Drawing.Size(152, 20)
        Me.input_name_txt.TabIndex = 1
        Me.input_name_txt.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(14, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 24)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ชื่อผู้เช่า"
        '
        'inputoutput_option_group
        '
        Me.inputoutput_option_group.Controls.Add(Me.inputoutput_opt3)
        Me.inputoutput_option_group.Controls.Add(Me.inputoutput_opt2)
        Me.inputoutput_option_group.Controls.Add(Me.inputoutput_opt1)
        Me.inputoutput_option_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.inputoutput_option_group.Location = New System.Drawing.Point(16, 16)
        Me.inputoutput_option_group.Name = "inputoutput_option_group"
        Me.inputoutput_option_group.Size = New System.Drawing.Size(344, 96)
        Me.inputoutput_option_group.TabIndex = 1
        Me.inputoutput_option_group.TabStop = False
        Me.inputoutput_option_group.Text = "ตัวเลือกทำรายการ"
        '
        'inputoutput_opt3
        '
        Me.inputoutput_opt3.Location = New System.Drawing.Point(176, 24)
        Me.inputoutput_opt3.Name = "inputoutput_opt3"
        Me.inputoutput_opt3.Size = New System.Drawing.Size(144, 24)
        Me.inputoutput_opt3.TabIndex = 2
        Me.inputoutput_opt3.Text = "แก้ไขข้อมูลรายการย้ายเข้า"
        '
        'inputoutput_opt2
        '
        Me.inputoutput_opt2.Location = New System.Drawing.Point(16, 56)
        Me.inputoutput_opt2.Name = "inputoutput_opt2"
        Me.inputoutput_opt2.Size = New System.Drawing.Size(128, 24)
        Me.inputoutput_opt2.TabIndex = 1
        Me.inputoutput_opt2.Text = "ทำรายการย้ายออก"
        '
        'inputoutput_opt1
        '
        Me.inputoutput_opt1.Location = New System.Drawing.Point(16, 24)
        Me.inputoutput_opt1.Name = "inputoutput_opt1"
        Me.inputoutput_opt1.Size = New System.Drawing.Size(128, 24)
        Me.inputoutput_opt1.TabIndex = 0
        Me.inputoutput_opt1.Text = "ทำรายการย้ายเข้า"
        '
        'meter
        '
        Me.meter.AutoScroll = True
        Me.meter.BackColor = System.Drawing.Color.GhostWhite
        Me.meter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.meter.Controls.Add(Me.namfai_opt_group)
        Me.meter.Controls.Add(Me.fai_group)
        Me.meter.Controls.Add(Me.namfai_select_room_group)
        Me.meter.Controls.Add(Me.nam_group)
        Me.meter.Controls.Add(Me.namfai_can_do_list)
        Me.meter.Location = New System.Drawing.Point(4, 22)
        Me.meter.Name = "meter"
        Me.meter.Size = New System.Drawing.Size(1192, 614)
        Me.meter.TabIndex = 3
        Me.meter.Text = "ทำรายการบันทึกจดมิเตอร์น้ำไฟ"
        '
        'namfai_opt_group
        '
        Me.namfai_opt_group.Controls.Add(Me.namfai_opt2)
        Me.namfai_opt_group.Controls.Add(Me.namfai_opt1)
        Me.namfai_opt_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.namfai_opt_group.Location = New System.Drawing.Point(32, 24)
        Me.namfai_opt_group.Name = "namfai_opt_group"
        Me.namfai_opt_group.Size = New System.Drawing.Size(200, 88)
        Me.namfai_opt_group.TabIndex = 0
        Me.namfai_opt_group.TabStop = False
        Me.namfai_opt_group.Text = "ตัวเลือก"
        '
        'namfai_opt2
        '
        Me.namfai_opt2.Location = New System.Drawing.Point(24, 56)
        Me.namfai_opt2.Name = "namfai_opt2"
        Me.namfai_opt2.Size = New System.Drawing.Size(168, 24)
        Me.namfai_opt2.TabIndex = 1
        Me.namfai_opt2.Text = "แก้ไขรายการที่ถูกบันทึกครั้งล่าสุด"
        '
        'namfai_opt1
        '
        Me.namfai_opt1.Location = New System.Drawing.Point(24, 24)
        Me.namfai_opt1.Name = "namfai_opt1"
        Me.namfai_opt1.Size = New System.Drawing.Size(168, 24)
        Me.namfai_opt1.TabIndex = 0
        Me.namfai_opt1.Text = "จดบันทึกเดือนใหม่"
        '
        'fai_group
        '
        Me.fai_group.Controls.Add(Me.fai_data_view)
        Me.fai_group.Controls.Add(Me.fai_save_btn)
        Me.fai_group.Controls.Add(Me.fai_detail_group)
        Me.fai_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fai_group.Location = New System.Drawing.Point(32, 128)
        Me.fai_group.Name = "fai_group"
        Me.fai_group.Size = New System.Drawing.Size(408, 464)
        Me.fai_group.TabIndex = 2
        Me.fai_group.TabStop = False
        Me.fai_group.Text = "บันทึกมิเตอร์ไฟฟ้าห้อง"
        '
        'fai_data_view
        '
        Me.fai_data_view.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fai_data_view.Location = New System.Drawing.Point(8, 136)
        Me.fai_data_view.MultiSelect = False
        Me.fai_data_view.Name = "fai_data_view"
        Me.fai_data_view.Size = New System.Drawing.Size(392, 280)
        Me.fai_data_view.TabIndex = 1
        '
        'fai_save_btn
        '
        Me.fai_save_btn.Enabled = False
        Me.fai_save_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fai_save_btn.Location = New System.Drawing.Point(16, 424)
        Me.fai_save_btn.Name = "fai_save_btn"
        Me.fai_save_btn.Size = New System.Drawing.Size(160, 24)
        Me.fai_save_btn.TabIndex = 2
        Me.fai_save_btn.Text = "บันทึกมิเตอร์ไฟฟ้า"
        '
        'fai_detail_group
        '
        Me.fai_detail_group.Controls.Add(Me.fai_date2)
        Me.fai_detail_group.Controls.Add(Me.fai_date)
        Me.fai_detail_group.Controls.Add(Me.Label13)
        Me.fai_detail_group.Controls.Add(Me.Label18)
        Me.fai_detail_group.Controls.Add(Me.fai_last_txt)
        Me.fai_detail_group.Controls.Add(Me.fai_last_label)
        Me.fai_detail_group.Controls.Add(Me.fai_first_txt)
        Me.fai_detail_group.Controls.Add(Me.fai_first_label)
        Me.fai_detail_group.Enabled = False
        Me.fai_detail_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.fai_detail_group.Location = New System.Drawing.Point(16, 24)
        Me.fai_detail_group.Name = "fai_detail_group"
        Me.fai_detail_group.Size = New System.Drawing.Size(376, 96)
        Me.fai_detail_group.TabIndex = 0
        Me.fai_detail_group.TabStop = False
        Me.fai_detail_group.Text = "รายละเอียดมิเตอร์ไฟฟ้า      "
        '
        'fai_date2
        '
        Me.fai_date2.Location = New System.Drawing.Point(184, 64)
        Me.fai_date2.Name = "fai_date2"
        Me.fai_date2.Size = New System.Drawing.Size(184, 24)
        Me.fai_date2.TabIndex = 7
        '
        'fai_date
        '
        Me.fai_date.Location = New System.Drawing.Point(184, 24)
        Me.fai_date.Name = "fai_date"
        Me.fai_date.Size = New System.Drawing.Size(184, 24)
        Me.fai_date.TabIndex = 3
        Me.fai_date.Text = "จดเมื่อวันที่"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(144, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 16)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "หน่วย"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(144, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 16)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "หน่วย"
        '
        'fai_last_txt
        '
        Me.fai_last_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fai_last_txt.Location = New System.Drawing.Point(80, 62)
        Me.fai_last_txt.Name = "fai_last_txt"
        Me.fai_last_txt.Size = New System.Drawing.Size(56, 20)
        Me.fai_last_txt.TabIndex = 5
        Me.fai_last_txt.Text = ""
        '
        'fai_last_label
        '
        Me.fai_last_label.Location = New System.Drawing.Point(14, 63)
        Me.fai_last_label.Name = "fai_last_label"
        Me.fai_last_label.Size = New System.Drawing.Size(66, 24)
        Me.fai_last_label.TabIndex = 4
        Me.fai_last_label.Text = "จดครั้งนี้"
        '
        'fai_first_txt
        '
        Me.fai_first_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fai_first_txt.Location = New System.Drawing.Point(80, 24)
        Me.fai_first_txt.Name = "fai_first_txt"
        Me.fai_first_txt.Size = New System.Drawing.Size(56, 20)
        Me.fai_first_txt.TabIndex = 1
        Me.fai_first_txt.Text = ""
        '
        'fai_first_label
        '
        Me.fai_first_label.Location = New System.Drawing.Point(14, 24)
        Me.fai_first_label.Name = "fai_first_label"
        Me.fai_first_label.Size = New System.Drawing.Size(66, 24)
        Me.fai_first_label.TabIndex = 0
        Me.fai_first_label.Text = "จดครั้งล่าสุด"
        '
        'namfai_select_room_group
        '
        Me.namfai_select_room_group.Controls.Add(Me.Panel1)
        Me.namfai_select_room_group.Controls.Add(Me.namfai_select_room_right_btn)
        Me.namfai_select_room_group.Controls.Add(Me.namfai_select_room_left_btn)
        Me.namfai_select_room_group.Controls.Add(Me.namfai_select_room_btn)
        Me.namfai_select_room_group.Controls.Add(Me.namfai_select_number_txt)
        Me.namfai_select_room_group.Controls.Add(Me.Label23)
        Me.namfai_select_room_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.namfai_select_room_group.Location = New System.Drawing.Point(248, 24)
        Me.namfai_select_room_group.Name = "namfai_select_room_group"
        Me.namfai_select_room_group.Size = New System.Drawing.Size(360, 88)
        Me.namfai_select_room_group.TabIndex = 1
        Me.namfai_select_room_group.TabStop = False
        Me.namfai_select_room_group.Text = "เลือกห้องที่จะทำรายการ"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel1.Location = New System.Drawing.Point(136, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(112, 24)
        Me.Panel1.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(16, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "เลื่อนห้องซ้ายขวา"
        '
        'namfai_select_room_right_btn
        '
        Me.namfai_select_room_right_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.namfai_select_room_right_btn.Location = New System.Drawing.Point(248, 56)
        Me.namfai_select_room_right_btn.Name = "namfai_select_room_right_btn"
        Me.namfai_select_room_right_btn.Size = New System.Drawing.Size(32, 24)
        Me.namfai_select_room_right_btn.TabIndex = 5
        Me.namfai_select_room_right_btn.Text = ">>"
        '
        'namfai_select_room_left_btn
        '
        Me.namfai_select_room_left_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.namfai_select_room_left_btn.Location = New System.Drawing.Point(104, 56)
        Me.namfai_select_room_left_btn.Name = "namfai_select_room_left_btn"
        Me.namfai_select_room_left_btn.Size = New System.Drawing.Size(32, 24)
        Me.namfai_select_room_left_btn.TabIndex = 4
        Me.namfai_select_room_left_btn.Text = "<<"
        '
        'namfai_select_room_btn
        '
        Me.namfai_select_room_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.namfai_select_room_btn.Location = New System.Drawing.Point(246, 20)
        Me.namfai_select_room_btn.Name = "namfai_select_room_btn"
        Me.namfai_select_room_btn.Size = New System.Drawing.Size(96, 24)
        Me.namfai_select_room_btn.TabIndex = 3
        Me.namfai_select_room_btn.Text = "เลือกห้อง"
        '
        'namfai_select_number_txt
        '
        Me.namfai_select_number_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.namfai_select_number_txt.Location = New System.Drawing.Point(80, 22)
        Me.namfai_select_number_txt.Name = "namfai_select_number_txt"
        Me.namfai_select_number_txt.Size = New System.Drawing.Size(144, 20)
        Me.namfai_select_number_txt.TabIndex = 2
        Me.namfai_select_number_txt.Text = "101a"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 16)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "ห้องหมายเลข"
        '
        'nam_group
        '
        Me.nam_group.Controls.Add(Me.nam_data_view)
        Me.nam_group.Controls.Add(Me.nam_save_btn)
        Me.nam_group.Controls.Add(Me.nam_detail_group)
        Me.nam_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.nam_group.Location = New System.Drawing.Point(448, 128)
        Me.nam_group.Name = "nam_group"
        Me.nam_group.Size = New System.Drawing.Size(408, 464)
        Me.nam_group.TabIndex = 3
        Me.nam_group.TabStop = False
        Me.nam_group.Text = "บันทึกมิเตอร์น้ำห้อง"
        '
        'nam_data_view
        '
        Me.nam_data_view.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nam_data_view.Location = New System.Drawing.Point(8, 136)
        Me.nam_data_view.MultiSelect = False
        Me.nam_data_view.Name = "nam_data_view"
        Me.nam_data_view.Size = New System.Drawing.Size(392, 280)
        Me.nam_data_view.TabIndex = 1
        '
        'nam_save_btn
        '
        Me.nam_save_btn.Enabled = False
        Me.nam_save_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.nam_save_btn.Location = New System.Drawing.Point(16, 424)
        Me.nam_save_btn.Name = "nam_save_btn"
        Me.nam_save_btn.Size = New System.Drawing.Size(160, 24)
        Me.nam_save_btn.TabIndex = 2
        Me.nam_save_btn.Text = "บันทึกมิเตอร์น้ำ"
        '
        'nam_detail_group
        '
        Me.nam_detail_group.Controls.Add(Me.nam_date2)
        Me.nam_detail_group.Controls.Add(Me.nam_date)
        Me.nam_detail_group.Controls.Add(Me.Label17)
        Me.nam_detail_group.Controls.Add(Me.Label14)
        Me.nam_detail_group.Controls.Add(Me.nam_last_txt)
        Me.nam_detail_group.Controls.Add(Me.nam_last_label)
        Me.nam_detail_group.Controls.Add(Me.nam_first_txt)
        Me.nam_detail_group.Controls.Add(Me.nam_first_label)
        Me.nam_detail_group.Enabled = False
        Me.nam_detail_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.nam_detail_group.Location = New System.Drawing.Point(16, 24)
        Me.nam_detail_group.Name = "nam_detail_group"
        Me.nam_detail_group.Size = New System.Drawing.Size(376, 96)
        Me.nam_detail_group.TabIndex = 0
        Me.nam_detail_group.TabStop = False
        Me.nam_detail_group.Text = "รายละเอียดมิเตอร์น้ำ      "
        '
        'nam_date2
        '
        Me.nam_date2.Location = New System.Drawing.Point(184, 64)
        Me.nam_date2.Name = "nam_date2"
        Me.nam_date2.Size = New System.Drawing.Size(184, 24)
        Me.nam_date2.TabIndex = 7
        '
        'nam_date
        '
        Me.nam_date.Location = New System.Drawing.Point(184, 24)
        Me.nam_date.Name = "nam_date"
        Me.nam_date.Size = New System.Drawing.Size(184, 24)
        Me.nam_date.TabIndex = 3
        Me.nam_date.Text = "จดเมื่อวันที่"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(144, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(32, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "หน่วย"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(144, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 16)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "หน่วย"
        '
        'nam_last_txt
        '
        Me.nam_last_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nam_last_txt.Location = New System.Drawing.Point(80, 62)
        Me.nam_last_txt.Name = "nam_last_txt"
        Me.nam_last_txt.Size = New System.Drawing.Size(56, 20)
        Me.nam_last_txt.TabIndex = 5
        Me.nam_last_txt.Text = ""
        '
        'nam_last_label
        '
        Me.nam_last_label.Location = New System.Drawing.Point(14, 63)
        Me.nam_last_label.Name = "nam_last_label"
        Me.nam_last_label.Size = New System.Drawing.Size(58, 24)
        Me.nam_last_label.TabIndex = 4
        Me.nam_last_label.Text = "จดครั้งนี้"
        '
        'nam_first_txt
        '
        Me.nam_first_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nam_first_txt.Location = New System.Drawing.Point(80, 24)
        Me.nam_first_txt.Name = "nam_first_txt"
        Me.nam_first_txt.Size = New System.Drawing.Size(56, 20)
        Me.nam_first_txt.TabIndex = 1
        Me.nam_first_txt.Text = ""
        '
        'nam_first_label
        '
        Me.nam_first_label.Location = New System.Drawing.Point(14, 24)
        Me.nam_first_label.Name = "nam_first_label"
        Me.nam_first_label.Size = New System.Drawing.Size(66, 24)
        Me.nam_first_label.TabIndex = 0
        Me.nam_first_label.Text = "จดครั้งล่าสุด"
        '
        'namfai_can_do_list
        '
        Me.namfai_can_do_list.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.namfai_can_do_list.Location = New System.Drawing.Point(880, 136)
        Me.namfai_can_do_list.MultiSelect = False
        Me.namfai_can_do_list.Name = "namfai_can_do_list"
        Me.namfai_can_do_list.Size = New System.Drawing.Size(136, 456)
        Me.namfai_can_do_list.TabIndex = 0
        '
        'setvalue
        '
        Me.setvalue.BackColor = System.Drawing.Color.GhostWhite
        Me.setvalue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.setvalue.Controls.Add(Me.GroupBox6)
        Me.setvalue.Controls.Add(Me.del_room_group)
        Me.setvalue.Controls.Add(Me.add_room_group)
        Me.setvalue.Controls.Add(Me.set_room_rate_all_group)
        Me.setvalue.Controls.Add(Me.set_detail_same_group)
        Me.setvalue.Controls.Add(Me.set_detail_once_group)
        Me.setvalue.Controls.Add(Me.set_roomsearch_group)
        Me.setvalue.Location = New System.Drawing.Point(4, 22)
        Me.setvalue.Name = "setvalue"
        Me.setvalue.Size = New System.Drawing.Size(1192, 614)
        Me.setvalue.TabIndex = 2
        Me.setvalue.Text = "กำหนดตั้งค่าราคาต่างๆ"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.room_now_view)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(488, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(536, 456)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ข้อมูลห้องในปัจจุบัน"
        '
        'room_now_view
        '
        Me.room_now_view.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.room_now_view.Location = New System.Drawing.Point(16, 32)
        Me.room_now_view.MultiSelect = False
        Me.room_now_view.Name = "room_now_view"
        Me.room_now_view.Size = New System.Drawing.Size(488, 392)
        Me.room_now_view.TabIndex = 3
        '
        'del_room_group
        '
        Me.del_room_group.Controls.Add(Me.del_room_btn)
        Me.del_room_group.Controls.Add(Me.del_room_txt)
        Me.del_room_group.Controls.Add(Me.Label45)
        Me.del_room_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.del_room_group.Location = New System.Drawing.Point(224, 368)
        Me.del_room_group.Name = "del_room_group"
        Me.del_room_group.Size = New System.Drawing.Size(240, 96)
        Me.del_room_group.TabIndex = 5
        Me.del_room_group.TabStop = False
        Me.del_room_group.Text = "ลบห้อง"
        '
        'del_room_btn
        '
        Me.del_room_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.del_room_btn.Location = New System.Drawing.Point(144, 56)
        Me.del_room_btn.Name = "del_room_btn"
        Me.del_room_btn.Size = New System.Drawing.Size(80, 24)
        Me.del_room_btn.TabIndex = 5
        Me.del_room_btn.Text = "ทำการลบห้อง"
        '
        'del_room_txt
        '
        Me.del_room_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.del_room_txt.Location = New System.Drawing.Point(104, 21)
        Me.del_room_txt.Name = "del_room_txt"
        Me.del_room_txt.Size = New System.Drawing.Size(120, 20)
        Me.del_room_txt.TabIndex = 4
        Me.del_room_txt.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(13, 23)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(83, 16)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "ลบห้องหมายเลข"
        '
        'add_room_group
        '
        Me.add_room_group.Controls.Add(Me.GroupBox3)
        Me.add_room_group.Controls.Add(Me.GroupBox2)
        Me.add_room_group.Controls.Add(Me.add_room_btn)
        Me.add_room_group.Controls.Add(Me.add_room_txt)
        Me.add_room_group.Controls.Add(Me.Label44)
        Me.add_room_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.add_room_group.Location = New System.Drawing.Point(232, 8)
        Me.add_room_group.Name = "add_room_group"
        Me.add_room_group.Size = New System.Drawing.Size(240, 352)
        Me.add_room_group.TabIndex = 4
        Me.add_room_group.TabStop = False
        Me.add_room_group.Text = "เพิ่มห้อง"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.GhostWhite
        Me.GroupBox3.Controls.Add(Me.add_center_txt)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.add_water_protect_txt)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(16, 208)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(208, 96)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "อัตราที่เหมือนกันทุกห้อง"
        '
        'add_center_txt
        '
        Me.add_center_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.add_center_txt.Location = New System.Drawing.Point(120, 56)
        Me.add_center_txt.Name = "add_center_txt"
        Me.add_center_txt.ReadOnly = True
        Me.add_center_txt.Size = New System.Drawing.Size(72, 20)
        Me.add_center_txt.TabIndex = 3
        Me.add_center_txt.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(16, 56)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(104, 16)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "ค่าส่วนกลาง"
        '
        'add_water_protect_txt
        '
        Me.add_water_protect_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.add_water_protect_txt.Location = New System.Drawing.Point(120, 22)
        Me.add_water_protect_txt.Name = "add_water_protect_txt"
        Me.add_water_protect_txt.ReadOnly = True
        Me.add_water_protect_txt.Size = New System.Drawing.Size(72, 20)
        Me.add_water_protect_txt.TabIndex = 1
        Me.add_water_protect_txt.Text = ""
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(16, 24)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(104, 16)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "ค่ารักษามิเตอร์น้ำ"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.GhostWhite
        Me.GroupBox2.Controls.Add(Me.add_electricvalue_txt)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.add_watervalue_txt)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.add_room_value_txt)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(16, 64)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(208, 128)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "อัตราของห้อง "
        '
        'add_electricvalue_txt
        '
        Me.add_electricvalue_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.add_electricvalue_txt.Location = New System.Drawing.Point(120, 96)
        Me.add_electricvalue_txt.Name = "add_electricvalue_txt"
        Me.add_electricvalue_txt.Size = New System.Drawing.Size(72, 20)
        Me.add_electricvalue_txt.TabIndex = 5
        Me.add_electricvalue_txt.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(16, 96)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(96, 16)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "อัตราค่าไฟต่อหน่วย"
        '
        'add_watervalue_txt
        '
        Me.add_watervalue_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.add_watervalue_txt.Location = New System.Drawing.Point(121, 64)
        Me.add_watervalue_txt.Name = "add_watervalue_txt"
        Me.add_watervalue_txt.Size = New System.Drawing.Size(71, 20)
        Me.add_watervalue_txt.TabIndex = 3
        Me.add_watervalue_txt.Text = ""
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(17, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(96, 16)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "อัตราค่าน้ำต่อหน่วย"
        '
        'add_room_value_txt
        '
        Me.add_room_value_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.add_room_value_txt.Location = New System.Drawing.Point(121, 30)
        Me.add_room_value_txt.Name = "add_room_value_txt"
        Me.add_room_value_txt.Size = New System.Drawing.Size(71, 20)
        Me.add_room_value_txt.TabIndex = 1
        Me.add_room_value_txt.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(16, 32)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(96, 16)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "ราคาห้องพักต่อเดือน"
        '
        'add_room_btn
        '
        Me.add_room_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.add_room_btn.Location = New System.Drawing.Point(144, 312)
        Me.add_room_btn.Name = "add_room_btn"
        Me.add_room_btn.Size = New System.Drawing.Size(80, 24)
        Me.add_room_btn.TabIndex = 5
        Me.add_room_btn.Text = "ทำการเพิ่มห้อง"
        '
        'add_room_txt
        '
        Me.add_room_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.add_room_txt.Location = New System.Drawing.Point(104, 21)
        Me.add_room_txt.Name = "add_room_txt"
        Me.add_room_txt.Size = New System.Drawing.Size(107, 20)
        Me.add_room_txt.TabIndex = 4
        Me.add_room_txt.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(13, 23)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(83, 16)
        Me.Label44.TabIndex = 3
        Me.Label44.Text = "เพิ่มห้องหมายเลข"
        '
        'set_room_rate_all_group
        '
        Me.set_room_rate_all_group.Controls.Add(Me.set_room_rate_all_btn)
        Me.set_room_rate_all_group.Controls.Add(Me.set_room_rate_all_value_txt)
        Me.set_room_rate_all_group.Controls.Add(Me.Label15)
        Me.set_room_rate_all_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.set_room_rate_all_group.Location = New System.Drawing.Point(8, 400)
        Me.set_room_rate_all_group.Name = "set_room_rate_all_group"
        Me.set_room_rate_all_group.Size = New System.Drawing.Size(208, 80)
        Me.set_room_rate_all_group.TabIndex = 3
        Me.set_room_rate_all_group.TabStop = False
        Me.set_room_rate_all_group.Text = "กำหนดอัตราค่าห้องพักให้เหมือนกันทุกห้อง"
        '
        'set_room_rate_all_btn
        '
        Me.set_room_rate_all_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.set_room_rate_all_btn.Location = New System.Drawing.Point(88, 48)
        Me.set_room_rate_all_btn.Name = "set_room_rate_all_btn"
        Me.set_room_rate_all_btn.Size = New System.Drawing.Size(112, 24)
        Me.set_room_rate_all_btn.TabIndex = 2
        Me.set_room_rate_all_btn.Text = "กำหนดราคานี้ทุกห้อง"
        '
        'set_room_rate_all_value_txt
        '
        Me.set_room_rate_all_value_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.set_room_rate_all_value_txt.Location = New System.Drawing.Point(120, 22)
        Me.set_room_rate_all_value_txt.Name = "set_room_rate_all_value_txt"
        Me.set_room_rate_all_value_txt.Size = New System.Drawing.Size(80, 20)
        Me.set_room_rate_all_value_txt.TabIndex = 1
        Me.set_room_rate_all_value_txt.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "ระบุราคาห้องพักต่อเดือน"
        '
        'set_detail_same_group
        '
        Me.set_detail_same_group.Controls.Add(Me.set_detail_same_center_txt)
        Me.set_detail_same_group.Controls.Add(Me.Label25)
        Me.set_detail_same_group.Controls.Add(Me.set_detail_same_save_btn)
        Me.set_detail_same_group.Controls.Add(Me.set_detail_same_waterprotect_txt)
        Me.set_detail_same_group.Controls.Add(Me.Label24)
        Me.set_detail_same_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.set_detail_same_group.Location = New System.Drawing.Point(8, 256)
        Me.set_detail_same_group.Name = "set_detail_same_group"
        Me.set_detail_same_group.Size = New System.Drawing.Size(208, 136)
        Me.set_detail_same_group.TabIndex = 2
        Me.set_detail_same_group.TabStop = False
        Me.set_detail_same_group.Text = "อัตราที่เหมือนกันทุกห้อง"
        '
        'set_detail_same_center_txt
        '
        Me.set_detail_same_center_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.set_detail_same_center_txt.Location = New System.Drawing.Point(120, 56)
        Me.set_detail_same_center_txt.Name = "set_detail_same_center_txt"
        Me.set_detail_same_center_txt.Size = New System.Drawing.Size(64, 20)
        Me.set_detail_same_center_txt.TabIndex = 3
        Me.set_detail_same_center_txt.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(16, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(104, 16)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "ค่าส่วนกลาง"
        '
        'set_detail_same_save_btn
        '
        Me.set_detail_same_save_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.set_detail_same_save_btn.Location = New System.Drawing.Point(8, 88)
        Me.set_detail_same_save_btn.Name = "set_detail_same_save_btn"
        Me.set_detail_same_save_btn.Size = New System.Drawing.Size(176, 32)
        Me.set_detail_same_save_btn.TabIndex = 4
        Me.set_detail_same_save_btn.Text = "บันทึกการเปลี่ยนของอัตราที่เหมือนกันทุกห้อง"
        '
        'set_detail_same_waterprotect_txt
        '
        Me.set_detail_same_waterprotect_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.set_detail_same_waterprotect_txt.Location = New System.Drawing.Point(120, 22)
        Me.set_detail_same_waterprotect_txt.Name = "set_detail_same_waterprotect_txt"
        Me.set_detail_same_waterprotect_txt.Size = New System.Drawing.Size(64, 20)
        Me.set_detail_same_waterprotect_txt.TabIndex = 1
        Me.set_detail_same_waterprotect_txt.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(16, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 16)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "ค่ารักษามิเตอร์น้ำ"
        '
        'set_detail_once_group
        '
        Me.set_detail_once_group.Controls.Add(Me.set_save)
        Me.set_detail_once_group.Controls.Add(Me.set_electricvalue_txt)
        Me.set_detail_once_group.Controls.Add(Me.Label4)
        Me.set_detail_once_group.Controls.Add(Me.set_watervalue_txt)
        Me.set_detail_once_group.Controls.Add(Me.Label3)
        Me.set_detail_once_group.Controls.Add(Me.set_roomvalue_txt)
        Me.set_detail_once_group.Controls.Add(Me.Label2)
        Me.set_detail_once_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.set_detail_once_group.Location = New System.Drawing.Point(8, 72)
        Me.set_detail_once_group.Name = "set_detail_once_group"
        Me.set_detail_once_group.Size = New System.Drawing.Size(208, 176)
        Me.set_detail_once_group.TabIndex = 1
        Me.set_detail_once_group.TabStop = False
        Me.set_detail_once_group.Text = "อัตราของห้อง "
        '
        'set_save
        '
        Me.set_save.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.set_save.Location = New System.Drawing.Point(8, 136)
        Me.set_save.Name = "set_save"
        Me.set_save.Size = New System.Drawing.Size(176, 24)
        Me.set_save.TabIndex = 6
        Me.set_save.Text = "บันทึกการเปลี่ยนแปลงห้อง "
        '
        'set_electricvalue_txt
        '
        Me.set_electricvalue_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.set_electricvalue_txt.Location = New System.Drawing.Point(120, 96)
        Me.set_electricvalue_txt.Name = "set_electricvalue_txt"
        Me.set_electricvalue_txt.Size = New System.Drawing.Size(64, 20)
        Me.set_electricvalue_txt.TabIndex = 5
        Me.set_electricvalue_txt.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "อัตราค่าไฟต่อหน่วย"
        '
        'set_watervalue_txt
        '
        Me.set_watervalue_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.set_watervalue_txt.Location = New System.Drawing.Point(121, 64)
        Me.set_watervalue_txt.Name = "set_watervalue_txt"
        Me.set_watervalue_txt.Size = New System.Drawing.Size(63, 20)
        Me.set_watervalue_txt.TabIndex = 3
        Me.set_watervalue_txt.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "อัตราค่าน้ำต่อหน่วย"
        '
        'set_roomvalue_txt
        '
        Me.set_roomvalue_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.set_roomvalue_txt.Location = New System.Drawing.Point(121, 30)
        Me.set_roomvalue_txt.Name = "set_roomvalue_txt"
        Me.set_roomvalue_txt.Size = New System.Drawing.Size(63, 20)
        Me.set_roomvalue_txt.TabIndex = 1
        Me.set_roomvalue_txt.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ราคาห้องพักต่อเดือน"
        '
        'set_roomsearch_group
        '
        Me.set_roomsearch_group.Controls.Add(Me.set_roomname_btn)
        Me.set_roomsearch_group.Controls.Add(Me.set_roomname_txt)
        Me.set_roomsearch_group.Controls.Add(Me.Label1)
        Me.set_roomsearch_group.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.set_roomsearch_group.Location = New System.Drawing.Point(8, 8)
        Me.set_roomsearch_group.Name = "set_roomsearch_group"
        Me.set_roomsearch_group.Size = New System.Drawing.Size(208, 56)
        Me.set_roomsearch_group.TabIndex = 0
        Me.set_roomsearch_group.TabStop = False
        Me.set_roomsearch_group.Text = "หมายเลขห้อง"
        '
        'set_roomname_btn
        '
        Me.set_roomname_btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.set_roomname_btn.Location = New System.Drawing.Point(136, 20)
        Me.set_roomname_btn.Name = "set_roomname_btn"
        Me.set_roomname_btn.Size = New System.Drawing.Size(64, 24)
        Me.set_roomname_btn.TabIndex = 2
        Me.set_roomname_btn.Text = "ค้นหาห้อง"
        '
        'set_roomname_txt
        '
        Me.set_roomname_txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.set_roomname_txt.Location = New System.Drawing.Point(72, 22)
        Me.set_roomname_txt.Name = "set_roomname_txt"
        Me.set_roomname_txt.Size = New System.Drawing.Size(56, 20)
        Me.set_roomname_txt.TabIndex = 1
        Me.set_roomname_txt.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ห้องหมายเลข"
        '
        'adap1
        '
        Me.adap1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.adap1.InsertCommand = Me.OleDbInsertCommand1
        Me.adap1.SelectCommand = Me.OleDbSelectCommand1
        Me.adap1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'Ds_flat_00
        '
        Me.Ds_flat_00.DataSetName = "ds_flat_0"
        Me.Ds_flat_00.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Ds_flat_01_1
        '
        Me.Ds_flat_01_1.DataSetName = "ds_flat_0"
        Me.Ds_flat_01_1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Ds_flat_02
        '
        Me.Ds_flat_02.DataSetName = "ds_flat_0"
        Me.Ds_flat_02.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Ds_flat_03
        '
        Me.Ds_flat_03.DataSetName = "ds_flat_0"
        Me.Ds_flat_03.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Ds_flat_04
        '
        Me.Ds_flat_04.DataSetName = "ds_flat_0"
        Me.Ds_flat_04.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Ds_flat_01_2
        '
        Me.Ds_flat_01_2.DataSetName = "ds_flat_0"
        Me.Ds_flat_01_2.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Ds_flat_center_01
        '
        Me.Ds_flat_center_01.DataSetName = "ds_flat_0"
        Me.Ds_flat_center_01.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(48, 672)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(184, 672)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "setPage"
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(296, 672)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 24)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Button3"
        Me.Button3.Visible = False
        '
        'flat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1284, 734)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.flat_tab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "flat"
        Me.Text = "แฟลต"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.flat_tab.ResumeLayout(False)
        Me.rubkahong.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.bainee_edit_showdata_panel.ResumeLayout(False)
        Me.bainee_print_again_gruop.ResumeLayout(False)
        Me.bainee_search_group.ResumeLayout(False)
        Me.bainee_paid_group.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.sfdsfsd.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.bainee_create_bainee_group.ResumeLayout(False)
        Me.rairubraijai.ResumeLayout(False)
        Me.rubjai_about_tax_group.ResumeLayout(False)
        Me.rubjai_printback_group.ResumeLayout(False)
        CType(Me.Ds_flat_rubjai_tmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.inputoutput.ResumeLayout(False)
        Me.output_group.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.output_detail_group.ResumeLayout(False)
        Me.input_group.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.input_detail_group.ResumeLayout(False)
        Me.inputoutput_option_group.ResumeLayout(False)
        Me.meter.ResumeLayout(False)
        Me.namfai_opt_group.ResumeLayout(False)
        Me.fai_group.ResumeLayout(False)
        Me.fai_detail_group.ResumeLayout(False)
        Me.namfai_select_room_group.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.nam_group.ResumeLayout(False)
        Me.nam_detail_group.ResumeLayout(False)
        Me.setvalue.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.del_room_group.ResumeLayout(False)
        Me.add_room_group.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.set_room_rate_all_group.ResumeLayout(False)
        Me.set_detail_same_group.ResumeLayout(False)
        Me.set_detail_once_group.ResumeLayout(False)
        Me.set_roomsearch_group.ResumeLayout(False)
        CType(Me.Ds_flat_00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_flat_01_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_flat_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_flat_03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_flat_04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_flat_01_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ds_flat_center_01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
