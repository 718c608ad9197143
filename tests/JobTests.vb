' One test a job (shared/PLAN.md), through the screen as the program and its callers start it.
Imports System.IO
Imports frmSYOHN_get

Public Class JobTests
    Inherits ScreenTest

    <Fact>
    Public Sub Start_ShowsTitleListsAndWritesTheDefinition()
        Using ui As Ui = Ui.Main()
            Assert.Equal("商 品 検 索", ui.Text("lblTITLE").TrimEnd())
            Assert.StartsWith("商品検索処理(Ver ", ui.Read(Function() ui.Form.Text))
            Assert.Equal(3, ui.Read(Function() ui.Find(Of ComboBox)("cbo店舗F").Items.Count))
            Assert.Equal(3, ui.Read(Function() ui.Find(Of ComboBox)("cbo部門F").Items.Count))
            Assert.Equal(2, ui.Read(Function() ui.Find(Of ComboBox)("cboメーカーF").Items.Count))
            Assert.Equal(2, ui.Read(Function() ui.Find(Of ComboBox)("cbo仕入F").Items.Count))
            Assert.True(File.Exists(Path.Combine(Db.IniFolder, "SYOHN_GET.xml")))
            ui.Key(Keys.F1)
            Assert.True(ui.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub Start_WithoutTheDatabase_SaysSoAndEnds()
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
            Dim rows() As String = ui.Rows(ui.Find(Of DataGridView)("dgvDisplay"))
            Assert.Equal({"4500000000002|ジョン's|鮮魚|やまだ製菓|とうきょう問屋|12|1,000|1,234,567",
                          "4900000000001|みかん|鮮魚| | |12|1,000|1,234,567",
                          "4901234567890|りんごジュース|青果|やまだ製菓|とうきょう問屋|12|1,000|1,234,567",
                          "4909999999999|紳士シャツ|紳士服|いとう衣料|おおさか商事|12|1,000|1,234,567"}, rows)
        End Using
    End Sub
End Class
