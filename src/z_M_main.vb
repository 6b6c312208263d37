''' <summary>
''' Shared globals, including a fixed system-file path constant.
''' </summary>
Module z_M_main
    Public c_data(1000) As String

    Public Const sys_path As String = "c:\tmp\" 'システムファイル格納パス　　　これはいじるな


    Public lb_selno, lb_icount As Integer
    Public ones_f1 As Boolean


End Module
