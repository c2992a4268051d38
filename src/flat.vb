Partial Public Class flat
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The WithEvents fields below are created in the designer half of this partial class. Renaming
    ''' one breaks any Handles clause that names it. Assigning a new control to one moves its
    ''' Handles-bound event handlers to the new instance.
    ''' </summary>
    Friend WithEvents rubkahong As System.Windows.Forms.TabPage
    Friend WithEvents rairubraijai As System.Windows.Forms.TabPage
    Friend WithEvents setvalue As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Pages are switched in code through this control's SelectedIndex or SelectedTab, and a
    ''' TabPage can only be selected there once it is in the control's TabPages collection.
    ''' </summary>
    Friend WithEvents flat_tab As System.Windows.Forms.TabControl
    Friend WithEvents set_roomsearch_group As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents set_roomname_txt As System.Windows.Forms.TextBox
    Friend WithEvents set_roomname_btn As System.Windows.Forms.Button
    Friend WithEvents meter As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Text of these three boxes is always a String, so code that uses their values as numbers
    ''' must parse it; an empty or non-numeric entry makes Integer.Parse or Decimal.Parse throw
    ''' FormatException, while TryParse returns False instead.
    ''' </summary>
    Friend WithEvents set_roomvalue_txt As System.Windows.Forms.TextBox
    Friend WithEvents set_watervalue_txt As System.Windows.Forms.TextBox
    Friend WithEvents set_electricvalue_txt As System.Windows.Forms.TextBox
    Friend WithEvents set_save As System.Windows.Forms.Button
    Friend WithEvents inputoutput As System.Windows.Forms.TabPage
    Friend WithEvents inputoutput_option_group As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These are CheckBoxes, not RadioButtons, so checking one does not clear the other; both can
    ''' be checked at once, or both cleared, unless a handler keeps them apart.
    ''' </summary>
    Friend WithEvents inputoutput_opt1 As System.Windows.Forms.CheckBox
    Friend WithEvents inputoutput_opt2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents input_name_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents input_ident_txt As System.Windows.Forms.TextBox
    Friend WithEvents input_lastname_txt As System.Windows.Forms.TextBox
    Friend WithEvents input_save_btn As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents output_group As System.Windows.Forms.GroupBox
    Friend WithEvents input_group As System.Windows.Forms.GroupBox
    Friend WithEvents output_number_txt As System.Windows.Forms.TextBox
    Friend WithEvents input_number_txt As System.Windows.Forms.TextBox
    Friend WithEvents output_name_txt As System.Windows.Forms.TextBox
    Friend WithEvents output_lastname_txt As System.Windows.Forms.TextBox
    Friend WithEvents output_ident_txt As System.Windows.Forms.TextBox
    Friend WithEvents output_detail_group As System.Windows.Forms.GroupBox
    Friend WithEvents input_detail_group As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents set_detail_same_group As System.Windows.Forms.GroupBox
    Friend WithEvents set_detail_once_group As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Values typed here stay only in the TextBox until a handler reads its Text and stores it
    ''' elsewhere; leading or trailing spaces are kept as typed.
    ''' </summary>
    Friend WithEvents set_detail_same_waterprotect_txt As System.Windows.Forms.TextBox
    Friend WithEvents set_detail_same_center_txt As System.Windows.Forms.TextBox
    Friend WithEvents set_detail_same_save_btn As System.Windows.Forms.Button
    ''' <summary>
    ''' Each OleDbCommand needs an open Connection before ExecuteReader, ExecuteScalar or
    ''' ExecuteNonQuery, and calling one without it throws InvalidOperationException. OleDb matches
    ''' parameters by position, not by name, so they must be added in the same order as the ?
    ''' placeholders in CommandText.
    ''' </summary>
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents output_search_btn As System.Windows.Forms.Button
    Friend WithEvents input_search_btn As System.Windows.Forms.Button
    Friend WithEvents output_save_btn As System.Windows.Forms.Button
    Friend WithEvents namfai_select_room_group As System.Windows.Forms.GroupBox
    Friend WithEvents namfai_opt_group As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' As with the inputoutput pair, the control type does not stop namfai_opt1 and namfai_opt2
    ''' from being checked together. CheckedChanged fires on every change, including changes made
    ''' from code, so a handler that sets the other box will raise its event too.
    ''' </summary>
    Friend WithEvents namfai_opt1 As System.Windows.Forms.CheckBox
    Friend WithEvents namfai_opt2 As System.Windows.Forms.CheckBox
    Friend WithEvents namfai_select_room_right_btn As System.Windows.Forms.Button
    Friend WithEvents namfai_select_room_left_btn As System.Windows.Forms.Button
#End Region




    ''' <summary>
    ''' With no As clause these fields are typed Object and start as Nothing, so any value can be
    ''' stored in them and member access on them is bound at run time. A call on one that still
    ''' holds Nothing throws NullReferenceException.
    ''' </summary>
    Private tab1_1
    Private tab3


    ''' <summary>
    ''' An array declared with no bounds is Nothing until assigned or ReDim'd. Indexing it before
    ''' then throws NullReferenceException. Reading past its upper bound throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private room_dat() As String


    ''' <summary>
    ''' Comparisons and arithmetic on this Object field are resolved from the value it holds at run
    ''' time, so a stored String and a stored number can give different results for the same = or +
    ''' expression.
    ''' </summary>
    Private tab0


End Class
