' The rules that the search (job 2) rests on: the conditions that the criteria become, and the warning.
Imports frmSYOHN_get

''' <summary>
''' Each test starts the screen as its Sub Main does, types criteria into the boxes, presses F11 to
''' search and checks the JAN codes listed or the message box text.
''' </summary>
Public Class SearchConditionTests
    Inherits ScreenTest

    <Fact>
    Public Sub ARange_NarrowLimitsTheHits_FromAboveToFindsNothing()
        Using ui As Ui = Ui.Main()
            ' Departments 10 through 11 list three JANs. The reversed range 20 to 10 below finds
            ' nothing, so From greater than To is not swapped.
            ui.Enter("txt部門F", "10")
            ui.Enter("txt部門T", "11")
            ui.Key(Keys.F11)
            Assert.Equal({"4500000000002", "4900000000001", "4901234567890"}, ui.Jans())
            ui.Key(Keys.F3)
            ui.Enter("txt部門F", "20")
            ui.Enter("txt部門T", "10")
            ui.Key(Keys.F11)
            Assert.Equal("対象データは見つかりませんでした", ui.Answer())
            ' After the not-found answer, this key sequence must leave the screen open; Ended(1)
            ' waits only one second for the loop to end.
            ui.Key(Keys.F12, Keys.F3, Keys.F12)
            Assert.False(ui.Ended(1))
        End Using
    End Sub

    <Fact>
    Public Sub ASingleFrom_WithTheToSideOff_MatchesOnlyThatCode()
        ' With this definition the To box is hidden. From 11 alone drops 4901234567890, which the
        ' 10–11 range included, so a lone From matches one code rather than opening a range.
        Definition("Xml部門", "Dummy,部門*:,0001,002,0012,0022,0002,0001,0005,00000,0000, ,000000000,0,9999,4,00000000,部門を設定してください。, ,")
        Using ui As Ui = Ui.Main()
            Assert.False(ui.Read(Function() ui.Find(Of Control)("txt部門T").Visible))
            ui.Enter("txt部門F", "11")
            ui.Key(Keys.F11)
            Assert.Equal({"4500000000002", "4900000000001"}, ui.Jans())
        End Using
    End Sub

    <Fact>
    Public Sub TheProductName_ForwardOrPartialMatch_AQuoteIncluded()
        Using ui As Ui = Ui.Main()
            ui.Enter("txt商品名", "ジュース")
            ui.Key(Keys.F11)
            ' The default forward match finds no name starting with ジュース; the partial match below
            ' finds it inside one name.
            Assert.Equal("対象データは見つかりませんでした", ui.Answer())
            ui.Run(Sub() ui.Find(Of RadioButton)("rbn部分一致").PerformClick())
            ui.Key(Keys.F11)
            Assert.Equal({"4901234567890"}, ui.Jans())
            ui.Key(Keys.F3)
            ui.Run(Sub() ui.Find(Of RadioButton)("rbn前方一致").PerformClick())
            ' The apostrophe is typed as part of the criterion and still forward-matches the name
            ' shown as ジョン's.
            ui.Enter("txt商品名", "ジョン'")
            ui.Key(Keys.F11)
            Assert.Equal({"4500000000002"}, ui.Jans())
        End Using
    End Sub

    <Fact>
    Public Sub TheProductNumber_MatchesAnyPartOfTheJan()
        Using ui As Ui = Ui.Main()
            ' 1234 sits in the middle of 4901234567890, so the number is matched anywhere in the
            ' JAN, not only at its start.
            ui.Enter("txt商品番号", "1234")
            ui.Key(Keys.F11)
            Assert.Equal({"4901234567890"}, ui.Jans())
        End Using
    End Sub

    <Fact>
    Public Sub TheDateWithSlashes_AndTheReportRange()
        Definition("Xml登録日付", Rows.登録日付, "xmlレポート", Rows.レポート)
        Using ui As Ui = Ui.Main()
            ui.Enter("txt登録日付F", "2024/01/01")
            ui.Enter("txt登録日付T", "2024/03/31")
            ui.Key(Keys.F11)
            Assert.Equal({"4900000000001", "4901234567890"}, ui.Jans())
            ui.Key(Keys.F3)
            ' These widest date bounds leave only the report range 3–5 to narrow the hits.
            ui.Enter("txt登録日付F", "0000/00/00")
            ui.Enter("txt登録日付T", "9999/99/99")
            ui.Enter("txtレポートF", "3")
            ui.Enter("txtレポートT", "5")
            ui.Key(Keys.F11)
            Assert.Equal({"4901234567890", "4909999999999"}, ui.Jans())
        End Using
    End Sub

    <Fact>
    Public Sub AThousandRowsOrMore_AsksBeforeShowingThem()
        Db.Exec("INSERT INTO SYOHN (KAISYA, TENPO, CD, NM) SELECT 1, 1, seq, 'X' FROM seq_1_to_1000")
        Using ui As Ui = Ui.Main()
            ui.Key(Keys.F11)
            ' Answering No keeps the grid hidden; the second search, answered Yes, shows all rows.
            Assert.Contains("１０００行を超えました。", ui.Answer(DialogResult.No))
            Assert.False(ui.Read(Function() ui.Find(Of DataGridView)("dgvDisplay").Visible))
            ui.Key(Keys.F11)
            ui.Answer(DialogResult.Yes)
            ' The 1004 rows are the 1000 inserted here plus four others.
            Assert.Equal(1004, ui.Read(Function() ui.Find(Of DataGridView)("dgvDisplay").Rows.Count))
        End Using
    End Sub
End Class

''' <summary>The result grid: its columns and formats, and the row that is handed back.</summary>
Public Class GridTests
    Inherits ScreenTest

    <Fact>
    Public Sub TheColumns_FollowTheirPosOrderAndFormats()
        Definition("xml登録日", "Dummy,登録*,SETDATE,0001,0000,00080,,,, ")
        Using ui As Ui = Ui.Main()
            ui.Key(Keys.F11)
            Dim dgv As DataGridView = ui.Find(Of DataGridView)("dgvDisplay")
            ' Headers are read in DisplayIndex order, so this checks the on-screen order rather
            ' than the order the columns were added.
            Assert.Equal({"登録*", "商品*", "商品名称*", "部門名称*", "ﾒｰｶｰ名称*", "仕入名称*", "棚番*", "原価(-)*", "売価(+)*"},
                         ui.Read(Function() dgv.Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText).ToArray()))
            ' The first row shows the date with slashes and both prices with thousands separators.
            Assert.Equal("2024/06/15|4500000000002|ジョン's|鮮魚|やまだ製菓|とうきょう問屋|12|1,000|1,234,567", ui.Rows(dgv)(0))
            Assert.Equal(DataGridViewContentAlignment.MiddleRight, ui.Read(Function() dgv.Columns("JANCODE").DefaultCellStyle.Alignment))
        End Using
    End Sub

    <Fact>
    Public Sub EnterInTheGrid_HandsBackTheCurrentRowsJan()
        Using ui As Ui = Ui.Main()
            ' Two Downs from the first row reach the third row, 4901234567890.
            ui.Key(Keys.F11, Keys.Down, Keys.Down, Keys.Enter)
            Assert.True(ui.Ended())
            Assert.True(ui.Form.blnOutFLAG)
            Assert.Equal(4901234567890, ui.Form.lngOutJAN)
        End Using
    End Sub

    <Fact>
    Public Sub ADoubleClick_HandsBackThatRowsJan()
        Using ui As Ui = Ui.Main()
            ui.Key(Keys.F11)
            ' Row index 3 is zero-based, so the fourth row, 4909999999999, is the one handed back.
            ui.DoubleClick(ui.Find(Of DataGridView)("dgvDisplay"), 3)
            Assert.True(ui.Ended())
            Assert.Equal(4909999999999, ui.Form.lngOutJAN)
        End Using
    End Sub
End Class
