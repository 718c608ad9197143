' One test a job (shared/PLAN.md), through the screen as the program and its callers start it.
Imports System.IO
Imports frmSYOHN_get

''' <summary>
''' Every test here starts from Db.Reset through ScreenTest. That gives five SYOHN rows over four
''' JANs, one JAN being in stores 1 and 2, plus the master rows for company 1 and a single store row
''' for company 2.
''' </summary>
Public Class JobTests
    Inherits ScreenTest

    <Fact>
    Public Sub Start_ShowsTitleListsAndWritesTheDefinition()
        Using ui As Ui = Ui.Main()
            Assert.Equal("商 品 検 索", ui.Text("lblTITLE").TrimEnd())
            Assert.StartsWith("商品検索処理(Ver ", ui.Read(Function() ui.Form.Text))
            ' TENPO holds four rows, but one belongs to company 2, so 3 shows that the store list
            ' takes company 1's rows only. The department, maker and supplier counts are the row
            ' counts that subMasters writes.
            Assert.Equal(3, ui.Read(Function() ui.Find(Of ComboBox)("cbo店舗F").Items.Count))
            Assert.Equal(3, ui.Read(Function() ui.Find(Of ComboBox)("cbo部門F").Items.Count))
            Assert.Equal(2, ui.Read(Function() ui.Find(Of ComboBox)("cboメーカーF").Items.Count))
            Assert.Equal(2, ui.Read(Function() ui.Find(Of ComboBox)("cbo仕入F").Items.Count))
            ' Reset deletes SYOHN_GET.xml, so this file can only exist because the start just
            ' wrote it.
            Assert.True(File.Exists(Path.Combine(Db.IniFolder, "SYOHN_GET.xml")))
        End Using
    End Sub

    <Fact>
    Public Sub Start_WithoutTheDatabase_SaysSoAndEnds()
        ' Only the connection string is replaced, with one naming port 1 on the local machine,
        ' where the test expects no database to answer.
        Db.CommDB("Xmlオラクル", "Server=127.0.0.1;Port=1;Database=SYOHN_DB;User ID=syohn;Password=syohn")
        Using ui As Ui = Ui.Main()
            Assert.Equal("データベースに接続できませんでした。強制終了いたします。", ui.Answer())
            Assert.True(ui.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub Search_F11_ListsEachProductOnceWithItsNames()
        Using ui As Ui = Ui.Main()
            ui.Key(Keys.F11)
            ' Four rows for five products: JAN 4901234567890 appears once, under store 1's name
            ' りんごジュース. みかん's maker 999 and supplier 9999 have no master rows, so those cells show
            ' a blank. 12, 1,000 and 1,234,567 are the fixed TANABAN, DKIN and UKIN that
            ' Db.Product writes, and the rows come in JAN order.
            Assert.Equal({"4500000000002|ジョン's|鮮魚|やまだ製菓|とうきょう問屋|12|1,000|1,234,567",
                          "4900000000001|みかん|鮮魚| | |12|1,000|1,234,567",
                          "4901234567890|りんごジュース|青果|やまだ製菓|とうきょう問屋|12|1,000|1,234,567",
                          "4909999999999|紳士シャツ|紳士服|いとう衣料|おおさか商事|12|1,000|1,234,567"}, ui.Rows(ui.Find(Of DataGridView)("dgvDisplay")))
        End Using
    End Sub

    <Fact>
    Public Sub Choose_F12_HandsBackTheJanOfTheCurrentRow()
        Using ui As Ui = Ui.Main()
            ' The F12 key, found by its Tag of 12, is off until a search has listed something.
            Assert.False(ui.Read(Function() ui.Find(Of Control)("CntFP").Controls.Cast(Of Control)().Single(Function(c) Equals(c.Tag, 12)).Enabled))
            ' Rows are in JAN order, so Down moves from 4500000000002 to the second row,
            ' 4900000000001, the JAN expected below.
            ui.Key(Keys.F11, Keys.Down, Keys.F12)
            Assert.True(ui.Ended())
            Assert.True(ui.Form.blnOutFLAG)
            Assert.Equal(4900000000001, ui.Form.lngOutJAN)
        End Using
    End Sub

    <Fact>
    Public Sub Cancel_F3_GoesBackToTheCriteria_Exit_F1_ChoosesNothing()
        Using ui As Ui = Ui.Main()
            ' Without Down, F12 takes the first row, so a choice is made and the flag is set.
            ui.Key(Keys.F11, Keys.F12)
            Assert.True(ui.Form.blnOutFLAG)
        End Using
        Using ui As Ui = Ui.Main()
            ui.Key(Keys.F11)
            Assert.True(ui.Read(Function() ui.Find(Of DataGridView)("dgvDisplay").Visible))
            ui.Key(Keys.F3)
            Assert.False(ui.Read(Function() ui.Find(Of DataGridView)("dgvDisplay").Visible))
            Assert.True(ui.Read(Function() ui.Find(Of Control)("txt店舗F").Focused))
            ' Enter in the criteria does not end the screen; only F1 then closes it with nothing
            ' chosen.
            ui.Key(Keys.Enter)
            Assert.False(ui.Ended(1))
            ui.Key(Keys.F1)
            Assert.True(ui.Ended())
            Assert.False(ui.Form.blnOutFLAG)
        End Using
    End Sub

    <Fact>
    Public Sub LeavingACodeBox_ShowsTheMastersName()
        Using ui As Ui = Ui.Main()
            ui.Focus("txt部門F")
            ' 20 is company 1's BUMON code for 紳士服, and Tab both fills the name and moves on to
            ' the To box.
            ui.Type("20")
            ui.Key(Keys.Tab)
            Assert.Equal("紳士服", ui.Text("lbl部門F"))
            Assert.True(ui.Read(Function() ui.Find(Of Control)("txt部門T").Focused))
        End Using
    End Sub

    <Fact>
    Public Sub DropDown_AChoiceFillsCodeAndName()
        Using ui As Ui = Ui.Main()
            ' Choosing by name fills the code from the SIIRE row (1,8000,おおさか商事).
            ui.Choose("cbo仕入F", "おおさか商事")
            Assert.Equal("8000", ui.Text("txt仕入F"))
            Assert.Equal("おおさか商事", ui.Text("lbl仕入F"))
        End Using
    End Sub

    <Fact>
    Public Sub Home_OpensTheMasterDialogAndTheChoiceFillsTheBox()
        Using ui As Ui = Ui.Main()
            ui.Focus("txt店舗F")
            ui.Key(Keys.Home)
            ' Only company 1's stores are listed, in code order, since no sort switch is set in
            ' SNAME 999. Down then Enter takes the second, code 2.
            Assert.Equal({"1|さくら店", "2|あおば店", "3|かえで店"}, ui.Listed())
            ui.Key(Keys.Down, Keys.Enter)
            Assert.Equal("2", ui.Text("txt店舗F"))
            Assert.Equal("あおば店", ui.Text("lbl店舗F"))
        End Using
    End Sub

    <Fact>
    Public Sub End_InTheDepartmentBox_ListsTheBunruiThenItsDepartments()
        Using ui As Ui = Ui.Main()
            ui.Focus("txt部門F")
            ' End in the department box first lists BUNRUI. Choosing 衣料 (code 2) lists only BUMON
            ' rows whose BUNRUI is 2, which leaves 20 紳士服.
            ui.Key(Keys.Back, Keys.End)
            Assert.Equal({"1|食品", "2|衣料"}, ui.Listed())
            ui.Key(Keys.Down, Keys.Enter)
            Assert.Equal({"20|紳士服"}, ui.Listed())
            ui.Key(Keys.Enter)
            Assert.Equal("20", ui.Text("txt部門F"))
        End Using
    End Sub

    <Fact>
    Public Sub Focus_ShowsTheBoxsMemoLine()
        Using ui As Ui = Ui.Main()
            ui.Focus("txtメーカーF")
            ' The memo text matches the memo field of each box's definition row.
            Assert.StartsWith("メーカーを設定してください。", ui.Text("lblMemo1"))
            ui.Focus("txt商品名")
            Assert.StartsWith("商品名を設定してください。", ui.Text("lblMemo1"))
        End Using
    End Sub

    <Fact>
    Public Sub Definition_ABrokenFile_ShowsMessage90AndCloses()
        ' The definition file is cut off mid-element, so it can't be read as XML.
        File.WriteAllText(Path.Combine(Db.IniFolder, "SYOHN_GET.xml"), "<XmlData><Xml店舗>")
        Using ui As Ui = Ui.Main()
            Assert.Equal("画面定義ファイルを読み込めませんでした。", ui.Answer())
            Assert.True(ui.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub Caller_LendsItsConnection_AndReadsTheChoice()
        ' The session is opened by the test itself, as a caller would; Dispose closes it
        ' afterwards.
        Dim objCommDB As clsCommDB.mclsCommDB = Borrowed()
        Using ui As Ui = Ui.Caller(Sub(f)
                                       f.CommDB = objCommDB
                                       f.intInkaisya = 1
                                   End Sub)
            ' F12 right after F11 takes the first row, the smallest JAN, 4500000000002.
            ui.Key(Keys.F11, Keys.F12)
            Assert.True(ui.Ended())
            Assert.True(ui.Form.blnOutFLAG)
            Assert.Equal(4500000000002, ui.Form.lngOutJAN)
            ' Ending the screen leaves a connection the caller lent still open.
            Assert.Equal(ConnectionState.Open, objCommDB.mcnnMate.State)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_ASortSwitchPutsItsListInNameOrder()
        ' Sub 101 set to 1 puts the store list in name order: あおば, かえで, さくら, against さくら, あおば, かえで
        ' by code.
        Db.Setting(101, 1)
        Using ui As Ui = Ui.Main()
            Assert.Equal({"あおば店", "かえで店", "さくら店"}, ui.Names("cbo店舗F"))
        End Using
    End Sub
End Class
