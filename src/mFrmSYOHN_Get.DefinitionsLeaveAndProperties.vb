' Turns the comma-separated screen definition strings held in mXml画面定義 into per-item display
' settings in gudt表示Data, and also offers converters that fill gudt項目Data and gudtラジオボタン項目Data
' from split arrays of the same kind. subXml_to_表示Data first makes sure the shared gdtbDisplay
' table exists, then converts each item into the slot named by its C_ constant. The LostFocus
' handlers of the From/To range boxes look up a display name for a numeric code and, when the
' item's mintCopyFlag in gudt項目Data is 1, copy the From text into the To box. The From handlers
' also clear the one-shot mblnChk_Cancel flag. The properties let the caller hand in the database
' object, company and store codes and the search and display item arrays, and read back
' gblnOutFlag and glngOutJAN.
Option Strict Off
Option Explicit On

Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form

#Region " Xmlデータ変換処理 "

    '***************************************************************************
    '* 機能      : Xmlデータを各クラスに変換処理する                          *
    '* 関数名    : subXml_to_表示Data                                          *
    '* 説明      :                                                             *
    '*   Getした各項目をそれぞれの変数に格納し、                             *
    '*   更に定義クラスに格納するよう分割する                                *
    '*                                                                       *
    '*                                              EDIT 2002/08/29          *
    '***************************************************************************
    Private Sub subXml_to_表示Data()

        ' Reused for every item: each Split replaces the previous result before it is passed on,
        ' so no item sees another item's fields.
        Dim strArray() As String

        '//画面変数初期化
        subgdtbDisplay_New()

        '//各項目数表示定義処理
        strArray = Split(mXml画面定義.xml商品コード, ",")
        ' Slots 1 to 16 alternate per item, with odd numbers for the code definition and even
        ' numbers for the name definition.
        Call sub各表示定義変換処理(strArray, C_商品コード)
        ' Each pair splits one definition string on commas and hands the array to sub各表示定義変換処理,
        ' which writes into gudt表示Data at the slot given by the C_ constant. A string with no
        ' comma, including an empty one, splits into a single field and only sets that slot's
        ' mintFlag to 0.
        strArray = Split(mXml画面定義.xml商品名前, ",")
        Call sub各表示定義変換処理(strArray, C_商品名前)
        strArray = Split(mXml画面定義.xml部門コード, ",")
        Call sub各表示定義変換処理(strArray, C_部門コード)
        strArray = Split(mXml画面定義.xml部門名前, ",")
        Call sub各表示定義変換処理(strArray, C_部門名前)
        strArray = Split(mXml画面定義.xmlメーカーコード, ",")
        Call sub各表示定義変換処理(strArray, C_メーカーコード)
        strArray = Split(mXml画面定義.xmlメーカー名前, ",")
        Call sub各表示定義変換処理(strArray, C_メーカー名前)
        ' Each call writes only its own slot, so as long as the C_ constants are distinct the
        ' order of these pairs does not change the result. Adding an item means adding one more
        ' Split/Call pair with its own index.
        strArray = Split(mXml画面定義.xmlクラスコード, ",")
        Call sub各表示定義変換処理(strArray, C_クラスコード)
        strArray = Split(mXml画面定義.xmlクラス名前, ",")
        Call sub各表示定義変換処理(strArray, C_クラス名前)
        strArray = Split(mXml画面定義.xml仕入コード, ",")
        Call sub各表示定義変換処理(strArray, C_仕入コード)
        strArray = Split(mXml画面定義.xml仕入名前, ",")
        Call sub各表示定義変換処理(strArray, C_仕入名前)
        strArray = Split(mXml画面定義.xml品番コード, ",")
        Call sub各表示定義変換処理(strArray, C_品番コード)
        strArray = Split(mXml画面定義.xml品番名前, ",")
        Call sub各表示定義変換処理(strArray, C_品番名前)
        strArray = Split(mXml画面定義.xmlカラーコード, ",")
        Call sub各表示定義変換処理(strArray, C_カラーコード)
        strArray = Split(mXml画面定義.xmlカラー名前, ",")
        Call sub各表示定義変換処理(strArray, C_カラー名前)
        strArray = Split(mXml画面定義.xmlサイズコード, ",")
        Call sub各表示定義変換処理(strArray, C_サイズコード)
        strArray = Split(mXml画面定義.xmlサイズ名前, ",")
        Call sub各表示定義変換処理(strArray, C_サイズ名前)
        strArray = Split(mXml画面定義.xml登録日, ",")
        Call sub各表示定義変換処理(strArray, C_登録日)
        strArray = Split(mXml画面定義.xml棚番コード, ",")
        Call sub各表示定義変換処理(strArray, C_棚番コード)
        strArray = Split(mXml画面定義.xml仕入税, ",")
        Call sub各表示定義変換処理(strArray, C_仕入税)
        strArray = Split(mXml画面定義.xml売上税, ",")
        Call sub各表示定義変換処理(strArray, C_売上税)
        strArray = Split(mXml画面定義.xmlＭＩＸ, ",")
        Call sub各表示定義変換処理(strArray, C_ＭＩＸ)
        strArray = Split(mXml画面定義.xml原価込み, ",")
        Call sub各表示定義変換処理(strArray, C_原価込み)
        strArray = Split(mXml画面定義.xml原価抜き, ",")
        Call sub各表示定義変換処理(strArray, C_原価抜き)
        strArray = Split(mXml画面定義.xml売価込み, ",")
        Call sub各表示定義変換処理(strArray, C_売価込み)
        strArray = Split(mXml画面定義.xml売価抜き, ",")
        Call sub各表示定義変換処理(strArray, C_売価抜き)
        strArray = Split(mXml画面定義.xmlカラー, ",")
        Call sub各表示定義変換処理(strArray, C_カラー)
        strArray = Split(mXml画面定義.xmlサイズ, ",")
        ' C_サイズ is the last item that is always converted; the report code below is the only
        ' optional one.
        Call sub各表示定義変換処理(strArray, C_サイズ)

        '//レポートコード ADD 2003/04/18
        If mXml画面定義.xmlレポートコード = Nothing Then
        Else
            ' Reached only when xmlレポートコード is not empty: VB string comparison treats Nothing and
            ' "" alike, so an absent or empty report definition leaves the C_レポートコード slot as it
            ' was instead of resetting its flag to 0 like the other items.
            strArray = Split(mXml画面定義.xmlレポートコード, ",")
            Call sub各表示定義変換処理(strArray, C_レポートコード)
        End If

    End Sub

    '***************************************************************************
    '* 機能      : 対象表示項目データ(館内Xml画面定義)を                       *
    '*             各種定義変数に格納する                                      *
    '***************************************************************************
    '
    '  機能欄     修正年月日  担当者  内容
    '  ----------------------------------------------------------------------
    '  新規作成   2003/11/05
    '  ----------------------------------------------------------------------
    Private Sub subラジオボタン定義変換処理(ByVal strData() As String, _
                                         ByVal intI As Integer)

        ' Needs more than one field. Field 0 is never read, and fields 1 to 18 fill the
        ' radio-button entry in a fixed order. A one-field array only clears mintFlag.
        If strData.Length > 1 Then

            ' CInt raises an exception for text that is not a number, such as an empty field, so
            ' every numeric position of the definition must hold a number for the conversion to
            ' finish.
            gudtラジオボタン項目Data(intI).mintFlag = CInt(strData(1))
            gudtラジオボタン項目Data(intI).mstrGbxNm = strData(2)
            ' Fields repeat in threes for four buttons: a flag, then mstrSumNm, then mstrRbnNm.
            ' Button n starts at field 3n, so button 1 uses fields 3, 4, 5 and button 4 uses
            ' fields 12, 13, 14.
            gudtラジオボタン項目Data(intI).mintRbnFlag1 = CInt(strData(3))
            gudtラジオボタン項目Data(intI).mstrSumNm1 = strData(4)
            gudtラジオボタン項目Data(intI).mstrRbnNm1 = strData(5)
            gudtラジオボタン項目Data(intI).mintRbnFlag2 = CInt(strData(6))
            gudtラジオボタン項目Data(intI).mstrSumNm2 = strData(7)
            gudtラジオボタン項目Data(intI).mstrRbnNm2 = strData(8)
            gudtラジオボタン項目Data(intI).mintRbnFlag3 = CInt(strData(9))
            gudtラジオボタン項目Data(intI).mstrSumNm3 = strData(10)
            gudtラジオボタン項目Data(intI).mstrRbnNm3 = strData(11)
            gudtラジオボタン項目Data(intI).mintRbnFlag4 = CInt(strData(12))
            gudtラジオボタン項目Data(intI).mstrSumNm4 = strData(13)

            gudtラジオボタン項目Data(intI).mstrRbnNm4 = strData(14)
            ' Fields 15 to 18 give location X, Y and size width, height as integers, closing the
            ' layout of field 0 plus 18 values.
            gudtラジオボタン項目Data(intI).mintLocationX = CInt(strData(15))
            gudtラジオボタン項目Data(intI).mintLocationY = CInt(strData(16))
            gudtラジオボタン項目Data(intI).mintSizeWidth = CInt(strData(17))
            gudtラジオボタン項目Data(intI).mintSizeHeight = CInt(strData(18))

        Else

            ' Only the flag is reset, so the other members keep the values from any earlier
            ' definition and only mintFlag shows that the entry is off.
            gudtラジオボタン項目Data(intI).mintFlag = 0

        End If

    End Sub

    '***************************************************************************
    '* 機能      : 対象項目データ(館内Xmlサーチ定義)を                         *
    '*             各種定義変数に格納する                                      *
    '***************************************************************************
    '
    '  機能欄     修正年月日  担当者  内容
    '  ----------------------------------------------------------------------
    '  新規作成   2002/08/28
    '  ----------------------------------------------------------------------
    Private Sub sub各項目定義変換処理(ByVal strData() As String, _
                                      ByVal intI As Integer)

        ' Same rule as the radio-button converter: more than one field fills the item from fields
        ' 1 to 18 in order, and a single field only sets mintFlag to 0.
        If strData.Length > 1 Then

            '※ オプション使用項目
            gudt項目Data(intI).mstrName = strData(1).Trim
            ' Only field 1, the name, is trimmed. The other text fields (11, 17 and 18) are stored
            ' exactly as given.
            gudt項目Data(intI).mintFlag = CInt(strData(2))
            ' Fields 2 to 10 are integers (flag, key, X and Y position, index, tab stop, home,
            ' order, note flag), field 11 is the note text and field 12 is another integer flag.
            gudt項目Data(intI).mintKey = CInt(strData(3))
            gudt項目Data(intI).mintPosX = CInt(strData(4))
            gudt項目Data(intI).mintPosY = CInt(strData(5))
            gudt項目Data(intI).mintIndex = CInt(strData(6))
            gudt項目Data(intI).mintTabStop = CInt(strData(7))
            gudt項目Data(intI).mintHome = CInt(strData(8))
            gudt項目Data(intI).mintOrder = CInt(strData(9))
            gudt項目Data(intI).mintNoteFlag = CInt(strData(10))

            gudt項目Data(intI).mstrNoteContents = strData(11)
            gudt項目Data(intI).mintToTxtFlag = CInt(strData(12))

            '２項処理   2002.11.28
            If intI = 12 OrElse _
                intI = 13 OrElse _
                    intI = 14 Then
                ' Items 12, 13 and 14 keep their initial From/To values as text. The same indexes
                ' are used below by the カラー名, サイズ名 and 品番 copy handlers, whose values are handled
                ' as strings.
                gudt項目Data(intI).mstrInitFrom = strData(13)
                gudt項目Data(intI).mstrInitTo = strData(14)
            Else
                ' Every other item parses fields 13 and 14 with CLng, so "00120" becomes 120. The
                ' string members stay untouched for these items, just as the Long members stay
                ' untouched for items 12 to 14.
                gudt項目Data(intI).mlngInitFrom = CLng(strData(13))
                gudt項目Data(intI).mlngInitTo = CLng(strData(14))
            End If
            gudt項目Data(intI).mintNnsMaxByte = CInt(strData(15))
            ' Field 16 becomes mintCopyFlag. A value of 1 is what the From LostFocus handlers test
            ' before copying From into To.
            gudt項目Data(intI).mintCopyFlag = CInt(strData(16))
            gudt項目Data(intI).mstrMemo1 = strData(17)
            gudt項目Data(intI).mstrMemo2 = strData(18)

        Else

            ' As in the radio-button converter, only mintFlag is cleared. A copy flag left by
            ' earlier data stays in place, and the LostFocus handlers test mintCopyFlag without
            ' looking at mintFlag.
            gudt項目Data(intI).mintFlag = 0

        End If

    End Sub

    '***************************************************************************
    '.機能      : 対象表示項目データを各項目定義クラスに設定する
    '.関数名    : sub各表示定義変換処理
    '..引数      : strData() As String　: 設定データ
    '            : intI As Integer　: インデックス番号
    '.備考      : なし
    '///////////////////////////////////////////////////////////////////////////
    Private Sub sub各表示定義変換処理(ByVal strData() As String, _
                                      ByVal intI As Integer)

        ' Reads fields 1 to 5 and ignores element 0. For example "x, Code ,CD,1,3,80" gives
        ' mstrText "Code", mstrData "CD", mintFlag 1, mintPos 3 and mintWidth 80.
        If strData.Length > 1 Then

            gudt表示Data(intI).mstrText = strData(1).Trim
            gudt表示Data(intI).mstrData = strData(2).Trim
            gudt表示Data(intI).mintFlag = CInt(strData(3))
            gudt表示Data(intI).mintPos = CInt(strData(4))
            gudt表示Data(intI).mintWidth = CInt(strData(5))
        Else

            ' A single-field array, such as one split from an empty string, only sets mintFlag to
            ' 0. Text, data, position and width keep their earlier values.
            gudt表示Data(intI).mintFlag = 0

        End If

    End Sub

#End Region

#Region " 画面表示変数処理 "

    '***************************************************************************
    '* 機能     : 画面表示変数を初期化処理します                               *
    '* 関数名   : subgdtbDisplay_New                                           *
    '* 説明     : なし                                                         *
    '*                                                                         *
    '*                                              EDIT 2002/09/??            *
    '***************************************************************************
    Private Sub subgdtbDisplay_New()

        ' The table is built once and kept in gdtbDisplay. Later calls, including each run of
        ' subXml_to_表示Data, leave an existing table with its rows and columns as they are.
        If gdtbDisplay Is Nothing = True Then

            gdtbDisplay = New DataTable

            With gdtbDisplay
                .Clear()

                ' Five columns: CODE, POS and WIDTH as Int32, and TEXT and DATA as String. These
                ' match the text, data, position and width read into gudt表示Data, plus a code.
                .Columns.Add("CODE", GetType(System.Int32))
                ' Setting DefaultValue makes a new row start at 0 or an empty string instead of
                ' DBNull in any column the caller does not set.
                .Columns("CODE").DefaultValue = 0

                .Columns.Add("TEXT", GetType(System.String))
                .Columns("TEXT").DefaultValue = ""

                .Columns.Add("DATA", GetType(System.String))
                .Columns("DATA").DefaultValue = ""

                .Columns.Add("POS", GetType(System.Int32))
                .Columns("POS").DefaultValue = 0

                .Columns.Add("WIDTH", GetType(System.Int32))
                .Columns("WIDTH").DefaultValue = 0

            End With

        End If

    End Sub

#End Region


#Region " イベントユーザー定義処理 "

    '***************************************************************************
    '* 機能      : 項目コピー機能                                              *
    '* 説明      : フォーカスが外れたときにコピーを行う                        *
    '***************************************************************************
    '項目  部門、カラー、サイズ、メーカー、日付

    '＜店舗From＞
    '***************************************************************************
    '* 機能     : 店舗Fromフォーカス(離)                                       *
    '* 関数名   : txtTenpoF_LostFocus                                          *
    '* 説明     :  店舗コード名称を表示                                        *
    '*                                                                         *
    '*                                              EDIT 2002/10/01            *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtTenpoF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗F.LostFocus

        Dim int店舗コード As Integer

        ' Comparing Text with Nothing is true for an empty box. An empty store code therefore
        ' sends focus back to txt店舗F and looks up no name.
        If Me.txt店舗F.Text = Nothing Then
            Me.txt店舗F.Focus()

        Else
            ' Val reads the leading number and ignores what follows: "0012" and "12ab" both give
            ' 12, and "ab" gives 0. CInt then rounds any fraction and raises OverflowException
            ' beyond the Integer range.
            int店舗コード = CInt(Val(Me.txt店舗F.Text))

            ' FncTENPO_NM_Get turns the code into the name shown in lbl店舗F. The label is not
            ' cleared when the box is empty, so it keeps the last name found.
            Me.lbl店舗F.Text = FncTENPO_NM_Get(int店舗コード)

        End If

        ' The copy step runs whether or not the box was empty, so with copying on, an empty From
        ' also empties txt店舗T. A True mblnChk_Cancel blocks the copy for this one focus loss.
        If Not mblnChk_Cancel Then
            ' Entry 1 of gudt項目Data holds the store item's copy flag. Only the value 1 turns
            ' copying on.
            If gudt項目Data(1).mintCopyFlag = 1 Then

                ' Setting Text does not raise LostFocus, so this copy leaves lbl店舗T unchanged.
                ' That label is refreshed only when txt店舗T itself loses focus.
                Me.txt店舗T.Text = Me.txt店舗F.Text

            End If
        End If
        ' Cleared on every exit, so a True value suppresses only the next From copy and never
        ' carries over to a later focus loss.
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能     : 店舗Toフォーカス(離)                                         *
    '* 関数名   : txtTenpoT_LostFocus                                          *
    '* 説明     :  店舗コード名称を表示                                        *
    '*                                                                         *
    '*                                              CREATE 2002/10/01          *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtTenpoT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt店舗T.LostFocus

        Dim int店舗コード As Integer

        ' Same empty check and name lookup as the From box, but with no copy and no change to
        ' mblnChk_Cancel.
        If Me.txt店舗T.Text = Nothing Then
            Me.txt店舗T.Focus()

        Else
            ' Val and CInt behave as in the From box: a non-numeric entry becomes code 0 and is
            ' looked up as 0 instead of being rejected.
            int店舗コード = CInt(Val(Me.txt店舗T.Text))

            Me.lbl店舗T.Text = FncTENPO_NM_Get(int店舗コード)

        End If

    End Sub

    '***************************************************************************
    '* 機能      : 部門(From)フォーカス(離)                                    *
    '* 関数名    : txtBumon_From_LostFocus                                     *
    '* 説明      :  部門コード名称を表示                                       *
    '*                                                                         *
    '*                                              EDIT 2002/09/15            *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtBumon_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門F.LostFocus

        Dim int部門コード As Integer


        ' Same pattern as the store From handler, using FncBUMON_NM_Get for the name and entry 2
        ' of gudt項目Data for the copy flag.
        If Me.txt部門F.Text = Nothing Then


            Me.txt部門F.Focus()


        Else
            int部門コード = CInt(Val(Me.txt部門F.Text))


            Me.lbl部門F.Text = FncBUMON_NM_Get(int部門コード)

        End If


        If Not mblnChk_Cancel Then
            If gudt項目Data(2).mintCopyFlag = 1 Then


                Me.txt部門T.Text = Me.txt部門F.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub


    '***************************************************************************
    '* 機能      : 部門(To)フォーカス(離)                                      *
    '* 関数名    : txtBumon_To_LostFocus                                       *
    '* 説明      :  部門コード名称を表示                                       *
    '*                                                                         *
    '*                                              EDIT 2002/09/15            *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtBumon_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt部門T.LostFocus

        Dim int部門コード As Integer


        ' Looks up the department name for the To code only. It neither copies nor resets
        ' mblnChk_Cancel.
        If Me.txt部門T.Text = Nothing Then


            Me.txt部門T.Focus()


        Else
            int部門コード = CInt(Val(Me.txt部門T.Text))


            Me.lbl部門T.Text = FncBUMON_NM_Get(int部門コード)

        End If

    End Sub

    '***************************************************************************
    '* 機能      : メーカーFromフォーカス(離)                                  *
    '* 関数名    : txtMaker_From_LostFocus                                     *
    '* 説明      :  メーカー名称を表示                                         *
    '*                                                                         *
    '*                                              EDIT 2002/09/15            *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtMaker_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーF.LostFocus

        Dim intメーカーコード As Integer


        ' Same pattern with FncMAKER_NM_Get, copying under entry 3 of gudt項目Data.
        If Me.txtメーカーF.Text = Nothing Then


            Me.txtメーカーF.Focus()


        Else
            intメーカーコード = CInt(Val(Me.txtメーカーF.Text))


            Me.lblメーカーF.Text = FncMAKER_NM_Get(intメーカーコード)

        End If

        If Not mblnChk_Cancel Then
            If gudt項目Data(3).mintCopyFlag = 1 Then


                ' The copied maker code is also the one txtHinban_To_LostFocus reads from txtメーカーT
                ' when it names the To product number.
                Me.txtメーカーT.Text = Me.txtメーカーF.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能     : メーカーToフォーカス(離)                                     *
    '* 関数名   : txtMaker_To_LostFocus                                        *
    '* 説明     :  メーカー名称を表示                                          *
    '*                                                                         *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtMaker_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカーT.LostFocus

        Dim intメーカーコード As Integer

        ' Name lookup only. The maker code in this box is what the To product-number lookup pairs
        ' with txt品番T.
        If Me.txtメーカーT.Text = Nothing Then
            Me.txtメーカーT.Focus()

        Else
            intメーカーコード = CInt(Val(Me.txtメーカーT.Text))

            Me.lblメーカーT.Text = FncMAKER_NM_Get(intメーカーコード)

        End If

    End Sub

    '***************************************************************************
    '* 機能     : クラスFromフォーカス(離)                                     *
    '* 関数名   : txtClass_From_LostFocus                                      *
    '* 説明     :  クラス名称を表示                                            *
    '*                                                                         *
    '*                                              EDIT 2003/01/09            *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtClass_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスF.LostFocus

        Dim intクラスコード As Integer

        ' Same pattern with FncCLASS_NM_Get, copying under entry 4 of gudt項目Data.
        If Me.txtクラスF.Text = Nothing Then
            Me.txtクラスF.Focus()

        Else
            intクラスコード = CInt(Val(Me.txtクラスF.Text))

            Me.lblクラスF.Text = FncCLASS_NM_Get(intクラスコード)

        End If

        If Not mblnChk_Cancel Then
            If gudt項目Data(4).mintCopyFlag = 1 Then


                Me.txtクラスT.Text = Me.txtクラスF.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub
    '***************************************************************************
    '* 機能     : クラスToフォーカス(離)                                       *
    '* 関数名   : txtClass_To_LostFocus                                        *
    '* 説明     :  クラス名称を表示                                            *
    '*                                                                         *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtClass_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtクラスT.LostFocus

        Dim intクラスコード As Integer

        ' Class name lookup for the To code, without copy or flag reset.
        If Me.txtクラスT.Text = Nothing Then
            Me.txtクラスT.Focus()

        Else
            intクラスコード = CInt(Val(Me.txtクラスT.Text))

            Me.lblクラスT.Text = FncCLASS_NM_Get(intクラスコード)

        End If

    End Sub

    '***************************************************************************
    '* 機能      : 仕入先Fromフォーカス(離)                                    *
    '* 関数名    : txtSiire_From_LostFocus                                     *
    '* 説明      :  仕入先名称を表示                                           *
    '*                                                                         *
    '*                                              EDIT 2002/09/15            *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtSiire_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入F.LostFocus

        Dim int仕入コード As Integer

        ' Same pattern with FncSIIRE_NM_Get, copying under entry 9 of gudt項目Data.
        If Me.txt仕入F.Text = Nothing Then


            Me.txt仕入F.Focus()


        Else
            int仕入コード = CInt(Val(Me.txt仕入F.Text))


            Me.lbl仕入F.Text = FncSIIRE_NM_Get(int仕入コード)

        End If

        If Not mblnChk_Cancel Then
            If gudt項目Data(9).mintCopyFlag = 1 Then


                Me.txt仕入T.Text = Me.txt仕入F.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能     : 仕入先Toフォーカス(離)                                       *
    '* 関数名   : txtSiire_To_LostFocus                                        *
    '* 説明     :  仕入先名称を表示                                            *
    '*                                                                         *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtSiire_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入T.LostFocus

        Dim int仕入コード As Integer

        ' Supplier name lookup for the To code, without copy or flag reset.
        If Me.txt仕入T.Text = Nothing Then


            Me.txt仕入T.Focus()

        Else

            int仕入コード = CInt(Val(Me.txt仕入T.Text))


            Me.lbl仕入T.Text = FncSIIRE_NM_Get(int仕入コード)

        End If

    End Sub

    '***************************************************************************
    '* 機能      : カラーFromフォーカス(離)                                    *
    '* 関数名    : txtColor_From_LostFocus                                     *
    '* 説明      :  カラー名称を表示                                           *
    '*                                                                         *
    '*                                              EDIT 2003/01/07            *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtColor_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtカラーF.LostFocus

        Dim intカラーコード As Integer


        ' Same pattern with FncCOLOR_NM_Get, copying under entry 10 of gudt項目Data.
        If Me.txtカラーF.Text = Nothing Then
            Me.txtカラーF.Focus()


        Else
            intカラーコード = CInt(Val(Me.txtカラーF.Text))
            Me.lblカラーF.Text = FncCOLOR_NM_Get(intカラーコード)

        End If

        If Not mblnChk_Cancel Then
            If gudt項目Data(10).mintCopyFlag = 1 Then


                Me.txtカラーT.Text = Me.txtカラーF.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能     : カラーToフォーカス(離)                                       *
    '* 関数名   : txtColor_To_LostFocus                                        *
    '* 説明     :  カラー名称を表示                                            *
    '*                                                                         *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtColor_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtカラーT.LostFocus

        Dim intカラーコード As Integer


        ' Colour name lookup for the To code, without copy or flag reset.
        If Me.txtカラーT.Text = Nothing Then
            Me.txtカラーT.Focus()


        Else
            intカラーコード = CInt(Val(Me.txtカラーT.Text))

            Me.lblカラーT.Text = FncCOLOR_NM_Get(intカラーコード)

        End If

    End Sub

    '***************************************************************************
    '* 機能      : サイズFromフォーカス(離)                                    *
    '* 関数名    : txtSize_From_LostFocus                                      *
    '* 説明      :  サイズ名称を表示                                           *
    '*                                                                         *
    '*                                              EDIT 2003/01/07            *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtSize_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtサイズF.LostFocus

        Dim intサイズコード As Integer

        ' Same pattern with FncSIZE_NM_Get, copying under entry 11 of gudt項目Data.
        If Me.txtサイズF.Text = Nothing Then

            Me.txtサイズF.Focus()

        Else

            intサイズコード = CInt(Val(Me.txtサイズF.Text))
            Me.lblサイズF.Text = FncSIZE_NM_Get(intサイズコード)

        End If

        If Not mblnChk_Cancel Then
            If gudt項目Data(11).mintCopyFlag = 1 Then


                Me.txtサイズT.Text = Me.txtサイズF.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能     : サイズToフォーカス(離)                                       *
    '* 関数名   : txtSize_To_LostFocus                                         *
    '* 説明     :  サイズ名称を表示                                            *
    '*                                                                         *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtSize_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtサイズT.LostFocus

        Dim intサイズコード As Integer

        ' Size name lookup for the To code, without copy or flag reset.
        If Me.txtサイズT.Text = Nothing Then
            Me.txtサイズT.Focus()

        Else
            intサイズコード = CInt(Val(Me.txtサイズT.Text))
            Me.lblサイズT.Text = FncSIZE_NM_Get(intサイズコード)

        End If

    End Sub

    '***************************************************************************
    '* 機能     : 品番Fromフォーカス(離)                                       *
    '* 関数名   : txtHinban_From_LostFocus                                     *
    '* 説明     :  品番名称を表示                                              *
    '*                                                                         *
    '***************************************************************************
    Private Sub txtHinban_From_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt品番F.LostFocus

        'EDIT 2002/08/16
        Dim strHinban_From As String
        ' The product-number name depends on the maker. The lookup therefore runs only while
        ' txtメーカーF is visible, and it needs both the maker code and the product-number text.
        Dim intメーカー As Integer

        'EDIT 2002/09/15 メーカーとって来い型に変更
        If Me.txtメーカーF.Visible = True Then

            If Me.txtメーカーF.Text = Nothing Then
                ' An empty maker box sends focus back to txt品番F, not to the maker box, and no name
                ' is looked up.
                Me.txt品番F.Focus()
            Else
                intメーカー = CInt(Val(Me.txtメーカーF.Text))

                strHinban_From = Me.txt品番F.Text
                ' The product number is passed as typed, as a string, unlike the other codes,
                ' which go through Val and CInt.
                Me.lbl品番F.Text = FncHINBAN_NM_Get(intメーカー, strHinban_From)

            End If
        End If

        ' The copy step sits outside the visibility check, so it still runs when the maker box is
        ' hidden. Entry 14 of gudt項目Data controls it.
        If Not mblnChk_Cancel Then
            If gudt項目Data(14).mintCopyFlag = 1 Then


                Me.txt品番T.Text = Me.txt品番F.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能     : 品番Toフォーカス(離)                                         *
    '* 関数名   : txtHinban_To_LostFocus                                       *
    '* 説明     :  品番名称を表示                                              *
    '*                                                                         *
    '*                                             EDIT 2004/03/01             *
    '***************************************************************************
    Private Sub txtHinban_To_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt品番T.LostFocus

        Dim strHinban_To As String
        Dim intメーカー As Integer

        ' Uses txtメーカーT, so the To product number is named against the To maker code. A hidden
        ' maker box skips the lookup completely.
        If Me.txtメーカーT.Visible = True Then


            If Me.txtメーカーT.Text = Nothing Then


                Me.txt品番T.Focus()


            Else


                intメーカー = CInt(Val(Me.txtメーカーT.Text))


                strHinban_To = Me.txt品番T.Text
                Me.lbl品番T.Text = FncHINBAN_NM_Get(intメーカー, strHinban_To)

            End If
        End If

    End Sub

    '* EDIT 2002/09/13
    '***************************************************************************
    '* 機能      : 棚番コードFromフォーカス(離)                                *
    '* 関数名    : txt棚番号F_LostFocus                                        *
    '*                                                                         *
    '*                                              EDIT 2002/09/15            *
    '***************************************************************************
    Private Sub txt棚番号F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt棚番号F.LostFocus

        ' Shelf numbers get no name lookup. This handler only copies From to To under entry 6 and
        ' clears mblnChk_Cancel.
        If Not mblnChk_Cancel Then
            If gudt項目Data(6).mintCopyFlag = 1 Then


                Me.txt棚番号T.Text = Me.txt棚番号F.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能      : 登録日付Fromフォーカス(離)                                  *
    '***************************************************************************
    Private Sub txt登録日付F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt登録日付F.LostFocus

        ' The registration date copy uses entry 5. The text is copied as typed, with no date check
        ' in this handler.
        If Not mblnChk_Cancel Then
            If gudt項目Data(5).mintCopyFlag = 1 Then


                Me.txt登録日付T.Text = Me.txt登録日付F.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能     : カラー名Fromフォーカス(離)                                   *
    '* 関数名   : txtカラー名F_LostFocus                                       *
    '* 更新年月日   2006/02/28                                                 *
    '* 内容         カラー名のコピー処理を追加                                 *
    '***************************************************************************
    Private Sub txtカラー名F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtカラー名F.LostFocus

        ' Copies the colour name text under entry 12, whose initial range was kept as strings by
        ' sub各項目定義変換処理.
        If Not mblnChk_Cancel Then
            If gudt項目Data(12).mintCopyFlag = 1 Then

                Me.txtカラー名T.Text = Me.txtカラー名F.Text

            End If
        End If
        mblnChk_Cancel = False

    End Sub

    '***************************************************************************
    '* 機能     : サイズ名Fromフォーカス(離)                                   *
    '* 関数名   : txtサイズ名F_LostFocus                                       *
    '* 更新年月日   2006/02/28                                                 *
    '* 内容         サイズ名称のコピー処理を追加                               *
    '***************************************************************************
    Private Sub txtサイズ名F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtサイズ名F.LostFocus

        ' Copies the size name text under entry 13, the other string-range item besides 12 and 14.
        If Not mblnChk_Cancel Then

            If gudt項目Data(13).mintCopyFlag = 1 Then
                Me.txtサイズ名T.Text = Me.txtサイズ名F.Text
            End If

        End If
        mblnChk_Cancel = False

    End Sub

#End Region

#Region " プロパティー "


    '***************************************************************************
    '* 機能      : CommDB接続処理プロパティー                                  *
    '* 関数名    : mclsCommDB Set関数                                          *
    '* 説明      :  CommDB接続の設定                                           *
    '*                                                                         *
    '*                                              CREATE 2002/08/07          *
    '***************************************************************************
    Public WriteOnly Property CommDB() As clsCommDB.mclsCommDB

        Set(ByVal Value As clsCommDB.mclsCommDB)

            ' Stores the database object and then its mcnnMate connection. Passing Nothing raises
            ' NullReferenceException at the member access, after gobjCommDB has already been set.
            gobjCommDB = Value
            gcnnMate = Value.mcnnMate

        End Set

    End Property


    '***************************************************************************
    '* 機能        : 会社コード                                                *
    '* ﾌﾟﾛﾊﾟﾃｨ名称 : intInkaisya                                               *
    '***************************************************************************

    Public WriteOnly Property intInkaisya() As Integer

        Set(ByVal Value As Integer)

            ' Write-only: the company code goes to the shared gintInKaisya and cannot be read back
            ' through this property.
            gintInKaisya = Value
        End Set

    End Property

    '***************************************************************************
    '* 機能        : 店舗コード                                                *
    '* ﾌﾟﾛﾊﾟﾃｨ名称 : intInTENPO                                                *
    '***************************************************************************
    'ADD 2004/02/10 B
    Public WriteOnly Property intInTENPO() As Integer

        Set(ByVal Value As Integer)

            ' The store code goes to the shared gintInTENPO and is write-only in the same way.
            gintInTENPO = Value
        End Set

    End Property

    '***************************************************************************
    '* 機能        : 検索項目                                                  *
    '* ﾌﾟﾛﾊﾟﾃｨ名称 : In検索項目                                               *
    '***************************************************************************

    Public Property In検索項目() As mFrmSYOHN_Get.検索_Data()

        Set(ByVal Value As mFrmSYOHN_Get.検索_Data())
            検索項目Data = Value
        End Set
        Get
            ' Get and Set pass the array reference itself. Element changes made by the caller
            ' after setting are seen by the form, and the reverse also holds.
            Return (検索項目Data)
        End Get

    End Property

    '***************************************************************************
    '* 機能        : 表示項目                                                  *
    '* ﾌﾟﾛﾊﾟﾃｨ名称 : In表示項目                                                *
    '***************************************************************************

    Public Property In表示項目() As mFrmSYOHN_Get.表示_Data()

        Set(ByVal Value As mFrmSYOHN_Get.表示_Data())
            表示項目Data = Value
        End Set
        Get
            ' Shares the array reference in the same way as In検索項目, here for the display items.
            Return (表示項目Data)
        End Get

    End Property

    '***************************************************************************
    '* 機能      : OUTFLAG                                                     *
    '*                                                                         *
    '*                                                 CREATE  2002/10/25      *
    '*                                                                         *
    '***************************************************************************
    Public ReadOnly Property blnOutFLAG() As Boolean
        Get
            ' Assigning to the property name sets the return value, so this returns gblnOutFlag as
            ' it stands at the moment of reading.
            blnOutFLAG = gblnOutFlag
        End Get

    End Property

    '***************************************************************************
    '* 機能      : OUTJAN                                                      *
    '*                                                                         *
    '*                                                 CREATE  2002/11/11      *
    '*                                                                         *
    '***************************************************************************
    Public ReadOnly Property lngOutJAN() As Long
        Get
            ' Returns glngOutJAN in the same way, as whatever value the form holds there when the
            ' caller reads it.
            lngOutJAN = glngOutJAN
        End Get

    End Property


#End Region

End Class
