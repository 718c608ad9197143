' Tracks the cancel flag from function-key and mouse signals, binds the "from" and "to" supplier
' combo boxes to the shared supplier table, and defines three data structures. While a combo's
' list is open, the combo is widened leftwards to line up with its text box, and it returns to its
' old size when the list closes or a choice is committed. Committing a choice copies the row's
' code into the text box and its name into the label, then moves focus onward. Both combos store
' their saved size in the same two fields, so each must be restored before the other is opened.
Imports NnsTextBox.NnsTextBox
Imports frmSYOHN_get.mFrmSYOHN_Get
Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form

#Region "変数宣言"

    '仕入先コンボボックス使用時の位置保存変数

#End Region

#Region "キー押下・ダブルクリックのイベント"

    Private Sub CntFP_cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer) Handles CntFP.cntFkey_Mouse

        '押下キーからイベントコード取得
        '呼出し元からメッセージ戻し
        If e = False Then

            mblnChk_Cancel = False
            NnsTextBox.NnsTextBox.NnsExitCheckSh = True

        Else
            Select Case intI
                Case F終了, F中止, F検索, F選択
                    mblnChk_Cancel = True
                Case Else

            End Select
        End If
    End Sub


#End Region

#Region "コンボボックス設定"

    ''' <summary>
    ''' Both combos show the NM column of the same table. This must run before any selection is
    ''' committed, because the commit handlers read gdtbSiire by the combo's SelectedIndex.
    ''' </summary>
    Private Sub subCbo仕入FT_Set()

        With cbo仕入F
            .DataSource = gdtbSiire
            .DisplayMember = "NM"
        End With
        With cbo仕入T
            ' In WinForms, controls bound to the same source in one BindingContext share a current
            ' position. Giving the "to" combo its own context lets each combo keep its own
            ' selection.
            .BindingContext = New BindingContext
            .DataSource = gdtbSiire
            .DisplayMember = "NM"
        End With

    End Sub

#Region "仕入先"

    '----------------------------------------------------------------------
    '機能：仕入先EDITボックス初期設定（GOT使用時）
    '
    '引数：sender   :
    '      e        :
    '
    '戻値：なし
    '
    '備考：
    '----------------------------------------------------------------------
    Private Sub cbo仕入F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入F.DropDown

        With cbo仕入F
            intSavesiireLeft = .Left
            intSavesiireWidth = .Width
            ' The combo is stretched so that it starts at the text box's left edge while its right
            ' edge stays put. For example, with Left 200, Width 100 and a text box at 80, the new
            ' width is 200 - 80 + 100 = 220, so the combo spans 80 to 300.
            .SetBounds(txt仕入F.Left, .Top, intSavesiireLeft - txt仕入F.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    '----------------------------------------------------------------------
    '機能：仕入先EDITボックス終了処理（ENTER押下時）
    '
    '引数：sender   :
    '      e        :
    '
    '戻値：なし
    '
    '備考：
    '----------------------------------------------------------------------
    Private Sub cbo仕入F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入F.DropDownClosed

        With cbo仕入F
            ' Restores the position saved when the list opened. The values come from whichever
            ' combo opened last, because both combos write to the same fields.
            .SetBounds(intSavesiireLeft, .Top, intSavesiireWidth, .Height)
            .Refresh()
        End With
        ' Focus moves forward from the text box, counting only tab stops, looking inside nested
        ' containers and wrapping at the end.
        SelectNextControl(txt仕入F, True, True, True, True)

    End Sub

    '----------------------------------------------------------------------
    '機能：仕入先EDITボックスイベント処理（ENTER押下時）
    '
    '引数：sender   :
    '      e        :
    '
    '戻値：なし
    '
    '備考：
    '----------------------------------------------------------------------
    Private Sub cbo仕入F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入F.SelectionChangeCommitted

        Dim dtrSiire As DataRow

        ' The row is taken by list position, so this relies on the combo's order matching the
        ' order of gdtbSiire.Rows. It also assumes a selection exists, because an index of -1
        ' would fail here.
        dtrSiire = gdtbSiire.Rows.Item(cbo仕入F.SelectedIndex)

        With cbo仕入F
            .SetBounds(intSavesiireLeft, .Top, intSavesiireWidth, .Height)
            .Refresh()
        End With

        ' CD is converted to Long and written without leading zeros. For example, "00042" becomes
        ' "42" and 0 stays "0". A non-numeric CD makes the conversion throw.
        txt仕入F.Text = Format(CLng(dtrSiire("CD")), "####0")
        lbl仕入F.Text = dtrSiire("NM").ToString
        SelectNextControl(txt仕入F, True, True, True, True)

    End Sub

    '----------------------------------------------------------------------
    '機能：変換元仕入先名EDITボックス初期設定（GOT使用時）
    '
    '引数：sender   :
    '      e        :
    '
    '戻値：なし
    '
    '備考：
    '----------------------------------------------------------------------
    Private Sub cbo仕入T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入T.DropDown

        With cbo仕入T
            intSavesiireLeft = .Left
            intSavesiireWidth = .Width
            ' This applies the same leftward stretch as the "from" combo, but measures from
            ' txt仕入T.
            .SetBounds(txt仕入T.Left, .Top, intSavesiireLeft - txt仕入T.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    '----------------------------------------------------------------------
    '機能：変換元仕入先名EDITボックス終了処理（ENTER押下時）
    '
    '引数：sender   :
    '      e        :
    '
    '戻値：なし
    '
    '備考：
    '----------------------------------------------------------------------
    Private Sub cbo仕入T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入T.DropDownClosed

        With cbo仕入T
            .SetBounds(intSavesiireLeft, .Top, intSavesiireWidth, .Height)
            .Refresh()
        End With
        SelectNextControl(txt仕入T, True, True, True, True)

    End Sub

    '----------------------------------------------------------------------
    '機能：変換元仕入先名EDITボックスイベント処理（ENTER押下時）
    '
    '引数：sender   :
    '      e        :
    '
    '戻値：なし
    '
    '備考：
    '----------------------------------------------------------------------
    Private Sub cbo仕入T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入T.SelectionChangeCommitted

        Dim dtrSiire As DataRow

        dtrSiire = gdtbSiire.Rows.Item(cbo仕入T.SelectedIndex)

        With cbo仕入T
            .SetBounds(intSavesiireLeft, .Top, intSavesiireWidth, .Height)
            .Refresh()
        End With

        ' Unlike the "from" handler, this one converts CD with CInt. A code above the Integer
        ' range fails here even though the "from" side accepts it.
        txt仕入T.Text = Format(CInt(dtrSiire("CD")), "####0")
        lbl仕入T.Text = dtrSiire("NM").ToString
        SelectNextControl(txt仕入T, True, True, True, True)

    End Sub
#End Region

#End Region

#Region "構造体"

    ''' <summary>
    ''' Every field is a String, so values are kept as text and any numeric conversion is left to
    ''' the code that reads them.
    ''' </summary>
    Structure XmlData

        Public Xml名称 As String
        Public Xmlタイトル As String
        Public Xml店舗 As String
        Public Xml部門 As String
        Public Xmlメーカー As String
        Public Xmlクラス As String
        Public Xml登録日付 As String
        Public Xml棚番号 As String
        Public Xml商品名 As String
        Public Xml検索方法 As String
        Public Xml商品番号 As String

        'XMLファイル修正
        Public xml仕入先 As String

        'XMLファイル修正
        Public xmlカラー番号 As String

        'XMLファイル修正
        Public xmlサイズ番号 As String

        'XMLファイル修正
        Public xmlカラー名称 As String

        'XMLファイル修正
        Public xmlサイズ名称 As String

        Public xml品番 As String
        Public xmlレポート As String
        Public xmlコメント As String

        Public xml商品コード As String
        Public xml商品名前 As String
        Public xml部門コード As String
        Public xml部門名前 As String
        Public xmlメーカーコード As String
        Public xmlメーカー名前 As String
        Public xmlクラスコード As String
        Public xmlクラス名前 As String
        Public xml仕入コード As String
        Public xml仕入名前 As String
        Public xml品番コード As String
        Public xml品番名前 As String
        Public xmlカラーコード As String
        Public xmlカラー名前 As String
        Public xmlサイズコード As String
        Public xmlサイズ名前 As String
        Public xml登録日 As String
        Public xml棚番コード As String

        Public xml仕入税 As String
        Public xml売上税 As String
        Public xmlＭＩＸ As String

        Public xml原価込み As String
        Public xml原価抜き As String
        Public xml売価込み As String
        Public xml売価抜き As String

        Public xmlカラー As String
        Public xmlサイズ As String
        Public xmlレポートコード As String

    End Structure

    ''' <summary>
    ''' Integer and Long fields hold settings for one entry. mlngInitFrom and mlngInitTo keep
    ''' numeric start values alongside the text ones in mstrInitFrom and mstrInitTo.
    ''' </summary>
    Structure 検索_Data
        Public gintSet As Integer ' 0から順番にモードによって5個位のデータをセットしている
        Public mstrName As String
        Public mintFlag As Integer
        Public mintKey As Integer
        Public mintPosX As Integer
        Public mintPosY As Integer
        Public mintIndex As Integer
        Public mintTabStop As Integer
        Public mintHome As Integer
        Public mintOrder As Integer
        ' 追加フィールド
        Public mintNoteFlag As Integer
        Public mstrNoteContents As String
        Public mintToTxtFlag As Integer
        Public mlngInitFrom As Long
        Public mlngInitTo As Long
        Public mstrInitFrom As String
        Public mstrInitTo As String
        Public mintNnsMaxByte As Integer
        Public mintCopyFlag As Integer
        Public mstrMemo1 As String
        Public mstrMemo2 As String
    End Structure

    ''' <summary>
    ''' コントロールをPCTBLのデータそのものの情報にした (ver 1.7.0.1)
    ''' </summary>
    Structure 表示_Data
        ''' <summary>
        ''' Together with mstrText and mstrData, this holds an entry's text and data, while mintPos
        ''' and mintWidth store its placement as integers.
        ''' </summary>
        Public gintSet As Integer
        Public mstrText As String
        Public mstrData As String
        Public mintFlag As Integer
        Public mintPos As Integer
        Public mintWidth As Integer
    End Structure
#End Region

End Class
