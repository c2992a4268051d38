' Form-level state for the flat form: a Designer-style constructor and Dispose, plus public fields
' that hold DataSets, print objects, paging counters, running Double totals and comma-separated
' column-name lists. The fields are public, so any code that holds the form instance can read or
' change them, and no locking or ordering is applied to them here.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms


Partial Public Class flat
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New() runs first, then the field initializers below, then InitializeComponent, so
    ''' every field already has its starting value when the controls are built.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "íÍÊÄÑäá"


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call; only then are the
        ' components container and the controls it owns released.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Form cleanup runs whether disposing is True or False, and it runs after the
        ' components are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region

#End Region


#Region " å¾¨ÃÐËÅÑ¡" ''' Module-level Declarations 

    ''' <summary>
    ''' Each new form instance gets fresh copies of these fields, so none of them is shared between
    ''' two open flat forms.
    ''' </summary>
    Public IsEdit As Boolean = False
    Public tab_now As Integer = 0
    Public ds_rubjai_tmp As New DataSet
    Public Interrupt_room_out As Boolean = False
    '------------------Û_¢-----------------------
    Public UseFont As New Font("MS Sans serif", 10)
    ''' <summary>
    ''' The two PrintDocument objects are separate instances, so handlers and settings attached to
    ''' one do not affect the other.
    ''' </summary>
    Public prtDoc As New PrintDocument
    Public prtDoc1 As New PrintDocument

    Public prtDialog As New PrintDialog
    Public prtPageSetting As New PageSettings
    Public table_name As String = ""
#End Region

#Region " ¹íÒ¢éÍÁÙÅ·Õè¨ÐÂ¡"
    Public data_for_print As New DataSet
    Public print_state_now As String = ""
    Public index_data As Integer = 0
    ''' <summary>
    ''' start_index and stop_index both begin negative, so a nonnegative row index has to be
    ''' assigned before they can point at a DataSet row.
    ''' </summary>
    Public start_index As Integer = -36

    Public stop_index As Integer = -1
    Public num_page As Integer = 1
    Public num_page_now As Integer = 1
    ''' <summary>
    ''' The six totals are Double and start at 0, so anything that adds to them keeps the running
    ''' value until the field is set back.
    ''' </summary>
    Public rairub_sum As Double = 0
    Public rairub_center_sum As Double = 0
    Public rairub_water_protect_sum As Double = 0
    Public raijai_water_sum As Double = 0
    Public raijai_electric_sum As Double = 0
    Public raijai_other_sum As Double = 0

#End Region

#Region " ¾³¹Ñ¡ñÒ¹ "

#Region "¾³¹Ñ¡ñÒ¹ä·ÍäÍ¹ÔàµÍÃì"
    Public print_count As Integer = 0
#End Region
#End Region

#Region " ÃÐÂÐËÅÑ¡ "

    ''' <summary>
    ''' Splitting on commas gives six names, and the electric list is the same string as the water
    ''' list.
    ''' </summary>
    Public unit_water_cols As String = "index_DB,room_number_DB,unit_first_DB,unit_last_DB,date_DB,date_compare_DB"
    Public unit_electric_cols As String = "index_DB,room_number_DB,unit_first_DB,unit_last_DB,date_DB,date_compare_DB"
    Public bainee_cols As String = "index_DB,room_number_DB,create_date_DB,status_DB,room_value_DB,water_meter_value_DB,center_value_DB,water_value_DB,electric_value_DB,unit_water_first_DB,unit_water_last_DB,unit_electric_first_DB,unit_electric_last_DB,charge_DB,ID_DB,paid_date_DB,unit_water_ID_DB,unit_electric_ID_DB,date_compare_DB"
    Public rubjai_cols As String = "index_DB,room_number_DB,create_date_DB,status_DB,rub_room_value_DB,rub_water_protect_value_DB,rub_center_value_DB,rub_water_value_DB,rub_electric_value_DB,jai_water_value_DB,jai_electric_value_DB,jai_other_value_DB,ID_DB,unit_water_ID_DB,unit_electric_ID_DB,date_compare_DB"
    Public room_inout_cols As String = "index_DB,room_number_DB,name_DB,lastname_DB,date_DB,user_DB,type_DB,ident_DB,madjam_DB,date_compare_DB"
    Public room_cols As String = "room_number_DB,status_DB,name_DB,lastname_DB,ident_DB,water_rate_DB,electric_rate_DB,room_rate_DB,meter_protect_rate_DB,center_rate_DB,madjam_DB,input_date_DB"
    Public rub_jai_chk_cols As String = "ID_DB,date_create_DB"
    Public bai_nee_chk_cols As String = "ID_DB,date_create_DB,amount_DB"
#End Region

#Region " µÑÇá»ÃÃÑºá¡é äî« "

#Region "ËéÍ§ÁÑe¹ãËé»ÃÑºËÍ§ÃÑº  "

    Public ds_set_roomname As New DataSet

#End Region

#Region "ËéÍ§ÃÑºàì¢éÒ ,Ëéà¢éÒ   "

    Public ds_input As New DataSet
    Public ds_output As New DataSet
#End Region

#Region "box ¢ÍÇàÅ¢   "

    Public tab3_opt_chk As Integer = 1
    Public ds_namfai As New DataSet
    Public index_select_room As Integer = 0
#End Region

#Region "¡íÒËÍ¡ºÒ§àì×Í¹   "

    Public ds_bainee_open As New DataSet
    Public fix_date As Integer = 20
#End Region

#Region "áá¡¡ÒäÃè¹ÒÂ"

    Public ds_bainee_edit As New DataSet

#End Region

#End Region

End Class
