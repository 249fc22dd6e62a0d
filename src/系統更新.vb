' Shows a web page from the saved Target1 setting and a user-chosen folder, reads the version
' number stored in 版本號管理01, and lets the user overwrite it. Load and Button2 share one class-level
' connection, command and reader. Each block opens the connection only when it is closed and
' closes it when done. Button2 updates using the version shown in the label as the old value, then
' reads the table again to refresh the label and textbox before reporting.
Imports System.Data.SqlClient

Public Class 系統更新
    Public Property Target1 As String
    Dim conn As New SqlConnection
    Dim cmd As New SqlCommand
    Dim dr As SqlDataReader
    Private Sub 系統更新_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormBorderStyle = FormBorderStyle.SizableToolWindow    '隱藏最大最小化按鈕
        ControlBox = False

        Target1 = My.Settings.Target1
        ' New Uri throws on an empty or relative Target1, which stops the rest of Load, including
        ' the version read.
        WebBrowser1.Url = New Uri(Target1)
        '讀取電腦資料夾
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' If the dialog is cancelled, WebBrowser2 stays blank until Button14 picks a folder.
            WebBrowser2.Navigate(FolderBrowserDialog1.SelectedPath)
        End If
        '讀取資料庫查看版本號
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        ' With no WHERE or ORDER BY, only the first row returned is shown; on an empty table the
        ' label and textbox keep their designer text.
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理01 "
        cmd.CommandText = SQL1
        cmd.Connection = conn
        dr = cmd.ExecuteReader
        If dr.Read Then
            Label3.Text = "資料庫版本號 : " & dr("系統認證版本號")
            TextBox2.Text = dr("系統認證版本號")
        End If
        conn.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            WebBrowser2.Navigate(FolderBrowserDialog1.SelectedPath)
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        '寫入資料庫修改
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        SQL1 = "UPDATE 版本號管理01 SET 系統認證版本號 = @NewVersion WHERE (系統認證版本號 = @OldVersion)"
        cmd.Connection = conn
        cmd.CommandText = SQL1
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@NewVersion", TextBox2.Text)
        ' Right takes the last 10 characters of the label, which must hold exactly the stored
        ' version (e.g. "2018110801"); any other length fails to match, no row changes, and 修改失敗
        ' is shown instead of 修改完成.
        cmd.Parameters.AddWithValue("@OldVersion", Microsoft.VisualBasic.Right(Label3.Text, 10))
        ' Counts every row that held the old version, so any nonzero count is reported as success.
        Dim 修改筆數 = cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()
        conn.Close()
        '讀取資料庫查看版本號
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理01 "
        cmd.CommandText = SQL1
        cmd.Connection = conn
        dr = cmd.ExecuteReader
        If dr.Read Then
            Label3.Text = "資料庫版本號 : " & dr("系統認證版本號")
            TextBox2.Text = dr("系統認證版本號")
        End If
        conn.Close()
        ' The message comes after the refresh, so the label already shows the value now stored.
        If 修改筆數 = 0 Then
            MsgBox("修改失敗")
        Else
            MsgBox("修改完成")
        End If
    End Sub
End Class
