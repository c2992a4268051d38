''' <summary>
''' Keeps application-wide shared state: current-user strings, a shared DataSet, OLE DB connection
''' strings for two Access files beside the executable, status flags, and a single shared instance
''' of each of several classes that other code reuses.
''' </summary>
Module Global_Var
    ''' <summary>
    ''' All four variables are Strings, because VB.NET gives every name in this list the trailing As
    ''' type.
    ''' </summary>
    Public user_now, username_now, user_type, now_event As String
    ''' <summary>
    ''' An upper bound of 12 gives 13 slots, indices 0 through 12.
    ''' </summary>
    Public data_mount(12) As String
    Public ds_public As New DataSet
    Public bk_fld_name As String = "stockMN_BACKUP"
    ''' <summary>
    ''' Built from Application.StartupPath, so the database file must sit in the executable's
    ''' folder.
    ''' </summary>
    Public strConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;data source=" & Application.StartupPath & "\database_1_2.mdb;Jet OLEDB:Database Password=dbpass"
    Public strConn_update_version As String = "Provider=Microsoft.ACE.OLEDB.12.0;data source=" & Application.StartupPath & "\update1_0.mdb;Jet OLEDB:Database Password=dbpass"
    Public chk_update As Integer = 0
    Public chk_login As Boolean = False
    Public t As Integer = 1
    Public opt_print_amount_inkodang As String

    Public xInput_num_sell As New Input_num_sell
    Public xbackup As New backup
    Public xrestore As New restore
    Public xkodang_print_opt As New kodang_print_opt
    Public xInputAlertBox_flat_input As New InputAlertBox_flat_input
    Public xabout_us As New about_us
    Public xmain_start As New main_start
    Public xupdate_version_1_3 As New update_version_1_3
End Module
