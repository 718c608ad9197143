' Part of the lookup form that copies settings passed in by a calling form into the form's own
' item tables, rebuilds the result grid's columns, and handles the two department combo boxes. The
' display setup first overlays the caller's display items when any were given. It then builds
' gdtbDisplay from the enabled items, sorts that table by position and creates one grid column per
' row. The From and To department combos share gdtbBumon and one pair of saved-bounds fields. Each
' combo widens when it drops down and is restored on close or commit, and a committed choice
' writes the chosen code and name into the matching text box and label.
Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form

    'コンボボックスを使用するようになった # 2004/05/07 #
    '-- フォーカスの入出力時にコンボを閉じてから、UIを切り替える

#Region "定数の宣言"


#End Region

#Region "パブリック変数宣言"

#End Region

    '-------------------------------------------------------------------
    '*  処理説明  :   親フォームよりの検索画面設定処理
    '*  引数      :   
    '*  戻り値    :   
    '*  備考      :   検索画面の保存
    '-------------------------------------------------------------------
    Private Sub sub親よりの検索画面設定()
        ' ******************************************************************************
        ' *  機能   : 親フォームよりの検索画面設定処理
        ' *  説明   : 検索画面の保存
        ' *  戻り値 :
        ' ******************************************************************************
        Dim i As Integer
        ' Only the first half of the item slots is walked, and CInt rounds halves to even, so a
        ' mintMax_項目 of 9 gives 4.5, which rounds to 4 items.
        For i = 1 To CInt(mintMax_項目 / 2)
            ' Initial From/To range values are copied for both WHERE and USER_SET1 entries, and
            ' any other setting leaves the item's defaults untouched.
            Select Case 検索項目Data(i).gintSet
                Case Get_Form.WHERE, Get_Form.USER_SET1
                    Select Case i
                        ' Items 12 to 14 keep their range as strings and every other item keeps it
                        ' as Long values, so the matching pair of fields is copied.
                        Case 12 To 14   '仕入先
                            gudt項目Data(i).mstrInitFrom = 検索項目Data(i).mstrInitFrom
                            gudt項目Data(i).mstrInitTo = 検索項目Data(i).mstrInitTo
                        Case Else
                            gudt項目Data(i).mlngInitFrom = 検索項目Data(i).mlngInitFrom
                            gudt項目Data(i).mlngInitTo = 検索項目Data(i).mlngInitTo
                    End Select
            End Select

            ' Only USER_SET1 entries also take over the caller's name, usage, key, layout, tab
            ' order and input attributes.
            If 検索項目Data(i).gintSet = Get_Form.USER_SET1 Then
                gudt項目Data(i).mstrName = 検索項目Data(i).mstrName '項目名称
                gudt項目Data(i).mintFlag = 検索項目Data(i).mintFlag '使用区分
                gudt項目Data(i).mintKey = 検索項目Data(i).mintKey  'キー区分
                gudt項目Data(i).mintPosX = 検索項目Data(i).mintPosX 'ラベルｘ座標
                gudt項目Data(i).mintPosY = 検索項目Data(i).mintPosY 'ラベルｙ座標
                gudt項目Data(i).mintIndex = 検索項目Data(i).mintIndex '行インデックス
                gudt項目Data(i).mintTabStop = 検索項目Data(i).mintTabStop 'TABSTOP 0=しない -1=する
                gudt項目Data(i).mintHome = 検索項目Data(i).mintHome
                gudt項目Data(i).mintOrder = 検索項目Data(i).mintOrder
                gudt項目Data(i).mintNoteFlag = 検索項目Data(i).mintNoteFlag '同降F
                gudt項目Data(i).mstrNoteContents = 検索項目Data(i).mstrNoteContents '同行内容
                gudt項目Data(i).mintToTxtFlag = 検索項目Data(i).mintToTxtFlag '範囲指定
                gudt項目Data(i).mintNnsMaxByte = 検索項目Data(i).mintNnsMaxByte '入力規制
                gudt項目Data(i).mintCopyFlag = 検索項目Data(i).mintCopyFlag
                gudt項目Data(i).mstrMemo1 = 検索項目Data(i).mstrMemo1
                gudt項目Data(i).mstrMemo2 = 検索項目Data(i).mstrMemo2
            End If

        Next i

    End Sub
    '-------------------------------------------------------------------
    '*  処理説明  :   表示項目セット処理
    '*  引数      :   
    '*  戻り値    :   
    '*  備考      :   Gridの設定データーを初期値に戻す
    '-------------------------------------------------------------------
    Private Sub sub表示項目セット処理()
        ' ******************************************************************************
        ' *  機能   : 表示項目セット処理
        ' *  説明   :
        ' *  戻り値 :
        ' ******************************************************************************
        Dim j As Integer
        Dim dtTemp As DataTable
        '
        '表示項目の初期値設定
        If 表示項目Data Is Nothing Then
        Else
            ' The caller's display items are merged first, so the enabled flags and positions read
            ' below already reflect them.
            Call sub親よりの表示画面設定()
        End If


        ' The table is rebuilt from scratch each time, and only items whose flag is 1 get a row,
        ' keyed by their slot number in CODE.
        gdtbDisplay.Clear()
        For j = 1 To C_レポートコード
            If gudt表示Data(j).mintFlag = 1 Then
                Dim dr As DataRow = gdtbDisplay.NewRow
                dr.Item("CODE") = j
                dr.Item("TEXT") = gudt表示Data(j).mstrText.Trim
                dr.Item("DATA") = gudt表示Data(j).mstrData.Trim
                dr.Item("POS") = gudt表示Data(j).mintPos
                dr.Item("WIDTH") = gudt表示Data(j).mintWidth
                gdtbDisplay.Rows.Add(dr)
            End If
        Next j
        'Public表示単項目の座標でソート
        Dim objView As DataView
        ' Rows are copied in POS order into an empty clone of the table, and the clone then
        ' replaces gdtbDisplay, so later code can read the rows by index in ascending position.
        objView = gdtbDisplay.DefaultView
        dtTemp = gdtbDisplay.Clone
        objView.Sort = "POS"
        Dim objDRV As DataRowView
        Dim obj As Object
        For Each obj In objView
            objDRV = CType(obj, DataRowView)
            dtTemp.ImportRow(objDRV.Row)
        Next
        gdtbDisplay.Clear()
        gdtbDisplay = dtTemp
        'データグリッドの設定
        Dim intInserIndex As Integer
        Dim intColIndex As Integer
        Dim row As DataRow
        Dim dgvColumn As DataGridViewTextBoxColumn
        ' This is the index of the last sorted row; with no enabled items it is -1, the loop below
        ' never runs and the grid is left without columns.
        intColIndex = gdtbDisplay.Rows.Count - 1
        'グリッドクリア!!!!!!!!
        For j = dgvDisplay.Columns.Count - 1 To 0 Step -1
            dgvDisplay.Columns.RemoveAt(j)
        Next
        'データグリッドの設定
        For j = intColIndex To 0 Step -1
            row = gdtbDisplay.Rows(j)
            intInserIndex = row.Item("CODE")
            dgvColumn = New DataGridViewTextBoxColumn
            dgvColumn.HeaderText = row.Item("TEXT")
            ' Name and DataPropertyName both take the DATA field name, so the column binds to the
            ' source column of that name.
            dgvColumn.Name = row.Item("DATA")
            dgvColumn.DataPropertyName = row.Item("DATA")
            dgvColumn.SortMode = DataGridViewColumnSortMode.Automatic
            dgvColumn.Width = row.Item("WIDTH")
            ' The slot number from CODE decides the cell format and alignment, and slots not
            ' listed here, such as 11, keep the default style.
            Select Case intInserIndex
                Case 1, 3, 5, 7, 9, 13, 15, 18, 21, 28 '数値
                    dgvColumn.DefaultCellStyle.Format = "0"
                    dgvColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case 2, 4, 6, 8, 10, 12, 14, 16, 19, 20, 26, 27 '文字
                    dgvColumn.DefaultCellStyle.Format = ""
                    dgvColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' For a numeric value the slashes are literal, so 12345678 shows as 1234/56/78.
                Case 17 '年月日    
                    dgvColumn.DefaultCellStyle.Format = "0000/00/00"
                    dgvColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Amounts get thousands separators, so 1234567 shows as 1,234,567.
                Case 22 To 25 '金額
                    dgvColumn.DefaultCellStyle.Format = "#,##0"
                    dgvColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
            '
            Me.dgvDisplay.Columns.Insert(0, dgvColumn)
            dgvColumn = Nothing
        Next
        '
    End Sub
    '-------------------------------------------------------------------
    '*  処理説明  :   親フォームよりの表示画面設定処理
    '*  引数      :   
    '*  戻り値    :   
    '*  備考      :   表示画面の保存
    '-------------------------------------------------------------------
    Private Sub sub親よりの表示画面設定()
        ' ******************************************************************************
        ' *  機能   : 親フォームよりの表示画面設定処理
        ' *  説明   : 表示画面の保存
        ' *  戻り値 :
        ' ******************************************************************************
        Dim i As Integer
        ' Only WHERE entries override the form's display defaults, and copying name, data field,
        ' flag, position and width together keeps each slot complete for the grid build.
        For i = 1 To C_売価抜き
            If 表示項目Data(i).gintSet = Get_Form.WHERE Then
                gudt表示Data(i).mstrText = 表示項目Data(i).mstrText '項目名称
                gudt表示Data(i).mstrData = 表示項目Data(i).mstrData 'データ項目名 
                gudt表示Data(i).mintFlag = 表示項目Data(i).mintFlag '使用区分
                gudt表示Data(i).mintPos = 表示項目Data(i).mintPos 'インデックス
                gudt表示Data(i).mintWidth = 表示項目Data(i).mintWidth '表示幅
            End If
        Next i
    End Sub

    'コンボボックスを使用するようになった # 2004/05/07 #
    Private Sub subCbo部門FT_Set()
        With cbo部門F
            ' Both combos use the same table; the To combo has a binding context of its own, so
            ' each keeps its own current position.
            .DataSource = gdtbBumon
            ' The list shows the NM column, while the handlers below read CD and NM straight from
            ' gdtbBumon rows.
            .DisplayMember = "NM"
        End With
        With cbo部門T
            .BindingContext = New BindingContext
            .DataSource = gdtbBumon
            .DisplayMember = "NM"
        End With
    End Sub

    Private Sub cbo部門F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門F.DropDown
        With cbo部門F
            ' Left and width go into fields shared with the To combo, so the close and commit
            ' handlers restore whichever combo dropped down last. The new width keeps the right
            ' edge fixed while the left edge moves to the text box; with the text box at 100 and
            ' the combo at 160 with width 20, the combo spans 100 to 180.
            intSaveBumonLeft = .Left
            intSaveBumonWidth = .Width
            '-- リストを伸ばす
            .SetBounds(txt部門F.Left, .Top, intSaveBumonLeft - txt部門F.Left + _
                       .Size.Width, .Height)

            .MaxDropDownItems = 10
        End With
    End Sub

    Private Sub cbo部門F_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) _
                               Handles cbo部門F.DropDownClosed
        With Me.cbo部門F
            '-- サイズを元に戻す
            .SetBounds(intSaveBumonLeft, .Top, intSaveBumonWidth, .Height)
            ' The redraw shows the restored size at once, before focus moves on.
            Me.cbo部門F.Refresh()

            ' Focus goes to the next tab-stop control after the code box, wrapping at the end of
            ' the tab order, so the combo does not keep focus after closing.
            Me.SelectNextControl(Me.txt部門F, True, True, True, True)
        End With
    End Sub

    Private Sub cbo部門F_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                 Handles cbo部門F.SelectionChangeCommitted
        ' The selected index is used as a row index into gdtbBumon, which relies on the combo
        ' listing the table's rows in their stored order.
        Dim dr As DataRow = gdtbBumon.Rows(cbo部門F.SelectedIndex)
        With Me.cbo部門F
            '-- サイズを元に戻す
            .SetBounds(intSaveBumonLeft, .Top, intSaveBumonWidth, .Height)
            Me.cbo部門F.Refresh()
        End With
        ' The code is shown without zero padding, so a CD of 7 becomes "7", and the name goes into
        ' the label beside it.
        Me.txt部門F.Text = Format(CType(dr.Item("CD"), Long), "####0")
        lbl部門F.Text = dr.Item("NM").ToString
        Me.SelectNextControl(Me.txt部門F, True, True, True, True)
    End Sub

    Private Sub cbo部門T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo部門T.DropDown
        With cbo部門T
            ' This is the same widening as the From combo, measured from the To text box and saved
            ' into the same shared fields.
            intSaveBumonLeft = .Left
            intSaveBumonWidth = .Width
            '-- リストを伸ばす
            .SetBounds(txt部門T.Left, .Top, intSaveBumonLeft - txt部門T.Left + _
                       .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub
    '----------------------------------------------------------------------
    '*  処理説明  :   部門 エンド
    '----------------------------------------------------------------------
    Private Sub cbo部門T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) _
                               Handles cbo部門T.DropDownClosed
        With Me.cbo部門T
            '-- サイズを元に戻す
            .SetBounds(intSaveBumonLeft, .Top, intSaveBumonWidth, .Height)
            Me.cbo部門T.Refresh()

            ' As on the From side, focus leaves the combo for the control after the To code box.
            Me.SelectNextControl(Me.txt部門T, True, True, True, True)
        End With
    End Sub
    '----------------------------------------------------------------------
    '*  処理説明  :   部門 エンド
    '----------------------------------------------------------------------
    Private Sub cbo部門T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                 Handles cbo部門T.SelectionChangeCommitted
        ' The row lookup by selected index relies on the same table order as the From combo.
        Dim dr As DataRow = gdtbBumon.Rows(cbo部門T.SelectedIndex)
        With Me.cbo部門T
            '-- サイズを元に戻す
            .SetBounds(intSaveBumonLeft, .Top, intSaveBumonWidth, .Height)
            Me.cbo部門T.Refresh()
        End With

        ' The code and name from the chosen row fill the To text box and label, shown without zero
        ' padding.
        Me.txt部門T.Text = Format(CType(dr.Item("CD"), Integer), "####0")
        lbl部門T.Text = dr.Item("NM").ToString
        Me.SelectNextControl(Me.txt部門T, True, True, True, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only when called through Dispose and not during
        ' finalization, while the base form is disposed in both cases.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
