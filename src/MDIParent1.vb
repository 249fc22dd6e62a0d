' Main window that shows the executable's version next to the version stored in the database when
' it loads. Button1 and Button3 refuse to go on unless the last ten characters of both labels
' match. Button4 asks for a swiped card, looks up that card's title, and opens the update form
' only when the title starts with a number up to 8. All handlers share one connection, command and
' reader held in fields.
Imports System.Data.SqlClient
Public Class MDIParent1
    Dim screenWidth = Screen.PrimaryScreen.Bounds.Width
    Dim screenHeight = Screen.PrimaryScreen.Bounds.Height
    Dim conn As New SqlConnection, cmd As New SqlCommand, dr As SqlDataReader
    Dim da As New SqlDataAdapter, ds As New DataSet, ds1 As New DataSet, ds2 As New DataSet,
        ds3 As New DataSet

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setting is copied into the module-wide ConString so that Button4 can reopen the
        ' connection later.
        ConString = My.Settings.ConString
        Label1.Text = "執行檔版本號 : " & 版本
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        SQL1 = "SELECT 系統認證版本號 FROM 版本號管理01 "
        cmd.CommandText = SQL1
        cmd.Connection = conn
        dr = cmd.ExecuteReader
        ' When the table has no row, Label2 keeps its designer text, and the buttons compare
        ' against that text instead.
        If dr.Read Then
            Label2.Text = "資料庫版本號 : " & dr("系統認證版本號")
        End If
        conn.Close()

    End Sub
    Private Sub MDIParent1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Me.BackgroundImage = My.Resources._1980X1010
        Me.BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Label1 ends with the ten-character version, e.g. "2019120601", so only the trailing
        ' version numbers are compared and the label prefixes are ignored.
        If Microsoft.VisualBasic.Right(Label1.Text, 10) <> Microsoft.VisualBasic.Right(Label2.Text, 10) Then
            MsgBox("系統版本號 與 資料庫版本號 對應不上，請W通知主管下載最新的執行檔。")
            Exit Sub
        End If
        MsgBox("待開發。")
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Microsoft.VisualBasic.Right(Label1.Text, 10) <> Microsoft.VisualBasic.Right(Label2.Text, 10) Then
            MsgBox("系統版本號 與 資料庫版本號 對應不上，請W通知主管下載最新的執行檔。")
            Exit Sub
        End If
        薪資確認系統.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Cancelling the box gives an empty string, which is still looked up as a card number.
        PA = InputBox("請刷卡登入")
        登入人職稱 = ""
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
        SQL1 = "SELECT 職稱 FROM 使用者權限管理表 WHERE ID卡號 = @CardNo"
        cmd.Connection = conn
        cmd.CommandText = SQL1
        ' The command object is shared, so its parameters are cleared before and after this query
        ' to keep @CardNo out of other queries.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@CardNo", PA)
        dr = cmd.ExecuteReader
        If dr.Read Then
            登入人職稱 = dr("職稱").ToString
        Else
            登入人職稱 = ""
        End If
        conn.Close()
        cmd.Parameters.Clear()
        ' An unknown card or a blank title ends here with no message.
        If 登入人職稱 = "" Then
            Exit Sub
        End If
        ' Only the first two characters count: "05" gives 5 and passes, "12" gives 12 and is
        ' refused, and a title that does not start with a digit is refused.
        If 登入人職稱 Like "#*" AndAlso Val(Microsoft.VisualBasic.Left(登入人職稱, 2)) <= 8 Then
            系統更新.Show()
        Else
            MsgBox("該卡片持有人無權限操作，如有需求請通知主管。")
        End If
    End Sub

End Class
