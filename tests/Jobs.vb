''' <summary>
''' One test a job of shared/JOBS.md, through the program's own forms, against the SQL Server
''' stand-in (stubs/tds_sqlite.py) on a new database with stubs/sample.sql's two cards.
''' </summary>
Public Class Jobs
    ''' <summary>
    ''' Text that the tests expect in a message box whenever the stored database version differs
    ''' from the executable's 版本.
    ''' </summary>
    Private Const Mismatch = "系統版本號 與 資料庫版本號 對應不上，請W通知主管下載最新的執行檔。"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with the stored version
    ''' equal to 版本, whatever an earlier test wrote.
    ''' </summary>
    Public Sub New()
        StoreVersion(版本)
    End Sub

    Private Shared Function Database(statement As String, ParamArray values() As String) As String
        Using conn As New SqlConnection(CYMEREL.My.MySettings.Default.ConString), cmd As New SqlCommand(statement, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            conn.Open()
            Return CStr(cmd.ExecuteScalar())
        End Using
    End Function

    Private Shared Sub StoreVersion(version As String)
        ' There is no WHERE clause, so every row of 版本號管理01 gets the version.
        Database("UPDATE 版本號管理01 SET 系統認證版本號 = @p0", version)
    End Sub

    ''' <summary>
    ''' Tests may open several main windows in one run; Run disposes all of them at the end.
    ''' </summary>
    Private Shared Function OpenMain() As MDIParent1
        Dim main As New MDIParent1
        main.Show()
        Return main
    End Function

    Private Shared Function OpenUpdate() As 系統更新
        ' InputBox is answered with card 0005, which opens the update form. Single fails if the
        ' login was refused. Afterwards Said holds the login prompt and the folder dialog's title.
        Card = "0005"
        OpenMain().Button4.PerformClick()
        Return Application.OpenForms.OfType(Of 系統更新).Single()
    End Function

    <Fact>
    Public Sub StartShowsBothVersions()
        Run(Sub()
                Dim main = OpenMain()
                ' The checks below are made after the window has been resized.
                main.Width -= 10
                Assert.Equal("執行檔版本號 : 2019120601", main.Label1.Text)
                Assert.Equal("資料庫版本號 : 2019120601", main.Label2.Text)
                Assert.Equal(ImageLayout.Stretch, main.BackgroundImageLayout)
            End Sub)
    End Sub

    <Fact>
    Public Sub AttendanceSaysNotYetOrMismatch()
        Run(Sub()
                ' With matching versions the click only shows the not-yet message. After the
                ' stored version changes, the same button shows Mismatch instead.
                OpenMain().Button1.PerformClick()
                StoreVersion("2019120602")
                OpenMain().Button1.PerformClick()
                Assert.Equal({"待開發。", Mismatch}, Said)
            End Sub)
    End Sub

    <Fact>
    Public Sub SalaryOpensOnlyWhenVersionsMatch()
        Run(Sub()
                StoreVersion("2019120602")
                ' On a mismatch, only the message appears and no 薪資確認系統 form opens.
                OpenMain().Button3.PerformClick()
                Assert.Equal({Mismatch}, Said)
                Assert.Empty(Application.OpenForms.OfType(Of 薪資確認系統))
                StoreVersion(版本)
                OpenMain().Button3.PerformClick()
                Assert.Equal("薪資確認系統", Application.OpenForms.OfType(Of 薪資確認系統).Single().Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateLoginOpensOnlyForTitlesFromDigitsUpTo8()
        Run(Sub()
                Dim main = OpenMain()
                Database("INSERT INTO 使用者權限管理表 (ID卡號, 職稱) VALUES (@p0, @p1)", "0007", "組長")
                ' 0012 and 0007 each record the prompt and then the refusal. 9999 and the empty
                ' card record only the prompt, which gives six entries.
                For Each refused In {"0012", "0007", "9999", ""}
                    Card = refused
                    main.Button4.PerformClick()
                Next
                Dim refusal = "該卡片持有人無權限操作，如有需求請通知主管。"
                Assert.Equal({"請刷卡登入", refusal, "請刷卡登入", refusal, "請刷卡登入", "請刷卡登入"}, Said)
                Assert.Empty(Application.OpenForms.OfType(Of 系統更新))
                ' A title that begins with 08 is accepted, so this login opens the update form.
                Database("INSERT INTO 使用者權限管理表 (ID卡號, 職稱) VALUES (@p0, @p1)", "0008", "08主任")
                Card = "0008"
                main.Button4.PerformClick()
                Assert.Single(Application.OpenForms.OfType(Of 系統更新))
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateFormLoadsVersionAndAsksForFolder()
        Run(Sub()
                Dim update = OpenUpdate()
                Assert.False(update.ControlBox)
                Assert.Equal("資料庫版本號 : 2019120601", update.Label3.Text)
                Assert.Equal("2019120601", update.TextBox2.Text)
                Assert.Equal(2, Said.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadFolderAsksForFolderAgain()
        Run(Sub()
                Dim update = OpenUpdate()
                ' The folder dialog is cancelled again, so its title is recorded a second time.
                update.Button14.PerformClick()
                Assert.Equal(3, Said.Count)
                Assert.Equal(Said(1), Said(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub ModifyStoresVersionOnlyOverTheShownOne()
        Run(Sub()
                Dim update = OpenUpdate()
                ' The first save matches the shown version and succeeds. The second fails because
                ' the stored version was changed behind the form. The failed save leaves the
                ' database alone and puts the stored value back in TextBox2. Skip(2) drops the
                ' login prompt and the folder title.
                update.TextBox2.Text = "2020010101"
                update.Button2.PerformClick()
                Assert.Equal("2020010101", Database("SELECT 系統認證版本號 FROM 版本號管理01"))
                Assert.Equal("資料庫版本號 : 2020010101", update.Label3.Text)
                StoreVersion("2019120603")
                update.TextBox2.Text = "2019120604"
                update.Button2.PerformClick()
                Assert.Equal("2019120603", Database("SELECT 系統認證版本號 FROM 版本號管理01"))
                Assert.Equal("2019120603", update.TextBox2.Text)
                Assert.Equal({"修改完成", "修改失敗"}, Said.Skip(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseClosesUpdateForm()
        Run(Sub()
                Dim update = OpenUpdate()
                ' Button1 closes the update form, which disposes it.
                update.Button1.PerformClick()
                Assert.True(update.IsDisposed)
            End Sub)
    End Sub
End Class
