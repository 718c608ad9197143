' Test helper: the stand-in database and the INI files as each test starts them. The masters are
' written once (the screen loads them once a process); products and SNAME 999 settings each test.
Imports System.Data.Common
Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Db
    Public ReadOnly IniFolder As String = Path.Combine(Application.StartupPath, "INI")
    Private ReadOnly strCommDB As String = fncCommDB_Original()
    Private cnn As DbConnection

    ''' <summary>INI\CommDB.xml as built, kept aside on the first run so that a run cut short can't leave a test's change behind.</summary>
    Private Function fncCommDB_Original() As String
        Dim strOriginal As String = Path.Combine(IniFolder, "CommDB.xml.original")
        If Not File.Exists(strOriginal) Then File.Copy(Path.Combine(IniFolder, "CommDB.xml"), strOriginal)
        Return File.ReadAllText(strOriginal)
    End Function

    ''' <summary>A common session opened from the INI files, as the README's calling example opens it.</summary>
    Public Function Opened() As clsCommDB.mclsCommDB
        Dim objCommDB As New clsCommDB.mclsCommDB With {.mstrPATH = Application.StartupPath}
        objCommDB.pfc共通開始(Nothing)
        objCommDB.pfcDBOpen()
        Return objCommDB
    End Function

    Public Sub Exec(ByVal strSQL As String, ByVal ParamArray values() As Object)
        If cnn Is Nothing Then
            cnn = Opened().mcnnMate
            subMasters()
        End If
        Using cmd As New MySqlConnector.MySqlCommand(strSQL, CType(cnn, MySqlConnector.MySqlConnection))
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@P" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Code order differs from name order in every list.</summary>
    Private Sub subMasters()
        For Each strTable As String In {"TENPO", "BUMON", "BUNRUI", "MAKER", "CLASS", "SIIRE", "SNAME", "HINBAN"}
            Exec("DELETE FROM " & strTable)
        Next
        Exec("INSERT INTO TENPO VALUES (1,1,'さくら店'),(1,2,'あおば店'),(1,3,'かえで店'),(2,1,'別会社店')")
        Exec("INSERT INTO BUNRUI VALUES (1,1,'食品'),(1,2,'衣料')")
        Exec("INSERT INTO BUMON VALUES (1,10,'青果',1),(1,11,'鮮魚',1),(1,20,'紳士服',2)")
        Exec("INSERT INTO MAKER VALUES (1,100,'やまだ製菓'),(1,200,'いとう衣料')")
        Exec("INSERT INTO CLASS VALUES (1,5,'特選'),(1,6,'一般')")
        Exec("INSERT INTO SIIRE VALUES (1,7000,'とうきょう問屋'),(1,8000,'おおさか商事')")
        Exec("INSERT INTO SNAME VALUES (1,8,1,'赤',0),(1,8,2,'青',0),(1,6,1,'S',0),(1,6,2,'M',0)")
        Exec("INSERT INTO HINBAN VALUES (1,100,'A-1','キャンディ'),(1,200,'B-9','シャツ'),(1,200,'A-1','シャツA')")
    End Sub

    ''' <summary>Four products: りんごジュース in stores 1 and 2, 紳士シャツ, みかん (maker and supplier without a master row) and ジョン's.</summary>
    Public Sub Reset()
        File.WriteAllText(Path.Combine(IniFolder, "CommDB.xml"), strCommDB)
        File.Delete(Path.Combine(IniFolder, "SYOHN_GET.xml"))
        Exec("DELETE FROM SYOHN")
        Exec("DELETE FROM SNAME WHERE MAIN = 999")
        Product(1, 4901234567890, "りんごジュース", 10, 100, 5, 7000, 1, 0, "A-1", 20240105, 3)
        Product(2, 4901234567890, "りんごジュース2", 10, 100, 5, 7000, 1, 0, "A-1", 20240105, 3)
        Product(1, 4909999999999, "紳士シャツ", 20, 200, 6, 8000, 2, 2, "B-9", 20231201, 5)
        Product(2, 4900000000001, "みかん", 11, 999, 5, 9999, 0, 0, "", 20240301, 0)
        Product(3, 4500000000002, "ジョン's", 11, 100, 6, 7000, 2, 1, "A-1", 20240615, 9)
    End Sub

    Public Sub Product(ByVal intTenpo As Integer, ByVal lngCD As Long, ByVal strNM As String, ByVal intBumon As Integer, ByVal intMaker As Integer,
                       ByVal intClass As Integer, ByVal intSiire As Integer, ByVal intColor As Integer, ByVal intSize As Integer,
                       ByVal strHinban As String, ByVal intDate As Integer, ByVal intRepot As Integer)
        Exec("INSERT INTO SYOHN (KAISYA,TENPO,CD,NM,BUMON,MAKER,CLASS,SIIRE,COLONO,SIZENO,TANABAN,SIRTAX,URITAX,HINBAN,SETDATE,MIX,DKINS,DKIN,UKINS,UKIN,COLOR,SSIZE,REPOT) " &
             "VALUES (1,@P0,@P1,@P2,@P3,@P4,@P5,@P6,@P7,@P8,12,0,1,@P9,@P10,0,1050,1000,1234567,1200000,'赤','M',@P11)",
             intTenpo, lngCD, strNM, intBumon, intMaker, intClass, intSiire, intColor, intSize, strHinban, intDate, intRepot)
    End Sub

    ''' <summary>A program switch in SNAME 999.</summary>
    Public Sub Setting(ByVal intSub As Integer, ByVal decValue As Decimal)
        Exec("INSERT INTO SNAME VALUES (1, 999, @P0, '', @P1)", intSub, decValue)
    End Sub

    ''' <summary>Replaces one setting of INI\CommDB.xml.</summary>
    Public Sub CommDB(ByVal strElement As String, ByVal strValue As String)
        File.WriteAllText(Path.Combine(IniFolder, "CommDB.xml"),
                          Text.RegularExpressions.Regex.Replace(strCommDB, "<" & strElement & ">[^<]*<", "<" & strElement & ">" & strValue & "<"))
    End Sub
End Module

''' <summary>Every test starts from the same database and INI files; a connection lent to the screen is closed after it.</summary>
Public MustInherit Class ScreenTest
    Implements IDisposable
    Private objLent As clsCommDB.mclsCommDB

    Protected Sub New()
        Db.Reset()
    End Sub

    ''' <summary>A calling program's own open session, as the README's example opens it.</summary>
    Protected Function Borrowed() As clsCommDB.mclsCommDB
        objLent = Db.Opened()
        Return objLent
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If objLent IsNot Nothing Then objLent.mcnnMate.Close()
    End Sub
End Class

''' <summary>Rows of INI\SYOHN_GET.xml that the tests switch on, in the definition's own field order.</summary>
Friend Module Rows
    Public Const クラス As String = "Dummy,クラス*:,0001,004,0012,0122,0007,0001,0023,00000,0000, ,000000001,0,9999,4,00000001,クラスを設定してください。, ,"
    Public Const 登録日付 As String = "Dummy,登録日付 :,0001,005,0012,0142,0008,0001,0000,00000,0000, ,000000001,0,99999999,10,00000001,登録日付を設定してください。, ,"
    Public Const レポート As String = "Dummy,レポート :,0001,015,0012,0162,0009,0001,0000,00000,0000, ,000000001,0,9999,4,00000001,レポートを設定してください。, ,"
    Public Const カラー番号 As String = "Dummy,カラー番号*:,0001,010,0012,0182,0010,0001,1308,00000,0000, ,000000001,0,9999,4,00000001,カラー番号を設定してください。, ,"
    Public Const サイズ番号 As String = "Dummy,サイズ番号*:,0001,011,0012,0202,0011,0001,1306,00000,0000, ,000000001,0,9999,4,00000001,サイズ番号を設定してください。, ,"
    Public Const 品番 As String = "Dummy,品番 :,0001,014,0012,0222,0012,0001,0030,00000,0000, ,000000001, ,zzzzzzzzzzzzzzz,15,00000001,品番を設定してください。, ,"

    ''' <summary>Replaces rows of the definition file, which a first start writes with the defaults when it is missing.</summary>
    Public Sub Definition(ByVal ParamArray pairs() As String)
        Dim strFile As String = IO.Path.Combine(Db.IniFolder, "SYOHN_GET.xml")
        If Not IO.File.Exists(strFile) Then
            Using ui As Ui = Ui.Main()
                ui.Key(Keys.F1)
                ui.Ended()
            End Using
        End If
        Dim sjis As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")
        Dim strXml As String = IO.File.ReadAllText(strFile, sjis)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            Dim strElement As String = pairs(i), strValue As String = pairs(i + 1)
            strXml = Text.RegularExpressions.Regex.Replace(strXml, "<" & strElement & ">[^<]*<", Function(m) "<" & strElement & ">" & strValue & "<")
        Next
        IO.File.WriteAllText(strFile, strXml, sjis)
    End Sub
End Module
