Option Explicit On

''' <summary>
''' The search screen's shared state: the common session and data-access objects, the master tables
''' behind the lists, the settings from INI\CommDB.xml and SNAME, the screen definition and the result.
''' </summary>
Public Module ModSYOHN_Get_Main

    ' 共通・データアクセス
    Public gobjCommDB As New clsCommDB.mclsCommDB
    ''' <summary>
    ''' Initialized once from the default session's connection; the CommDB property later replaces
    ''' gobjCommDB and gcnnMate together, so both point to the caller's session.
    ''' </summary>
    Public gcnnMate As System.Data.Common.DbConnection = gobjCommDB.mcnnMate
    Public gobjSYOHN As New clsSYOHN.mclsSYOHN
    Public gobjTENPO As New clsTENPO.mclsTENPO
    Public gobjBUMON As New clsBUMON.mclsBUMON
    Public gobjMAKER As New clsMAKER.mclsMAKER
    Public gobjCLASS As New clsCLASS.mclsCLASS
    Public gobjSNAME As New clsSNAME.mclsSNAME
    Public gobjSiire As New clsSIIRE.mclsSIIRE
    Public gobjHinban As New clsHINBAN.mclsHINBAN
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET

    ' コンボボックス・名称用マスター (CD, NM)
    Public gdtbTenpo As New DataTable
    ''' <summary>
    ''' FncTable_NM_Get looks codes up with Rows.Find, which needs a primary key on CD in these
    ''' tables. gdtbBumon also backs both 部門 combos, whose selected index is used directly as its
    ''' row index.
    ''' </summary>
    Public gdtbBumon As New DataTable
    Public gdtbMaker As New DataTable
    Public gdtbClass As New DataTable
    Public gdtbSiire As New DataTable
    Public gdtbColor As New DataTable
    Public gdtbSize As New DataTable
    ''' <summary>
    ''' Left as Nothing until subgdtbDisplay_New creates it. sub表示項目セット処理 then replaces it with a
    ''' copy sorted by POS.
    ''' </summary>
    Public gdtbDisplay As DataTable

    ' INI\CommDB.xml
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gintIniNewSerch As Integer

    ' 呼出し元・処理状態
    Public gintInKaisya As Integer
    ''' <summary>
    ''' Set only through the intInTENPO property, as gintInKaisya is through intInkaisya.
    ''' </summary>
    Public gintInTENPO As Integer
    Public gstrAPL_PATH As String
    Public gstrVER As String
    Public gblnDBOpen As Boolean
    Public gbln強制終了 As Boolean
    ''' <summary>
    ''' Read back by blnOutFLAG and lngOutJAN at the moment of the call, so a caller reads them
    ''' after ShowDialog returns.
    ''' </summary>
    Public gblnOutFlag As Boolean
    Public glngOutJAN As Long
    Public gHeaderTitle As String
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    ' SNAME 999/101-114: 1 = 名称順
    Public gintDispSort_03 As Integer
    Public gintDispSort_04 As Integer
    Public gintDispSort_05 As Integer
    Public gintDispSort_06 As Integer
    Public gintDispSort_07 As Integer
    Public gintDispSort_08 As Integer
    Public gintDispSort_09 As Integer
    Public gintDispSort_10 As Integer
    Public gintDispSort_14 As Integer
    Public gintDispSort_22 As Integer
    Public gintDispSort_23 As Integer
    Public gintDispSort_1303 As Integer
    Public gintDispSort_1306 As Integer
    Public gintDispSort_1308 As Integer

    ' 画面定義
    Public gudt項目Data(15) As mFrmSYOHN_Get.検索_Data
    ''' <summary>
    ''' Indexes 1 to 28 are used and index 0 is left unused. The parent copy fills only slots 1 to
    ''' C_売価抜き.
    ''' </summary>
    Public gudt表示Data(28) As mFrmSYOHN_Get.表示_Data
    ''' <summary>
    ''' Filled per index by subラジオボタン定義変換処理 from elements 1 to 18 of a split definition.
    ''' </summary>
    Public gudtラジオボタン項目Data(2) As ラジオボタン_Data

    ''' <summary>How a caller's 検索_Data / 表示_Data entry is taken (gintSet); 0 leaves the field as it is.</summary>
    Public Enum Get_Form
        ''' <summary>
        ''' A search item set to WHERE receives only its initial range. This is the only value for
        ''' which a display item is copied.
        ''' </summary>
        WHERE = 1
        ''' <summary>
        ''' A search item set to USER_SET1 also receives its layout and input settings. The display
        ''' copy ignores this value.
        ''' </summary>
        USER_SET1 = 2
    End Enum

    ''' <summary>The search-method group of the screen definition (Xml検索方法).</summary>
    Public Structure ラジオボタン_Data
        ''' <summary>
        ''' A definition without a comma resets only this flag, and every other field keeps its
        ''' earlier value.
        ''' </summary>
        Public mintFlag As Integer
        Public mstrGbxNm As String
        Public mintRbnFlag1 As Integer
        Public mstrSumNm1 As String
        Public mstrRbnNm1 As String
        Public mintRbnFlag2 As Integer
        Public mstrSumNm2 As String
        Public mstrRbnNm2 As String
        Public mintRbnFlag3 As Integer
        Public mstrSumNm3 As String
        Public mstrRbnNm3 As String
        Public mintRbnFlag4 As Integer
        Public mstrSumNm4 As String
        Public mstrRbnNm4 As String
        ''' <summary>
        ''' Read with CInt from elements 15 to 18, so non-numeric text throws.
        ''' </summary>
        Public mintLocationX As Integer
        Public mintLocationY As Integer
        Public mintSizeWidth As Integer
        Public mintSizeHeight As Integer
    End Structure

End Module
