' Runs a product search form: the user sets range conditions, the form runs one query and shows
' the rows, and choosing a row hands one column value back through globals before closing. Load
' opens the shared database connection only when it is closed, hands it to the global master
' objects, copies start-up settings and fourteen display-sort values into globals, and then styles
' the form. Shown wires the condition text boxes and the function-key panel. F11 joins four SQL
' builder results and binds the result table to the grid. F12, Enter on the grid or a double-click
' set gblnOutFlag and glngOutJAN and close the form. The Fkey array mirrors the panel's key flags
' and reaches the panel only through subFkey_Function.
Imports System.Data.OracleClient
Imports System.Text
Imports System.Xml.Serialization

Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets field defaults before InitializeComponent, then overrides two of them after the
    ''' designer controls exist.
    ''' </summary>
    Public Sub New()
        mblnMultiSelect = False
        mbln初期表示 = False
        mblnTaxMode = False
        mconCONTROL = New System.Windows.Forms.Control()
        ' An upper bound of 28 gives slots 0 to 28. Slot 0 stays Nothing, and every loop over the
        ' array starts at 1.
        cntTextBox = New System.Windows.Forms.TextBox(28) {}
        mDBTable = New System.Data.DataTable()
        ' An upper bound of 24 gives slots 0 to 24, so Fkey(i) lines up with the panel's key
        ' numbers 1 to 24.
        Fkey = New Boolean(24) {}
        mstr画面定義_File = "\INI\SYOHN_GET.xml"
        Shift_JIS = System.Text.Encoding.GetEncoding("Shift_JIS")
        mXml画面定義 = Nothing
        serializer = New XmlSerializer(GetType(XmlData))
        mintMax_項目 = 30

        InitializeComponent()
        ' The lists are only picked from. As DropDownList they have no edit box, whose 20-pixel
        ' width makes Mono's ComboBox spin for ever when the form closes after a choice.
        For Each cbo As ComboBox In pnlHead.Controls.OfType(Of ComboBox)()
            cbo.DropDownStyle = ComboBoxStyle.DropDownList
        Next

        ' This replaces the False set at the top. With it True the grid allows several rows to be
        ' selected, and a double-click skips its own close branch.
        mblnMultiSelect = True
        mbln初期表示 = False
    End Sub

    ''' <summary>
    ''' Later steps depend on the order here: connection, hand-out to the master objects, system
    ''' date, settings, sort values, form layout, and last the search-on-open flag.
    ''' </summary>
    Private Sub mfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームロード時処理

        '共通処理開始
        gstrVER = "Ver " + Me.ProductVersion
        ' A connection that is already open is reused and gblnDBOpen stays False. F1 closes the
        ' connection only when gblnDBOpen is True, so a connection opened elsewhere is left open.
        If gcnnMate.State = ConnectionState.Closed Then
            gstrAPL_PATH = Application.StartupPath
            gobjCommDB.mstrPATH = gstrAPL_PATH
            ' When common start-up fails the form closes without setting gbln強制終了. Only the
            ' connection failure below sets that flag.
            If gobjCommDB.pfc共通開始(Nothing) = False Then
                MsgBox("プログラム開始できませんでした。強制終了いたします。")
                Me.Close()
                Exit Sub
            End If
            'DBOPEN
            If gobjCommDB.pfcDBOpen() = False Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                gbln強制終了 = True
                Me.Close()
                Exit Sub
            End If
            ' This is the same connection object that is handed to each master object below, so
            ' all of their queries share it.
            gcnnMate = gobjCommDB.mcnnMate
            gblnDBOpen = True
        Else
            gstrAPL_PATH = gobjCommDB.mstrPATH
            gblnDBOpen = False
        End If

        '前処理
        gobjSYOHN.mcnnMate = gobjCommDB.mcnnMate

        ' These hand-outs must follow the open above. A master object used before this point would
        ' have no connection.
        gobjTENPO.mcnnMate = gobjCommDB.mcnnMate
        gobjBUMON.mcnnMate = gobjCommDB.mcnnMate
        gobjMAKER.mcnnMate = gobjCommDB.mcnnMate
        gobjCLASS.mcnnMate = gobjCommDB.mcnnMate

        gobjSNAME.mcnnMate = gobjCommDB.mcnnMate

        gobjSiire.mcnnMate = gobjCommDB.mcnnMate
        gobjHinban.mcnnMate = gobjCommDB.mcnnMate

        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate

        gobjSYOHN.mobjcommDB = gobjCommDB

        gobjTENPO.mobjcommDB = gobjCommDB
        gobjBUMON.mobjcommDB = gobjCommDB
        gobjMAKER.mobjcommDB = gobjCommDB
        gobjCLASS.mobjcommDB = gobjCommDB

        gobjSNAME.mobjcommDB = gobjCommDB

        gobjSiire.mobjcommDB = gobjCommDB
        gobjHinban.mobjcommDB = gobjCommDB

        'システム時間の取得
        gobjCommDB.pfcGetSysdate()
        ' The start date and time come from the database through gobjCommDB, not from the local
        ' clock, so the connection must already be open.
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        '-----共通------
        gintIni会社 = CInt(gobjCommDB.Xml初期設定.Xml会社)
        ' Like the company value above, each setting passes through CInt, CLng or CBool. A setting
        ' that cannot convert throws here and stops the load.
        gintIni店舗 = CInt(gobjCommDB.Xml初期設定.Xml店舗)
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = CInt(gobjCommDB.Xml初期設定.Xml端末)
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = CLng(gobjCommDB.Xml初期設定.Xml担当者)
        gintIni複数起動 = CInt(gobjCommDB.Xml初期設定.Xml複数起動)
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_READ_Last)
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last)
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG

        gintIni端末Level = CInt(gobjCommDB.Xml初期設定.Xml端末Level)
        gintIni担当Level = CInt(gobjCommDB.Xml初期設定.Xml担当Level)
        gintIniメンテMode = CInt(gobjCommDB.Xml初期設定.XmlメンテMode)
        gblnIni実行chk = CBool(gobjCommDB.Xml初期設定.Xml実行チェック)
        gintIniSuperPassWord = CInt(gobjCommDB.Xml初期設定.XmlSuperPassWord)
        gintIniPrintNo = CInt(gobjCommDB.Xml初期設定.XmlPrintNo)
        gintIni検索 = CInt(gobjCommDB.Xml初期設定.Xml検索)
        gintIni処理店舗 = CInt(gobjCommDB.Xml初期設定.Xml処理店舗)

        'DB接続が成功していれば 0 が 入庫店舗になる。
        If gblnDBOpen = True Then
            ' Only a connection opened by this form sets the receiving store to 0 and the
            ' receiving company to the configured company.
            gintInTENPO = 0
            gintInKaisya = gintIni会社
        End If

        gintDispSort_03 = 0
        gintDispSort_07 = 0
        gintDispSort_06 = 0
        gintDispSort_05 = 0
        gintDispSort_08 = 0
        gintDispSort_09 = 0
        gintDispSort_14 = 0
        gintDispSort_22 = 0
        gintDispSort_23 = 0
        gintDispSort_1308 = 0
        gintDispSort_1306 = 0
        gintDispSort_1303 = 0
        gintDispSort_10 = 0
        gintDispSort_04 = 0

        ' Each lookup reuses record 0 of mudtSNAME as its key. Company and main 999 are set once,
        ' and only the sub number changes. A hit copies VALUE1 into a sort global, and a miss
        ' keeps the 0 set above.
        With gobjSNAME
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 101
            If .fncその他名_get() = True Then
                gintDispSort_03 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 102
            If .fncその他名_get() = True Then
                gintDispSort_07 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 103
            If .fncその他名_get() = True Then
                gintDispSort_06 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 104
            If .fncその他名_get() = True Then
                gintDispSort_05 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 105
            If .fncその他名_get() = True Then
                gintDispSort_08 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 106
            If .fncその他名_get() = True Then
                gintDispSort_09 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 107
            If .fncその他名_get() = True Then
                gintDispSort_14 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 108
            If .fncその他名_get() = True Then
                gintDispSort_22 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 109
            If .fncその他名_get() = True Then
                gintDispSort_23 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            ' The sub numbers run in order, but the targets do not. For example, sub 110 fills
            ' gintDispSort_1308, not a variable named after 110.
            .mudtSNAME(0).mlngSUB = 110
            If .fncその他名_get() = True Then
                gintDispSort_1308 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 111
            If .fncその他名_get() = True Then
                gintDispSort_1306 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 112
            If .fncその他名_get() = True Then
                gintDispSort_1303 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 113
            If .fncその他名_get() = True Then
                gintDispSort_10 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

            .mudtSNAME(0).mlngSUB = 114
            If .fncその他名_get() = True Then
                gintDispSort_04 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If

        End With

        With gFrmMs_Get
            If CInt(Replace(.ProductVersion, ".", "")) >= 2000 Then

                .intDispSort_03 = gintDispSort_03
                .intDispSort_07 = gintDispSort_07
                .intDispSort_06 = gintDispSort_06
                .intDispSort_05 = gintDispSort_05
                .intDispSort_08 = gintDispSort_08
                .intDispSort_09 = gintDispSort_09
                .intDispSort_14 = gintDispSort_14
                .intDispSort_22 = gintDispSort_22
                .intDispSort_23 = gintDispSort_23
                .intDispSort_1308 = gintDispSort_1308
                .intDispSort_1306 = gintDispSort_1306
                .intDispSort_1303 = gintDispSort_1303
                .intDispSort_10 = gintDispSort_10
                .intDispSort_04 = gintDispSort_04

            End If
        End With


        'フォームディスプレイ
        mfrm_load_sub()

        ' Reset before the lookup so that a missing entry leaves the automatic search off. Load
        ' finishes before Shown, so Shown sees the final value.
        gintIniNewSerch = 0

        ' Record 0 still holds sub 114 from the loop above, so all three key fields are set again
        ' before this lookup.
        With gobjSNAME
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            .mudtSNAME(0).mlngSUB = 26
            If .fncその他名_get() = True Then
                gintIniNewSerch = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Fixes the window style and grid look, then fills the combo boxes and reads the
    ''' screen-definition XML.
    ''' </summary>
    Private Sub mfrm_load_sub()
        'フォーム表示

        With Me
            .KeyPreview = True
            .StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            .MaximizeBox = False
            .MinimizeBox = False
            .FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        End With

        With dgvDisplay
            .AllowUserToResizeRows = False
            .RowHeadersWidth = 30
            .RowHeadersVisible = False
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
        End With

        '項目データ取得 モード指定
        Call subコンボボックスデータ設定()

        Call subXml_画面定義_Read()

        '画面寄せ
        Me.Top = 0

    End Sub

    ''' <summary>
    ''' Runs once the form is visible. It registers the text boxes, builds the function-key panel,
    ''' sets the start state and may run the first search at once.
    ''' </summary>
    Private Sub mfrm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        '画面表示設定
        Me.Text = "商品検索処理(" & gstrVER & ")"

        '項目データ取得 モード指定
        lblTITLE.Text = gudt項目Data(0).mstrMemo1

        ' A value of 1 hides every store-range control, so the store conditions cannot be entered.
        If mintSyohnTenpoLock = 1 Then
            lbl店舗.Visible = False
            lbl店舗F.Visible = False
            txt店舗F.Visible = False
            cbo店舗F.Visible = False
            lbl店舗から.Visible = False
            txt店舗T.Visible = False
            cbo店舗T.Visible = False
        End If

        ' The array index is the condition number, with From and To in neighbouring slots. Slots
        ' 13 and 14, and also 15 and 16, share one box.
        cntTextBox(1) = txt店舗F
        cntTextBox(2) = txt店舗T

        cntTextBox(3) = txt部門F
        cntTextBox(4) = txt部門T
        cntTextBox(5) = txtメーカーF
        cntTextBox(6) = txtメーカーT
        cntTextBox(7) = txtクラスF
        cntTextBox(8) = txtクラスT
        cntTextBox(9) = txt登録日付F
        cntTextBox(10) = txt登録日付T
        cntTextBox(11) = txt棚番号F
        cntTextBox(12) = txt棚番号T
        cntTextBox(13) = txt商品名
        cntTextBox(14) = txt商品名
        cntTextBox(15) = txt商品番号
        cntTextBox(16) = txt商品番号
        cntTextBox(17) = txt仕入F
        cntTextBox(18) = txt仕入T
        cntTextBox(19) = txtカラーF
        cntTextBox(20) = txtカラーT
        cntTextBox(21) = txtサイズF
        cntTextBox(22) = txtサイズT
        cntTextBox(23) = txtカラー名F
        cntTextBox(24) = txtカラー名T
        cntTextBox(25) = txtサイズ名F
        cntTextBox(26) = txtサイズ名T
        cntTextBox(27) = txt品番F
        cntTextBox(28) = txt品番T

        Dim i As Integer
        ' Every slot from 1 up must be filled above, or AddHandler on an empty slot throws. A box
        ' in two slots drops the handlers its first slot gave it, so each runs once a box.
        For i = 1 To 28
            'イベント割り当て
            RemoveHandler cntTextBox(i).Leave, AddressOf subTextBox_Leave
            RemoveHandler cntTextBox(i).GotFocus, AddressOf subTextBox_GotFocus
            RemoveHandler cntTextBox(i).KeyDown, AddressOf subTextBox_KeyDown
            AddHandler cntTextBox(i).Leave, AddressOf subTextBox_Leave
            AddHandler cntTextBox(i).GotFocus, AddressOf subTextBox_GotFocus
            AddHandler cntTextBox(i).KeyDown, AddressOf subTextBox_KeyDown

        Next i



        'ファンクションキー初期化
        CntFP.mcntFP_Init()

        ''CntFPを利用する場合に設定する。(True:表示・False:非表示)
        CntFP.mcntFPintF_FUNC(0) = True
        ' Keys 1, 3 and 11 are turned on. F12 stays off until a search fills the grid.
        CntFP.mcntFPintF_FUNC(1) = True
        CntFP.mcntFPintF_FUNC(3) = True
        CntFP.mcntFPintF_FUNC(11) = True
        CntFP.mcntFPintF_FUNC(12) = False

        ''ファンクションキー名称設定
        CntFP.mcntFPstrL_NAME(1) = "F" & (1)
        CntFP.mcntFPstrB_NAME(1) = "戻る"
        CntFP.mcntFPcolBColor(1) = Drawing.Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Drawing.Color.Black

        CntFP.mcntFPstrL_NAME(3) = "F" & (3)
        CntFP.mcntFPstrB_NAME(3) = "中止"
        CntFP.mcntFPcolBColor(3) = Drawing.Color.LightPink
        CntFP.mcntFPcolFColor(3) = Drawing.Color.Red

        CntFP.mcntFPstrL_NAME(11) = "F" & (11)
        CntFP.mcntFPstrB_NAME(11) = "検索"
        CntFP.mcntFPcolBColor(11) = Drawing.Color.LightGray
        CntFP.mcntFPcolFColor(11) = Drawing.Color.Black

        CntFP.mcntFPstrL_NAME(12) = "F" & (12)
        CntFP.mcntFPstrB_NAME(12) = "選択"
        CntFP.mcntFPcolBColor(12) = Drawing.Color.WhiteSmoke
        CntFP.mcntFPcolFColor(12) = Drawing.Color.DarkGreen

        ' Fkey now mirrors the panel. Later code edits Fkey and then pushes it back with
        ' subFkey_Function.
        For i = 1 To 24
            Fkey(i) = CntFP.mcntFPintF_FUNC(i)
        Next i

        '初期表示
        subChangeState(0)
        ''検索条件画面表示
        CntFP.cntsubFP_Disp(1)
        ' subChangeState(0) has just hidden the grid. It is shown again here empty, and F12 stays
        ' off because RowCount is 0.
        dgvDisplay.Visible = True

        dgvDisplay.MultiSelect = mblnMultiSelect

        ' A value of 1, read in Load, runs the query as soon as the form appears, with the empty
        ' conditions.
        If gintIniNewSerch = 1 Then

            Call subSearch_Syori()                                                 'QUERY処理

        End If

    End Sub

    ''' <summary>
    ''' Copies Fkey 1 to 24 onto the panel and redraws it in mode 1. A change to Fkey has no visible
    ''' effect until this runs.
    ''' </summary>
    Private Sub subFkey_Function()
        Dim i As Integer

        For i = 1 To 24
            CntFP.mcntFPintF_FUNC(i) = Fkey(i)
        Next i

        CntFP.cntsubFP_Disp(1)
    End Sub

    ''' <summary>
    ''' KeyPreview is set in mfrm_load_sub, so function keys reach this handler even when a text box
    ''' or the grid has focus.
    ''' </summary>
    Private Sub mfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode >= System.Windows.Forms.Keys.F1 And e.KeyCode <= System.Windows.Forms.Keys.F24 Then
            ' CntFP_cntFkey_Down expects function numbers 1, 3, 11 and 12, so F1 is turned into 1.
            CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        End If

    End Sub

    ''' <summary>
    ''' Handles the panel's key event, whether it comes from a key press passed through
    ''' cntFkey_Down_Chk or, it may be, from a click on the panel.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        Select Case e
            Case F終了
                ' Closes the connection only when this form opened it, then clears gblnOutFlag to
                ' report that nothing was chosen.
                If gblnDBOpen = True Then
                    gobjCommDB.mcnnMate.Close()
                End If
                gblnOutFlag = False
                Me.Close()
                Exit Sub
            Case F中止
                Call subProC_Cancel()
            Case F検索               '実行処理
                Call subSearch_Syori()    'QUERY処理
                Exit Sub
            ' subOutData_Set already sets gblnOutFlag and closes the form. This branch adds
            ' mblnOutFlag.
            Case F選択                                         '更新   F12
                Call subOutData_Set()
                mblnOutFlag = True
                Me.Close()
        End Select

        e = 0

    End Sub

    ''' <summary>
    ''' Runs the query built from the current conditions. On success it switches to the result state
    ''' and puts focus on the first cell.
    ''' </summary>
    Private Sub subSearch_Syori()

        ' The four parts are joined in a fixed order with single spaces: item list, first FROM
        ' part, WHERE, then second FROM part.
        mstrSQL = FncSQL_Item() & " " & FncSQL_From_0() & " " & FncSQL_Where() & " " & FncSQL_From_1()

        If fcGet_Exec() = True Then                     '処理
            subChangeState(1)            '画面状態設定

            dgvDisplay.Select()                     '子画面にフォーカス設定
            ' fcGet_Exec returns True only when at least one row was bound, so Rows(0) exists
            ' here.
            dgvDisplay.Rows(0).Cells(0).Selected = True
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gblnOutFlag = False

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call subProC_Cancel()
    End Sub



    ''' <summary>
    ''' Both modes turn F1, F3 and F11 on and set F12 from the grid's row count. They differ only in
    ''' whether the grid is visible.
    ''' </summary>
    Private Sub subChangeState(ByVal mode As Integer)

        '表示モード切替え処理
        If mode = 0 Then

            dgvDisplay.Visible = False

            Fkey(1) = True
            Fkey(3) = True
            Fkey(11) = True

            ' With an empty grid F12 is turned off, so nothing can be chosen before a search
            ' returns rows.
            If dgvDisplay.RowCount > 0 Then
                Fkey(12) = True
            Else
                Fkey(12) = False
            End If

        Else

            dgvDisplay.Visible = True

            Fkey(1) = True
            Fkey(3) = True
            Fkey(11) = True

            If dgvDisplay.RowCount > 0 Then
                Fkey(12) = True
            Else
                Fkey(12) = False
            End If

        End If

        Call subFkey_Function()
    End Sub


    ''' <summary>
    ''' Hides the result grid, moves focus to the next control, and returns the keys to the
    ''' condition state.
    ''' </summary>
    Private Sub subProC_Cancel()

        dgvDisplay.Visible = False
        ' Windows hands the focus on from a control that is hidden; Mono leaves it (and the keys) on the grid.
        Me.SelectNextControl(dgvDisplay, True, True, True, True)
        subChangeState(0)

    End Sub


    ''' <summary>
    ''' Shows a message while the query runs, then binds the result. It returns True only when rows
    ''' are bound. No rows, a failed query or a refused large result all return False.
    ''' </summary>
    Private Function fcGet_Exec() As Boolean

        With gobjCommDB
            ' Message 37 is written to panel area 5 only when it is found, and is cleared again
            ' once the query ends.
            If .FncGET_MSG(37, 37) = True Then
                CntFP.mcntFPstrMsg = .mstrMsg_1
            End If

            CntFP.cntsubFP_Disp(5)
        End With

        ' The query runs on the UI thread, so Refresh paints the message before the form blocks.
        Me.Refresh()

        If gobjSYOHN.fncSQL_DataTable_EXEC(mstrSQL) = True Then

            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
            Me.Refresh()

            ' The grid is bound to the table held by gobjSYOHN after the call.
            mDBTable = gobjSYOHN.mDBTable

            ' Hidden before the row-count checks. Only the bind path below makes it visible,
            ' through subChangeState(1) in subSearch_Syori.
            dgvDisplay.Visible = False

            ' With no rows, the grid is emptied and F12 turned off on the panel, so no row of an
            ' earlier search can be chosen; the grid stays hidden.
            If mDBTable.Rows.Count = 0 Then
                dgvDisplay.DataSource = mDBTable
                Fkey(12) = False
                Call subFkey_Function()
                MsgBox("対象データは見つかりませんでした")
                Return False
            ElseIf mDBTable.Rows.Count >= 1000 Then
                Dim ans As MsgBoxResult
                ans = MsgBox("対象データが多すぎます。" & vbCrLf & vbCrLf _
                             & "抽出データ数は  : " & Format(mDBTable.Rows.Count, "#,##0") & vbCrLf _
                             & "１０００行を超えました。 絞込みを適切に行ってください。" & vbCrLf & vbCrLf _
                             & "このまま表示しますか？？  ", MsgBoxStyle.YesNo, "！！警告！！")

                ' Yes jumps to the bind code in the Else branch. No cancels, and the function
                ' leaves with its default False.
                If ans = MsgBoxResult.Yes Then
                    GoTo ROW_CNT_SOSA
                Else
                    Call subProC_Cancel()
                    Exit Function
                End If
            Else

' Reached either by falling into the Else branch with 1 to 999 rows, or by the Yes jump.
ROW_CNT_SOSA:


                Dim intDispRows As Integer
                ' Int floors the quotient. For example, a height of 400 and a header of 20 give 20
                ' rows, so more than 19 rows make the grid 788 wide instead of 770.
                intDispRows = CInt(Int(mintgdvDisplayHight / dgvDisplay.ColumnHeadersHeight))
                If mDBTable.Rows.Count > intDispRows - 1 Then
                    dgvDisplay.Width = 788
                Else
                    dgvDisplay.Width = 770
                End If

                dgvDisplay.DataSource = mDBTable
                dgvDisplay.Focus()

                Return True
            End If

        Else
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
            Me.Refresh()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Double-click selects the current row in the same way as F12.
    ''' </summary>
    Private Sub dgvDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisplay.CellDoubleClick
        'セルダブルクリック時処理

        Call subOutData_Set()

        'シングル選択の際は日付に戻すし画面を閉じる
        If mblnMultiSelect = False Then
            mblnOutFlag = True
            Me.Close()
        End If

    End Sub


    ''' <summary>
    ''' Enter selects the current grid row, like F12.
    ''' </summary>
    Private Sub dgvDisplay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplay.KeyDown
        'キーダウン時処理
        If e.KeyCode = Keys.Enter Then
            Call subOutData_Set()
        End If
    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call subOutData_Set()
    End Sub

    Private Sub subOutData_Set()
        ' The grid must have the column that display entry 1 names, and a current row. F12 is
        ' enabled only when the grid has rows.
        gblnOutFlag = True
        ' The value comes from the cell whose column name is held by display entry 1, not from a
        ' fixed column.
        glngOutJAN = dgvDisplay.CurrentRow.Cells(gudt表示Data(1).mstrData).Value
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting all the text lets typing replace the old condition, and the box's Tag chooses the
    ''' help memo.
    ''' </summary>
    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        'テキストボックスにフォーカスが移った時処理
        CType(sender, System.Windows.Forms.TextBox).SelectAll()

        '選択フィールド判定

        Dim intTag As Integer
        ' The Tag must hold a whole number. Its tens digit and above pick the memo entry.
        intTag = CInt(CType(sender, System.Windows.Forms.TextBox).Tag)
        Call subメモ設定(intTag)

    End Sub

    ''' <summary>
    ''' Clearing the memo on leave means a control without these handlers shows no stale help text.
    ''' </summary>
    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        lblMemo1.Text = ""
        ' Records Me.ActiveControl as it stands while Leave runs. This is stored in the same field
        ' the constructor filled with a blank Control.
        mconCONTROL = Me.ActiveControl
    End Sub

    ''' <summary>
    ''' Home and End pass the Tag of the focused box to master lookup or to the End-key handler.
    ''' Other keys are left to the box.
    ''' </summary>
    Private Sub subTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Home Then
            'Home => マスター検索
            SubTAG_NO_To_Master(Me.ActiveControl.Tag)
        ElseIf e.KeyCode = Keys.End Then
            SubEnd_Key_Down(Me.ActiveControl.Tag)
        End If

    End Sub

    ''' <summary>
    ''' The Tag is divided by 10 and floored, so Tag 35 gives 3.5 and then 3, and the memo comes
    ''' from gudt項目Data(3). Tags 30 to 39 share one memo.
    ''' </summary>
    Private Sub subメモ設定(ByVal intTag As Integer)

        'フォーカスを受けたテキストボックスに応じたメモを右下に表示

        lblMemo1.Text = gudt項目Data(Int(intTag / 10)).mstrMemo1

    End Sub


End Class
