' Globals shared by the forms: the connection string, the last SQL text, the swiped card, the
' logged-in user's details and the executable's version.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Threading.Thread
Imports System.Math

Module Module1

    Public ConString As String, g_conn_type As String = "", gUserName As String
    Public 登入人部門, 登入人課別, 登入人組別, 登入人職稱 As String, SQL1 As String
    Public PA As String = "", 版本 As String = "2019120601"

End Module
