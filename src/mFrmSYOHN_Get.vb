' Sets up a Windows Forms form that the startup routine runs as the application's main window,
' along with its constants, fields and lookup loaders. Each search item has an item number, and
' its From and To input tags are that number times ten and times ten plus one, so a tag can always
' be mapped back to its item. The subGet…NM routines set up shared code-and-name tables (CD as an
' integer key, NM as text) once each, on first use. Each one sets a company value on a shared
' data-access object and passes it the table. SubTAG_NO_To_Master turns a tag into an item number,
' reads that item's mintHome from gudt項目Data and hands the tag on to subHome_Key_Down.
Option Explicit On
Imports System.Xml.Serialization
Imports System.Text
Imports clsMAKER
Imports clsCLASS
Imports clsSNAME
Imports clsSIIRE
Imports clsHINBAN
Imports NnsTextBox.NnsTextBox
Imports frmSYOHN_get.ModSYOHN_Get_Main
Imports frmSYOHN_get.ModSYOHN_Get_MainSQL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form
#Region "宣言"
    '　定数 
    '
    ' Fキー用定数

    Private Const F終了 As Integer = 1
    Private Const F中止 As Integer = 3
    Private Const F全選択 As Integer = 5
    Private Const F全解除 As Integer = 6
    ''' <summary>
    ''' F全対外 is 8 and F全対象 is 7, the reverse of their declaration order, so code that tests these
    ''' keys must use the constants, not assume ascending values.
    ''' </summary>
    Private Const F全対外 As Integer = 8
    Private Const F全対象 As Integer = 7
    Private Const F検索 As Integer = 11
    Private Const F選択 As Integer = 12

    ''' <summary>
    ''' Held as a fixed literal and not derived from the class name, so renaming mFrmSYOHN_Get
    ''' leaves this identifier unchanged.
    ''' </summary>
    Private Const mstrPGMID As String = "FrmSYOHN_GET"

	' GridView列番号用定数

    Private Const C_タイトル As Integer = 0
    ''' <summary>
    ''' Item numbers run from 1 to 14, with C_レポート at 15 and C_タイトル at 0 before them. The group
    ''' number that SubTAG_NO_To_Master derives from a tag is one of these numbers, so they double
    ''' as indexes into gudt項目Data.
    ''' </summary>
    Private Const C_店舗 As Integer = 1
	Private Const C_部門 As Integer = 2
	Private Const C_メーカー As Integer = 3
    Private Const C_クラス As Integer = 4
    Private Const C_登録日付 As Integer = 5
    Private Const C_棚番号 As Integer = 6
    Private Const C_商品名 As Integer = 7
    Private Const C_商品番号 As Integer = 8
    Private Const C_仕入先 As Integer = 9
    Private Const C_カラー番号 As Integer = 10
    Private Const C_サイズ番号 As Integer = 11
    Private Const C_カラー名称 As Integer = 12
    Private Const C_サイズ名称 As Integer = 13
    Private Const C_品番 As Integer = 14

    ''' <summary>
    ''' Each From tag is the item number times 10; for example, C_メーカー 3 gives C_メーカーF 30. A new
    ''' item must follow this rule, or Int(tag / 10) will no longer lead back to it.
    ''' </summary>
    Private Const C_店舗F As Integer = 10
    Private Const C_部門F As Integer = 20
    Private Const C_メーカーF As Integer = 30
    Private Const C_クラスF As Integer = 40
    Private Const C_登録日付F As Integer = 50
    Private Const C_棚番号F As Integer = 60
    Private Const C_商品名F As Integer = 70
    Private Const C_商品番号F As Integer = 80
    Private Const C_仕入先F As Integer = 90
    Private Const C_カラー番号F As Integer = 100
    Private Const C_サイズ番号F As Integer = 110
    Private Const C_カラー名称F As Integer = 120
    Private Const C_サイズ名称F As Integer = 130
    Private Const C_品番F As Integer = 140

    ''' <summary>
    ''' Each To tag is its From tag plus 1; for example, C_品番T 141 = 14 * 10 + 1. Dividing by 10 and
    ''' truncating still gives 14, so both boxes of one item resolve to the same group.
    ''' </summary>
    Private Const C_店舗T As Integer = 11
    Private Const C_部門T As Integer = 21
    Private Const C_メーカーT As Integer = 31
    Private Const C_クラスT As Integer = 41
    Private Const C_登録日付T As Integer = 51
    Private Const C_棚番号T As Integer = 61
    Private Const C_商品名T As Integer = 71
    Private Const C_商品番号T As Integer = 81
    Private Const C_仕入先T As Integer = 91
    Private Const C_カラー番号T As Integer = 101
    Private Const C_サイズ番号T As Integer = 111
    Private Const C_カラー名称T As Integer = 121
    Private Const C_サイズ名称T As Integer = 131
    Private Const C_品番T As Integer = 141

    ''' <summary>
    ''' The report item keeps the same pattern outside the main block: item 15, From tag 150, To tag
    ''' 151.
    ''' </summary>
    Private Const C_レポート As Integer = 15
    Private Const C_レポートF As Integer = 150
    Private Const C_レポートT As Integer = 151

	' チェックボックス用定数

    Private Const C_検索方法 As Integer = 1

    Private Const C_有効 As Integer = 1
    Private Const C_無効 As Integer = 0

    ''' <summary>
    ''' A separate numbering from the grid item constants, with a code and a name entry per item
    ''' running from 1 to 28. The values overlap with C_店舗 through C_品番, so the two sets must not be
    ''' mixed.
    ''' </summary>
    Private Const C_商品コード As Integer = 1
    Private Const C_商品名前 As Integer = 2
    Private Const C_部門コード As Integer = 3
    Private Const C_部門名前 As Integer = 4
    Private Const C_メーカーコード As Integer = 5
    Private Const C_メーカー名前 As Integer = 6
    Private Const C_クラスコード As Integer = 7
    Private Const C_クラス名前 As Integer = 8
    Private Const C_仕入コード As Integer = 9
    Private Const C_仕入名前 As Integer = 10
    Private Const C_品番コード As Integer = 11
    Private Const C_品番名前 As Integer = 12
    Private Const C_カラーコード As Integer = 13
    Private Const C_カラー名前 As Integer = 14
    Private Const C_サイズコード As Integer = 15
    Private Const C_サイズ名前 As Integer = 16
    Private Const C_登録日 As Integer = 17
    Private Const C_棚番コード As Integer = 18
    Private Const C_仕入税 As Integer = 19
    Private Const C_売上税 As Integer = 20
    Private Const C_ＭＩＸ As Integer = 21
    Private Const C_原価込み As Integer = 22
    Private Const C_原価抜き As Integer = 23
    Private Const C_売価込み As Integer = 24
    Private Const C_売価抜き As Integer = 25
    Private Const C_カラー As Integer = 26
    Private Const C_サイズ As Integer = 27
    Private Const C_レポートコード As Integer = 28

    ' 画面レイアウト用定数
    Private Const C_Left_FrTx As Integer = 120
    ''' <summary>
    ''' Within the From side, C_Left_FrCm sits 92 to the right of C_Left_FrTx (212 - 120) and
    ''' C_Left_FrNm a further 20 (232 - 212).
    ''' </summary>
    Private Const C_Left_FrCm As Integer = 212
    Private Const C_Left_FrNm As Integer = 232
    Private Const C_Left_Kara As Integer = 408
    ''' <summary>
    ''' The To-side positions are the From-side ones shifted right by 308: 428 - 120, 520 - 212 and
    ''' 540 - 232 all give 308. Moving one side therefore means moving the other to keep the rows
    ''' aligned.
    ''' </summary>
    Private Const C_Left_ToTx As Integer = 428
    Private Const C_Left_ToCm As Integer = 520
    Private Const C_Left_ToNm As Integer = 540
    Private Const C_Left_Made As Integer = 713
#End Region
#Region "変数"
    Private mblnMultiSelect As Boolean
    Private mbln初期表示 As Boolean
    Private mblnTaxMode As Boolean
    Private mintSyohnTenpoLock As Integer
    ''' <summary>
    ''' Public, so code outside this class can read, replace or resize these arrays. They stay
    ''' Nothing until something assigns them.
    ''' </summary>
    Public 検索項目Data() As 検索_Data
    Public 表示項目Data() As 表示_Data
    Private mTxtBox As NnsTextBox.NnsTextBox

    ' 画面レイアウト保存用
    Private intSaveColorLeft As Integer
    Private intSaveColorWidth As Integer
    Private intSaveClassLeft As Integer
    Private intSaveClassWidth As Integer
    Private intSaveSizeLeft As Integer
    Private intSaveSizeWidth As Integer
    Private intSaveMakerLeft As Integer
    Private intSaveMakerWidth As Integer
    Private intSaveTenpoLeft As Integer
    Private intSaveTenpoWidth As Integer
    Private intStartLine As Integer
    Private intEndLine As Integer
    Private intSaveBumonLeft As Integer
    Private intSaveBumonWidth As Integer
    Private intSavesiireLeft As Integer
    Private intSavesiireWidth As Integer

    ' SQL
    Private mstrSQL As String
    ''' <summary>
    ''' The SQL text is kept as separate main, WHERE and ORDER parts in form fields, so each part
    ''' persists between calls until it is overwritten.
    ''' </summary>
    Private mstrSQL_Main As String
    Private mstrSQL_Where As String
    Private mstrSQL_Order As String
    Private mDBTable As System.Data.DataTable

    '検索条件
    Private mintBumon_From As Integer                               ' 開始コード
    Private mintBumon_To As Integer                                 ' 終了コード
    '検索条件
    Private mintMaker_From As Integer                               ' 開始コード
    Private mintMaker_To As Integer                                 ' 終了コード
    '検索条件
    Private mintClass_From As Integer                               ' 開始コード
    Private mintClass_To As Integer                                 ' 終了コード
    '検索条件(仕入日付)
    Private mintDate_From As Integer                                ' 開始コード
    Private mintDate_To As Integer                                  ' 終了コード

    Private mintTana_From As Integer                                ' 開始コード
    Private mintTana_To As Integer                                  ' 終了コード

	' FKEY、対象画面コントロール、WHERE文、メッセージ、COMMANDボタン、INTERFACE
    Private Fkey() As Boolean                                       ' FKEY制御用変数
    Public mblnOutFlag As Boolean                                        ' 処理結果返却用（TRUE:正常終了、FALSE:異常終了）
    Private mconCONTROL As Control                                  ' フォーカス制御用変数
    Private mintSysDate As Integer                                  ' システム日付

    Private mstrBumon As String
    Private mstrMaker As String
    Private mstrClass As String
    Private mstrBumonNm As String
    Private mstrMakerNm As String
    Private mstrClassNm As String
    Private mblnChk_Cancel As Boolean
    Private mintgdvDisplayHight As Integer
    Private mintMax_項目 As Integer
#End Region
#Region "画面定義XMLのオブジェクトを生成"
    Private mstr画面定義_File As String
    Private mstrXml画面定義_File As String
    Private Shift_JIS As Encoding
    Private mXml画面定義 As XmlData
    Private serializer As XmlSerializer
#End Region
    ' ボタンのイベントをセットするために配列に入れる
    Private cntTextBox() As TextBox

#Region "コントロール"
    Private components As System.ComponentModel.IContainer
    Friend WithEvents cbo仕入F As System.Windows.Forms.ComboBox
    Friend WithEvents lbl仕入T As System.Windows.Forms.Label
    Friend WithEvents txt仕入T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl仕入F As System.Windows.Forms.Label
    Friend WithEvents txt仕入F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl仕入から As System.Windows.Forms.Label
    Friend WithEvents lbl仕入 As System.Windows.Forms.Label
    Friend WithEvents cboカラーT As System.Windows.Forms.ComboBox
    Friend WithEvents cboカラーF As System.Windows.Forms.ComboBox
    Friend WithEvents lblカラーT As System.Windows.Forms.Label
    Friend WithEvents txtカラーT As NnsTextBox.NnsTextBox
    Friend WithEvents lblカラーF As System.Windows.Forms.Label
    Friend WithEvents txtカラーF As NnsTextBox.NnsTextBox
    Friend WithEvents lblカラー As System.Windows.Forms.Label
    Friend WithEvents lblカラーから As System.Windows.Forms.Label
    Friend WithEvents cboサイズT As System.Windows.Forms.ComboBox
    Friend WithEvents cboサイズF As System.Windows.Forms.ComboBox
    Friend WithEvents lblサイズT As System.Windows.Forms.Label
    Friend WithEvents txtサイズT As NnsTextBox.NnsTextBox
    Friend WithEvents lblサイズF As System.Windows.Forms.Label
    Friend WithEvents txtサイズF As NnsTextBox.NnsTextBox
    Friend WithEvents lblサイズ As System.Windows.Forms.Label
    Friend WithEvents lblサイズから As System.Windows.Forms.Label
    Friend WithEvents lbl品番T As System.Windows.Forms.Label
    Friend WithEvents txt品番T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl品番F As System.Windows.Forms.Label
    Friend WithEvents txt品番F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl品番 As System.Windows.Forms.Label
    Friend WithEvents lbl品番から As System.Windows.Forms.Label
    Friend WithEvents txtカラー名T As NnsTextBox.NnsTextBox
    Friend WithEvents txtカラー名F As NnsTextBox.NnsTextBox
    Friend WithEvents lblカラー名 As System.Windows.Forms.Label
    Friend WithEvents lblカラー名から As System.Windows.Forms.Label
    Friend WithEvents txtサイズ名T As NnsTextBox.NnsTextBox
    Friend WithEvents txtサイズ名F As NnsTextBox.NnsTextBox
    Friend WithEvents lblサイズ名 As System.Windows.Forms.Label
    Friend WithEvents lblサイズ名から As System.Windows.Forms.Label
    Friend WithEvents cbo店舗T As System.Windows.Forms.ComboBox
    Friend WithEvents lbl店舗T As System.Windows.Forms.Label
    Friend WithEvents txt店舗T As NnsTextBox.NnsTextBox
    Friend WithEvents lbl店舗から As System.Windows.Forms.Label
    Friend WithEvents txtレポートT As NnsTextBox.NnsTextBox
    Friend WithEvents txtレポートF As NnsTextBox.NnsTextBox
    Friend WithEvents lblレポートから As System.Windows.Forms.Label
    Friend WithEvents lblレポート As System.Windows.Forms.Label
#End Region

#Region "Main処理"
    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for its controls, dialogs
    ''' and clipboard.
    ''' </summary>
    <STAThread()>
    Public Shared Sub Main()

        ' My.Forms creates the default instance on first access. Application.Run shows it and
        ' returns only after that form closes, which ends the program.
        Application.Run(My.Forms.mFrmSYOHN_Get)

    End Sub
#End Region
    '************************************************************************************************
    '　機能：　テーブル設計書番　T000130 をサーチし、店舗CD、名称 を使用 
    '　引数：　
    '　戻値：　
    '************************************************************************************************
    Public Sub subGetTenpoNM()
        ' Loads gdtbTenpo at most once. A column count of zero marks a table not yet set up, so a
        ' second call finds CD and NM present and returns without querying again.
        Dim pudcKEY(0) As DataColumn

        With gdtbTenpo
            If .Columns.Count = 0 Then
                ' The CD column must exist before it can be assigned as the primary key. The key
                ' lets rows be found by code and allows each code only once.
                pudcKEY(0) = .Columns.Add("CD", GetType(Integer))
                .PrimaryKey = pudcKEY

                .Columns.Add("NM", GetType(String))

                ' gobjTENPO is shared, so setting mintKAISYA here also changes it for every other
                ' user of that object.
                Dim pobjTENPO As clsTENPO.mclsTENPO = gobjTENPO
                With pobjTENPO
                    .mintKAISYA = gintIni会社
                    ' The table is passed to the fetch only after its columns and key are in
                    ' place, and after the company value is set.
                    Call .fncSQL_DataTable_Index_Get(gdtbTenpo)
                End With
                ' Clearing the local reference leaves the shared gobjTENPO untouched; the global
                ' still points to the same object.
                pobjTENPO = Nothing

            End If
        End With

    End Sub

    ''' <summary>
    ''' Follows the same one-time pattern as subGetTenpoNM for gdtbBumon and the shared gobjBUMON,
    ''' but is Private, so only this class can trigger it.
    ''' </summary>
    Private Sub subGetBumonNM()
        '  変数部品コード用テーブル
        Dim pudcKEY(0) As DataColumn

        '  部品コード用テーブルへの情報項目のセット
        With gdtbBumon
        'はじめに最新データを取得
            If .Columns.Count = 0 Then
                pudcKEY(0) = .Columns.Add("CD", GetType(Integer))
                .PrimaryKey = pudcKEY

                .Columns.Add("NM", GetType(String))

                Dim pobjBumon As clsBUMON.mclsBUMON = gobjBUMON
                With pobjBumon
                    .mintKaisya = gintIni会社
                    Call .fncSQL_DataTable_Index_Get(gdtbBumon)

                End With
                pobjBumon = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Follows the same one-time pattern for gdtbMaker through the shared gobjMAKER.
    ''' </summary>
    Private Sub subGetMakerNM()
        '  変数部品コード用テーブル
        Dim pudcKEY(0) As DataColumn

        '  部品コード用テーブルへの情報項目のセット
        With gdtbMaker
            'はじめに最新データを取得
            If .Columns.Count = 0 Then
                pudcKEY(0) = .Columns.Add("CD", GetType(Integer))
                .PrimaryKey = pudcKEY

                .Columns.Add("NM", GetType(String))

                Dim pobjMaker As clsMAKER.mclsMAKER = gobjMAKER
                With pobjMaker
                    .mintKaisya = gintIni会社
                    Call .fncSQL_DataTable_Index_Get(gdtbMaker)

                End With
                pobjMaker = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Follows the same one-time pattern for gdtbClass through the shared gobjCLASS.
    ''' </summary>
    Private Sub subGetClassNM()
        '  変数部品コード用テーブル
        Dim pudcKEY(0) As DataColumn

        '  部品コード用テーブルへの情報項目のセット
        With gdtbClass
            'はじめに最新データを取得
            If .Columns.Count = 0 Then
                pudcKEY(0) = .Columns.Add("CD", GetType(Integer))
                .PrimaryKey = pudcKEY

                .Columns.Add("NM", GetType(String))

                Dim pobjClass As clsCLASS.mclsCLASS = gobjCLASS
                With pobjClass
                    .mintKaisya = gintIni会社
                    Call .fncSQL_DataTable_Index_Get(gdtbClass)

                End With
                pobjClass = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Follows the same one-time pattern for gdtbSiire through the shared gobjSiire.
    ''' </summary>
    Private Sub subGetSiireNM()
        '  変数部品コード用テーブル
        Dim pudcKEY(0) As DataColumn

        '  部品コード用テーブルへの情報項目のセット
        With gdtbSiire
            'はじめに最新データを取得
            If .Columns.Count = 0 Then

                pudcKEY(0) = .Columns.Add("CD", GetType(Integer))
                .PrimaryKey = pudcKEY

                .Columns.Add("NM", GetType(String))

                Dim pobjSiire As clsSIIRE.mclsSIIRE = gobjSiire
                With pobjSiire
                    .mintKAISYA = gintIni会社
                    Call .fncSQL_DataTable_Index_Get(gdtbSiire)

                End With
                pobjSiire = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Color names are loaded through the shared gobjSNAME with mintMain set to 8. They come from
    ''' fncSNAME_DataTable_Get_NM rather than the index fetch used by the other loaders.
    ''' </summary>
    Private Sub subGetcolorNM()
        '  変数部品コード用テーブル
        Dim pudcKEY(0) As DataColumn

        '  部品コード用テーブルへの情報項目のセット
        With gdtbColor
            'はじめに最新データを取得
            If .Columns.Count = 0 Then
                pudcKEY(0) = .Columns.Add("CD", GetType(Integer))
                .PrimaryKey = pudcKEY

                .Columns.Add("NM", GetType(String))

                Dim pobjsname As clsSNAME.mclsSNAME = gobjSNAME

                With pobjsname
                    .mintKaisya = gintIni会社
                    ' mintMain must be set on every call, because subGetSizeNM sets the same
                    ' object's mintMain to 6, and whichever ran last leaves its value behind.
                    .mintMain = 8
                    Call .fncSNAME_DataTable_Get_NM(gdtbColor)

                End With
                pobjsname = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Follows the same pattern as subGetcolorNM for gdtbSize, on the same gobjSNAME object.
    ''' </summary>
    Private Sub subGetSizeNM()
        '  変数部品コード用テーブル
        Dim pudcKEY(0) As DataColumn

        '  部品コード用テーブルへの情報項目のセット
        With gdtbSize
            'はじめに最新データを取得
            If .Columns.Count = 0 Then


                pudcKEY(0) = .Columns.Add("CD", GetType(Integer))
                .PrimaryKey = pudcKEY

                .Columns.Add("NM", GetType(String))

                Dim pobjsname As clsSNAME.mclsSNAME = gobjSNAME

                With pobjsname
                    .mintKaisya = gintIni会社
                    ' Set to 6 before the fetch. Moving this after the call would let the fetch
                    ' use whatever value the object last held, such as the 8 left by
                    ' subGetcolorNM.
                    .mintMain = 6
                    Call .fncSNAME_DataTable_Get_NM(gdtbSize)

                End With
                pobjsname = Nothing
            End If
        End With
    End Sub
    ''' <summary>
    ''' Routes a From or To input tag to its item. The tag's item number selects an entry of
    ''' gudt項目Data, and only entries with a nonzero mintHome pass the original tag on to
    ''' subHome_Key_Down.
    ''' </summary>
    Private Sub SubTAG_NO_To_Master(ByVal intTAG As Integer)

        ' GetTENPO_CD、TAG_NO Master名の場合のボタン押下処理
		Dim intGrid_Col_Sub As Integer  ' ＧＲＩＤ用カラム添え字
		' In VB, / yields a Double and Int truncates it, so the tag's last digit is dropped and
		' only the item number remains.
		Dim intTag_Group As Integer   ' intTagのグループ番号取得

        ' 対象の位置を決定する
        intTag_Group = Int(intTAG / 10)

        ' For tag 31 (C_メーカーT), 31 / 10 = 3.1 and Int gives 3, so entry 3 (C_メーカー) is read; tag 30
        ' reaches the same entry.
        intGrid_Col_Sub = gudt項目Data(intTag_Group).mintHome

        ' When mintHome is zero, the routine does nothing for this tag.
        If intGrid_Col_Sub = 0 Then
        Else
            ' The full tag is passed, not just the group, so subHome_Key_Down still receives the
            ' last digit: 0 for the From box, 1 for the To box.
            Call subHome_Key_Down(intTAG, intGrid_Col_Sub)
        End If
    End Sub

End Class
