' The rules that the other jobs rest on: names and copying, the screen definition, the caller's
' settings, the SNAME 999 switches and the master dialog.
Imports System.IO
Imports frmSYOHN_get

Public Class NameAndCopyTests
    Inherits ScreenTest

    <Fact>
    Public Sub AnUnknownCodeGivesABlankName_AnEmptyBoxKeepsTheFocus()
        Using ui As Ui = Ui.Main()
            ' There is no store 9 for company 1, so the name label goes blank. The emptied box
            ' after it does not let Tab take the focus away.
            ui.Enter("txt店舗F", "9")
            ui.Key(Keys.Tab)
            Assert.Equal("", ui.Text("lbl店舗F"))
            ui.Enter("txt店舗F", "")
            ui.Key(Keys.Tab)
            Assert.True(ui.Read(Function() ui.Find(Of Control)("txt店舗F").Focused))
        End Using
    End Sub

    <Fact>
    Public Sub FromIsCopiedToTo_OnlyWithCopyFlag1_AndNotWhenAKeyIsClicked()
        ' Only the class row is replaced, so the department box keeps its own row. Typing 10 there
        ' and pressing Tab leaves its To at 9999.
        Definition("Xmlクラス", Rows.クラス)
        Using ui As Ui = Ui.Main()
            ui.Enter("txt部門F", "10")
            ui.Key(Keys.Tab)
            Assert.Equal("9999", ui.Text("txt部門T"))
            ui.Enter("txtクラスF", "6")
            ' Clicking the F11 key as a button leaves the class To at 9999. After F3, the same
            ' typing followed by Tab copies 5 into it.
            ui.Click(11)
            Assert.Equal("9999", ui.Text("txtクラスT"))
            ui.Key(Keys.F3)
            ui.Enter("txtクラスF", "5")
            ui.Key(Keys.Tab)
            Assert.Equal("5", ui.Text("txtクラスT"))
        End Using
    End Sub

    <Fact>
    Public Sub ClassColourSizeAndPartNumberShowTheirNames()
        ' The colour, size and part-number rows are switched on here, as well as class.
        Definition("Xmlクラス", Rows.クラス, "xmlカラー番号", Rows.カラー番号, "xmlサイズ番号", Rows.サイズ番号, "xml品番", Rows.品番)
        Using ui As Ui = Ui.Main()
            ' The order of pairs matters: the maker box is set to 200 before the part number.
            ' HINBAN A-1 has rows for makers 100 and 200, so the name shown is maker 200's シャツA,
            ' not キャンディ.
            For Each pair As String() In {({"txtクラスF", "6", "lblクラスF", "一般"}), ({"txtカラーF", "2", "lblカラーF", "青"}),
                                          ({"txtサイズF", "2", "lblサイズF", "M"}), ({"txtメーカーF", "200", "lblメーカーF", "いとう衣料"}),
                                          ({"txt品番F", "A-1", "lbl品番F", "シャツA"})}
                ui.Enter(pair(0), pair(1))
                ui.Key(Keys.Tab)
                Assert.Equal(pair(3), ui.Text(pair(2)))
            Next
        End Using
    End Sub
End Class

Public Class DefinitionTests
    Inherits ScreenTest

    ''' <summary>
    ''' Each head-panel control's name, bounds, visibility and text are sorted, so the comparison
    ''' doesn't depend on the order the controls were added in.
    ''' </summary>
    Private Shared Function Layout(ByVal ui As Ui) As String()
        Return ui.Read(Function() ui.Find(Of Control)("pnlHead").Controls.Cast(Of Control)().
                           Select(Function(c) c.Name & c.Bounds.ToString() & c.Visible & c.Text).OrderBy(Function(s) s).ToArray())
    End Function

    <Fact>
    Public Sub AMissingFile_IsWrittenWithTheDefaults_AndReadBackTheSame()
        Dim strFile As String = Path.Combine(Db.IniFolder, "SYOHN_GET.xml")
        Dim strFirst() As String
        Using ui As Ui = Ui.Main()
            strFirst = Layout(ui)
        End Using
        Dim bytWritten() As Byte = File.ReadAllBytes(strFile)
        Using ui As Ui = Ui.Main()
            Assert.Equal(strFirst, Layout(ui))
        End Using
        Assert.Equal(bytWritten, File.ReadAllBytes(strFile))
    End Sub

    <Fact>
    Public Sub ARowsByteLimit_BoundsItsBox()
        ' The name row's byte limit here is 10. In Shift_JIS each of りんごジュース's seven full-width
        ' characters takes 2 bytes, so only five fit: りんごジュ.
        Definition("Xml商品名", "Dummy,商品名 :,0001,008,0012,0107,0006,0001,0000,00000,0000, ,000000000,0,0,10,00000001,商品名を設定してください。, ,")
        Using ui As Ui = Ui.Main()
            ui.Enter("txt商品名", "りんごジュース")
            Assert.Equal("りんごジュ", ui.Text("txt商品名"))
        End Using
    End Sub

    <Fact>
    Public Sub ACustomFile_MovesHidesAndShowsRowsAndColumns()
        ' The store row moves its box to a Top of 100, and the supplier row's flag hides its box.
        ' The column rows turn the department code column on and the supplier name column off, as
        ' the header list below shows.
        Definition("Xml店舗", "Dummy,店舗*:,0001,001,0012,0100,0001,0001,0003,00000,0000, ,000000001,0,99999,5,00000000,店舗を設定してください。, ,",
                   "xml仕入先", "Dummy,仕入*:,0000,009,0012,0062,0004,0001,0008,00000,0000, ,000000001,0,999999,6,00000000,仕入先を設定してください。, ,",
                   "Xmlクラス", Rows.クラス,
                   "xml部門コード", "Dummy,部門*,BUMCODE,0001,0003,00070,,,, ",
                   "xml仕入名前", "Dummy,仕入名称*,SIINAME,0000,0010,00090,,,, ")
        Using ui As Ui = Ui.Main()
            Assert.Equal(100, ui.Read(Function() ui.Find(Of Control)("txt店舗F").Top))
            Assert.False(ui.Read(Function() ui.Find(Of Control)("txt仕入F").Visible))
            Assert.True(ui.Read(Function() ui.Find(Of Control)("txtクラスF").Visible))
            Assert.Equal({"商品*", "商品名称*", "部門*", "部門名称*", "ﾒｰｶｰ名称*", "棚番*", "原価(-)*", "売価(+)*"},
                         ui.Read(Function() ui.Find(Of DataGridView)("dgvDisplay").Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText).ToArray()))
        End Using
    End Sub
End Class

Public Class CallerTests
    Inherits ScreenTest

    <Fact>
    Public Sub SearchItems_WhereSetsTheStartValues_UserSet1TheWholeRow()
        ' Item 2 keeps its row and only takes start values; item 4 is replaced whole as a user
        ' row.
        Dim objCommDB As clsCommDB.mclsCommDB = Borrowed()
        Dim items(15) As mFrmSYOHN_Get.検索_Data
        items(2).gintSet = Get_Form.WHERE
        items(2).mlngInitFrom = 10
        items(2).mlngInitTo = 11
        With items(4)
            .gintSet = Get_Form.USER_SET1
            .mstrName = "分類X:" : .mintFlag = 1 : .mintPosX = 12 : .mintPosY = 122 : .mintIndex = 7 : .mintTabStop = 1 : .mintHome = 23
            .mintToTxtFlag = 1 : .mlngInitFrom = 6 : .mlngInitTo = 6 : .mintNnsMaxByte = 4 : .mstrMemo1 = "分類X" : .mstrMemo2 = ""
        End With
        Using ui As Ui = Ui.Caller(Sub(f)
                                       f.CommDB = objCommDB
                                       f.intInkaisya = 1
                                       f.In検索項目 = items
                                   End Sub)
            Assert.True(ui.Read(Function() ui.Find(Of Control)("txt部門F").Visible))
            Assert.Equal("10", ui.Text("txt部門F"))
            Assert.Equal("11", ui.Text("txt部門T"))
            Assert.Equal("分類X:", ui.Text("lblクラス"))
            Assert.Equal("6", ui.Text("txtクラスF"))
            ui.Key(Keys.F11)
            ' The department range 10 to 11 and the class range 6 to 6 leave one product. ジョン's is
            ' department 11 and class 6. りんごジュース and みかん are class 5, and 紳士シャツ is department 20.
            Assert.Equal({"4500000000002"}, ui.Jans())
        End Using
    End Sub

    <Fact>
    Public Sub DisplayItems_WhereChangesTheColumns()
        Dim objCommDB As clsCommDB.mclsCommDB = Borrowed()
        Dim columns(28) As mFrmSYOHN_Get.表示_Data
        columns(1) = New mFrmSYOHN_Get.表示_Data With {.gintSet = Get_Form.WHERE, .mstrText = "JAN", .mstrData = "JANCODE", .mintFlag = 1, .mintPos = 1, .mintWidth = 120}
        ' A flag of 0 on the department name column drops it. Column 1 shows its new header, JAN.
        columns(4) = New mFrmSYOHN_Get.表示_Data With {.gintSet = Get_Form.WHERE, .mstrText = "部門", .mstrData = "BUMNAME", .mintFlag = 0, .mintPos = 4, .mintWidth = 90}
        Using ui As Ui = Ui.Caller(Sub(f)
                                       f.CommDB = objCommDB
                                       f.intInkaisya = 1
                                       f.In表示項目 = columns
                                   End Sub)
            Assert.Equal({"JAN", "商品名称*", "ﾒｰｶｰ名称*", "仕入名称*", "棚番*", "原価(-)*", "売価(+)*"},
                         ui.Read(Function() ui.Find(Of DataGridView)("dgvDisplay").Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText).ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub ALentConnectionStaysOpen_OneTheScreenOpenedIsClosed()
        Dim objLent As clsCommDB.mclsCommDB = Borrowed()
        Using ui As Ui = Ui.Caller(Sub(f) f.CommDB = objLent)
            ui.Key(Keys.F1)
            Assert.True(ui.Ended())
        End Using
        ' A session the caller opened stays open once the screen ends.
        Assert.Equal(ConnectionState.Open, objLent.mcnnMate.State)
        ' This session is never opened by the test. The screen opens it, as checked while it runs,
        ' and closes it when it ends.
        Dim objClosed As New clsCommDB.mclsCommDB
        Using ui As Ui = Ui.Caller(Sub(f) f.CommDB = objClosed)
            Assert.Equal(ConnectionState.Open, objClosed.mcnnMate.State)
            ui.Key(Keys.F1)
            Assert.True(ui.Ended())
        End Using
        Assert.Equal(ConnectionState.Closed, objClosed.mcnnMate.State)
    End Sub
End Class

Public Class SettingsTests
    Inherits ScreenTest

    <Fact>
    Public Sub TheSupplierAndColourSwitches_SortTheirOwnListsOnly()
        ' Sub 105 puts suppliers in name order, おおさか before とうきょう. Sub 110 leaves the class list
        ' in code order, 特選 (5) before 一般 (6).
        Db.Setting(105, 1)
        Db.Setting(110, 1)
        Using ui As Ui = Ui.Main()
            Assert.Equal({"おおさか商事", "とうきょう問屋"}, ui.Names("cbo仕入F"))
            Assert.Equal({"特選", "一般"}, ui.Names("cboクラスF"))
        End Using
    End Sub

    <Fact>
    Public Sub Switch26_StartsWithASearch()
        Db.Setting(26, 1)
        Using ui As Ui = Ui.Main()
            ' Switch 26 alone makes the screen list all four JANs without a key being pressed.
            Assert.Equal(4, ui.Jans().Length)
        End Using
    End Sub

    <Fact>
    Public Sub AFixedStore_IsReadOnlyWithItsName_AndLimitsTheSearch()
        ' Only store 2's rows are searched: みかん, and JAN 4901234567890 under store 2's own name
        ' りんごジュース2.
        Db.CommDB("Xml処理店舗", "2")
        Using ui As Ui = Ui.Main()
            Assert.True(ui.Read(Function() ui.Find(Of TextBox)("txt店舗F").ReadOnly))
            Assert.Equal("2", ui.Text("txt店舗F"))
            Assert.Equal("あおば店", ui.Text("lbl店舗F"))
            Assert.False(ui.Read(Function() ui.Find(Of Control)("txt店舗T").Visible))
            ui.Key(Keys.F11)
            Assert.Equal({"4900000000001|みかん", "4901234567890|りんごジュース2"}, ui.Rows(ui.Find(Of DataGridView)("dgvDisplay")).Select(Function(r) String.Join("|", r.Split("|"c).Take(2))).ToArray())
        End Using
    End Sub
End Class

Public Class MasterDialogTests
    Inherits ScreenTest

    <Fact>
    Public Sub Home_ListsTheMasterOfEachBox_EscChangesNothing()
        ' Each box in turn opens its master with Home, and Escape must close the list without
        ' touching the box, which stays at 0.
        Definition("Xmlクラス", Rows.クラス, "xmlカラー番号", Rows.カラー番号, "xmlサイズ番号", Rows.サイズ番号)
        Using ui As Ui = Ui.Main()
            For Each pair As Tuple(Of String, String()) In {Tuple.Create("txt部門F", {"10|青果", "11|鮮魚", "20|紳士服"}),
                                                            Tuple.Create("txtメーカーF", {"100|やまだ製菓", "200|いとう衣料"}),
                                                            Tuple.Create("txt仕入F", {"7000|とうきょう問屋", "8000|おおさか商事"}),
                                                            Tuple.Create("txtクラスF", {"5|特選", "6|一般"}),
                                                            Tuple.Create("txtカラーF", {"1|赤", "2|青"}), Tuple.Create("txtサイズF", {"1|S", "2|M"})}
                ui.Focus(pair.Item1)
                ui.Key(Keys.Home)
                Assert.Equal(pair.Item2, ui.Listed())
                ui.Key(Keys.Escape)
                Assert.Equal("0", ui.Text(pair.Item1))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub PartNumbers_AreNarrowedToTheMakerInTheMakerBox()
        Definition("xml品番", Rows.品番)
        Using ui As Ui = Ui.Main()
            ui.Focus("txt品番F")
            ui.Key(Keys.Home)
            ' With no maker set, all three HINBAN rows come back. Two share the code A-1, and
            ' their order isn't fixed, so the list is sorted before comparing.
            Assert.Equal({"A-1|キャンディ", "A-1|シャツA", "B-9|シャツ"}, ui.Listed().OrderBy(Function(s) s).ToArray())
            ui.Key(Keys.Escape)
            ui.Enter("txtメーカーF", "100")
            ui.Focus("txt品番F")
            ui.Key(Keys.Home)
            ' Maker 100 narrows the list to its one part number. Enter fills the code, the name
            ' and the To box.
            Assert.Equal({"A-1|キャンディ"}, ui.Listed())
            ui.Key(Keys.Enter)
            Assert.Equal("A-1", ui.Text("txt品番F"))
            Assert.Equal("キャンディ", ui.Text("lbl品番F"))
            Assert.Equal("A-1", ui.Text("txt品番T"))
            ui.Key(Keys.F11)
            ' The search finds HINBAN A-1 with maker 100, which is ジョン's and りんごジュース. The latter
            ' is listed once, though it is in two stores.
            Assert.Equal({"4500000000002", "4901234567890"}, ui.Jans())
        End Using
    End Sub

    <Fact>
    Public Sub TheStoreSortSwitch_ListsTheStoreDialogByName()
        Db.Setting(101, 1)
        Using ui As Ui = Ui.Main()
            ui.Focus("txt店舗F")
            ui.Key(Keys.Home)
            ' With sub 101 on, the dialog is in name order, so the codes come out as 2, 3, 1.
            Assert.Equal({"2|あおば店", "3|かえで店", "1|さくら店"}, ui.Listed())
        End Using
    End Sub
End Class
