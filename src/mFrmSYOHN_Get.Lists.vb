' Fills the form's paired From/To pickers for store, department, maker, class, supplier, color and
' size from shared DataTables held in ModSYOHN_Get_Main, and handles user picks in them.
' subコンボボックスデータ設定 loads each table, may reorder its rows by name, and then binds it. The selection
' handlers later fetch the chosen row by its index in that same table, so the combo's item order
' and the table's row order must stay in step. While a list is open, the combo is stretched
' leftward over its code text box; its old bounds are kept in a Left/Width field pair shared by
' the F and T combo of one kind. Those bounds are put back when the list closes or an item is
' committed, and a commit copies the row's CD into the text box and its NM into the label.
Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form


#Region " 処理 "
    ''' <summary>
    ''' Runs when the user commits a pick in cboクラスT: it restores the bounds kept in
    ''' intSaveClassLeft/intSaveClassWidth, then shows the class code and name.
    ''' </summary>
    Private Sub cboクラスT_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.SelectionChangeCommitted

        Dim drw As DataRow
        ' SelectedIndex is used directly as a row index. This holds only while the bound list
        ' shows rows in their stored order, which SubCboBox_Sort keeps by copying rows rather than
        ' leaving a sort on the view.
        drw = ModSYOHN_Get_Main.gdtbClass.Rows(cboクラスT.SelectedIndex)

        With cboクラスT
            .SetBounds(intSaveClassLeft, .Top, intSaveClassWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        ' "####0" prints at least one digit with no padding or separators: CD 42 gives "42" and CD
        ' 0 gives "0". CD must convert to an integer.
        txtクラスT.Text = Format(CInt(drw("CD")), "####0")                                    '//  コードをコントロールに表示
        lblクラスT.Text = drw("NM").ToString()

        ' Moves focus forward to the next tab stop after txtクラスT, looking into nested containers
        ' and wrapping at the end.
        Me.SelectNextControl(txtクラスT, True, True, True, True)

    End Sub
#End Region

#Region "◇コンボボックスのデータ設定 subコンボボックスデータ設定"
    '********************************************************************************
    '*  機能     ：  コンボボックスにデータを設定します
    '*  返り値   ：  なし
    '*  機能説明 ：Public
    '********************************************************************************
    Public Sub subコンボボックスデータ設定()

        '▼店舗
        subGetTenpoNM()

        ' Only setting 1 reorders the rows; any other value leaves them as the loader produced
        ' them. The sort must finish before binding, because it replaces the table object that
        ' subCbo店舗_Set then binds.
        Select Case ModSYOHN_Get_Main.gintDispSort_03
            Case 1  '//コード順
                Call SubCboBox_Sort(ModSYOHN_Get_Main.gdtbTenpo)

        End Select
        Call subCbo店舗_Set()
        '▲店舗

        '▼部門
        subGetBumonNM()

        ' Same pattern as the store block: optional reorder of gdtbBumon, then binding.
        Select Case ModSYOHN_Get_Main.gintDispSort_05
            Case 1  '//コード順
                Call SubCboBox_Sort(ModSYOHN_Get_Main.gdtbBumon)

        End Select
        Call subCbo部門FT_Set()
        '▲部門

        '▼メーカー
        subGetMakerNM()

        Select Case ModSYOHN_Get_Main.gintDispSort_09
            Case 1  '//コード順
                Call SubCboBox_Sort(ModSYOHN_Get_Main.gdtbMaker)

        End Select
        Call subCboメーカーFT_Set()
        '▲メーカー

        '▼クラス
        subGetClassNM()

        Select Case ModSYOHN_Get_Main.gintDispSort_23
            Case 1  '//コード順
                Call SubCboBox_Sort(ModSYOHN_Get_Main.gdtbClass)

        End Select
        Call subCboクラスFT_Set()
        '▲クラス

        '▼仕入先
        subGetSiireNM()

        Select Case ModSYOHN_Get_Main.gintDispSort_08
            Case 1  '//コード順
                Call SubCboBox_Sort(ModSYOHN_Get_Main.gdtbSiire)

        End Select
        Call subCbo仕入FT_Set()
        '▲仕入先

        '▼カラー
        subGetcolorNM()

        ' Color follows the same load, optional sort, bind sequence, driven by its own
        ' display-sort setting.
        Select Case ModSYOHN_Get_Main.gintDispSort_1308
            Case 1  '//コード順
                Call SubCboBox_Sort(ModSYOHN_Get_Main.gdtbColor)

        End Select
        Call subCboカラーFT_Set()


        '▼サイズ
        subGetSizeNM()

        Select Case ModSYOHN_Get_Main.gintDispSort_1306
            Case 1  '//コード順
                Call SubCboBox_Sort(ModSYOHN_Get_Main.gdtbSize)

        End Select
        Call subCboサイズFT_Set()
        '▲サイズ

    End Sub

    ''' <summary>
    ''' Reorders rows physically by the NM column. It sorts the DefaultView, copies the rows in view
    ''' order into an empty clone, clears the original, and points the ByRef parameter at the copy.
    ''' Example: rows named B, A, C come back as A, B, C at indexes 0, 1, 2.
    ''' </summary>
    Private Sub SubCboBox_Sort(ByRef dtbtable As DataTable)

        Dim DataView1 As DataView
        Dim sortStr As String
        Dim dtb As DataTable
        Dim dtr As DataRowView

        ' No ASC/DESC is given, so the view sorts ascending.
        sortStr = " NM "
        DataView1 = dtbtable.DefaultView
        ' Clone copies columns and constraints but no rows, giving an empty table with the same
        ' layout.
        dtb = dtbtable.Clone
        DataView1.Sort = sortStr
        ' The view enumerates in sorted order, so ImportRow appends rows to dtb in that order.
        For Each dtr In DataView1
            dtb.ImportRow(dtr.Row)
        Next
        ' The clear must come after the copy, because the view draws its rows from this table;
        ' clearing first would leave nothing to import.
        dtbtable.Clear()
        ' Because the parameter is ByRef, the caller's variable now holds the sorted copy. With
        ' ByVal, the caller would be left holding the cleared table.
        dtbtable = dtb

    End Sub

#End Region

#Region "サイズFT"
    ''' <summary>
    ''' F and T bind to the same table, each in a binding context of its own, so picking an item in
    ''' one leaves the other where it was.
    ''' </summary>
    Private Sub subCboサイズFT_Set()

        With cboサイズF
            .DataSource = ModSYOHN_Get_Main.gdtbSize
            .DisplayMember = "NM"
        End With

        With cboサイズT
            .BindingContext = New BindingContext
            .DataSource = ModSYOHN_Get_Main.gdtbSize
            .DisplayMember = "NM"
        End With

    End Sub
#End Region

#Region "FT:サイズFｻｰﾁ用(ﾄﾞﾛｯﾌﾟﾀﾞｳﾝ)処理・・・cboサイズF_DropDown,cboサイズF_DropDownClose,cboサイズF_SelectionChangeCommited"
    ''' <summary>
    ''' Saves the current bounds and then moves the left edge to txtサイズF.Left while keeping the
    ''' right edge fixed: width = (savedLeft − textLeft) + width. Example: a combo at Left 200,
    ''' Width 150 with its text box at Left 120 becomes Left 120, Width 230, so the right edge stays
    ''' at 350.
    ''' </summary>
    Private Sub cboサイズF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズF.DropDown

        With cboサイズF
            intSaveSizeLeft = .Left                              '//  Left pos
            intSaveSizeWidth = .Width                            '//  幅
            .SetBounds(txtサイズF.Left, .Top, ((intSaveSizeLeft - txtサイズF.Left) + .Size.Width), .Height)
            ' The open list shows up to 10 items before it scrolls.
            .MaxDropDownItems = 10
        End With

    End Sub

    ''' <summary>
    ''' Restoring here also covers a close without any pick. The commit handler restores the same
    ''' saved values, so running both leaves the same bounds.
    ''' </summary>
    Private Sub cboサイズF_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズF.DropDownClosed

        With cboサイズF
            .SetBounds(intSaveSizeLeft, .Top, intSaveSizeWidth, .Height)      '//  元の大きさに戻す
            ' Repaints the control so the area it covered while stretched is redrawn at the
            ' restored size.
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        Me.SelectNextControl(txtサイズF, True, True, True, True)

    End Sub

    Private Sub cboサイズF_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズF.SelectionChangeCommitted

        Dim drw As DataRow
        ' Item n of cboサイズF maps to row n of gdtbSize, under the same ordering rule as the class
        ' picker.
        drw = ModSYOHN_Get_Main.gdtbSize.Rows(cboサイズF.SelectedIndex)

        With cboサイズF
            .SetBounds(intSaveSizeLeft, .Top, intSaveSizeWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        ' CD must convert to a Long for the code to display.
        txtサイズF.Text = Format(CLng(drw("CD")), "####0")                                    '//  コードをコントロールに表示
        lblサイズF.Text = drw("NM").ToString()

        Me.SelectNextControl(txtサイズF, True, True, True, True)

    End Sub
#End Region

#Region "FT:サイズTｻｰﾁ用(ﾄﾞﾛｯﾌﾟﾀﾞｳﾝ)処理・・・cboサイズT_DropDown,cboサイズT_DropDownClosed,cboサイズT_SelectionChangeCommited"
    ''' <summary>
    ''' Writes the same intSaveSize fields as the F combo. This works because a handler saves the
    ''' bounds each time its list opens, so only one saved set is in use at a time.
    ''' </summary>
    Private Sub cboサイズT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズT.DropDown

        With cboサイズT
            intSaveSizeLeft = .Left                              '//  Left pos
            intSaveSizeWidth = .Width                            '//  幅
            .SetBounds(txtサイズT.Left, .Top, ((intSaveSizeLeft - txtサイズT.Left) + .Size.Width), .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    Private Sub cboサイズT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズT.DropDownClosed

        With cboサイズT
            .SetBounds(intSaveSizeLeft, .Top, intSaveSizeWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        Me.SelectNextControl(txtサイズT, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Mirrors the F handler, but writes into txtサイズT and lblサイズT.
    ''' </summary>
    Private Sub cboサイズT_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズT.SelectionChangeCommitted

        Dim drw As DataRow
        drw = ModSYOHN_Get_Main.gdtbSize.Rows(cboサイズT.SelectedIndex)

        With cboサイズT
            .SetBounds(intSaveSizeLeft, .Top, intSaveSizeWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        txtサイズT.Text = Format(CInt(drw("CD")), "####0")                                    '//  コードをコントロールに表示
        lblサイズT.Text = drw("NM").ToString()

        Me.SelectNextControl(txtサイズT, True, True, True, True)

    End Sub
#End Region

#Region "FT:メーカー(ﾄﾞﾛｯﾌﾟﾀﾞｳﾝ)処理・・・cboメーカーFT_DropDown,cboメーカーFT_DropDownClose,cboメーカーFT_SelectionChangeCommited"


#Region "  FT:メーカーFｻｰﾁ用(ﾄﾞﾛｯﾌﾟﾀﾞｳﾝ)処理・・・cboメーカーF_DropDown,cboメーカーF_DropDownClose,cboメーカーF_SelectionChangeCommited"
    ''' <summary>
    ''' Binds both maker combos to gdtbMaker. T gets a fresh BindingContext so its current position
    ''' is tracked apart from F's, and a pick in one does not move the other.
    ''' </summary>
    Private Sub subCboメーカーFT_Set()

        With cboメーカーF
            .DataSource = ModSYOHN_Get_Main.gdtbMaker
            .DisplayMember = "NM"
        End With

        With cboメーカーT
            .BindingContext = New BindingContext
            .DataSource = ModSYOHN_Get_Main.gdtbMaker
            .DisplayMember = "NM"
        End With

    End Sub

    ''' <summary>
    ''' Stretches cboメーカーF over txtメーカーF with the same right-edge-preserving formula; the old bounds
    ''' go into intSaveMakerLeft/Width.
    ''' </summary>
    Private Sub cboメーカーF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーF.DropDown

        With cboメーカーF
            intSaveMakerLeft = .Left                              '//  Left pos
            intSaveMakerWidth = .Width                            '//  幅
            .SetBounds(txtメーカーF.Left, .Top, ((intSaveMakerLeft - txtメーカーF.Left) + .Size.Width), .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    Private Sub cboメーカーF_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーF.DropDownClosed

        With cboメーカーF
            .SetBounds(intSaveMakerLeft, .Top, intSaveMakerWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        Me.SelectNextControl(txtメーカーF, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Reads the picked row from gdtbMaker by index, restores the combo's bounds, and shows the
    ''' maker code and name.
    ''' </summary>
    Private Sub cboメーカーF_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーF.SelectionChangeCommitted

        Dim drw As DataRow
        drw = ModSYOHN_Get_Main.gdtbMaker.Rows(cboメーカーF.SelectedIndex)

        With cboメーカーF
            .SetBounds(intSaveMakerLeft, .Top, intSaveMakerWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        txtメーカーF.Text = Format(CLng(drw("CD")), "####0")                                    '//  コードをコントロールに表示
        lblメーカーF.Text = drw("NM").ToString()

        Me.SelectNextControl(txtメーカーF, True, True, True, True)

    End Sub
#End Region

#Region "  FT:メーカーTｻｰﾁ用(ﾄﾞﾛｯﾌﾟﾀﾞｳﾝ)処理・・・cboメーカーT_DropDown,cboメーカーT_DropDownClosed,cboメーカーT_SelectionChangeCommited"
    ''' <summary>
    ''' Shares intSaveMakerLeft/Width with the F combo; it overwrites them on every open before
    ''' stretching.
    ''' </summary>
    Private Sub cboメーカーT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーT.DropDown

        With cboメーカーT
            intSaveMakerLeft = .Left                              '//  Left pos
            intSaveMakerWidth = .Width                            '//  幅
            .SetBounds(txtメーカーT.Left, .Top, ((intSaveMakerLeft - txtメーカーT.Left) + .Size.Width), .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    Private Sub cboメーカーT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーT.DropDownClosed

        With cboメーカーT
            .SetBounds(intSaveMakerLeft, .Top, intSaveMakerWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        Me.SelectNextControl(txtメーカーT, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Same commit steps as the F handler, targeting txtメーカーT and lblメーカーT.
    ''' </summary>
    Private Sub cboメーカーT_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカーT.SelectionChangeCommitted

        Dim drw As DataRow
        drw = ModSYOHN_Get_Main.gdtbMaker.Rows(cboメーカーT.SelectedIndex)

        With cboメーカーT
            .SetBounds(intSaveMakerLeft, .Top, intSaveMakerWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        ' CD must fit an Integer here.
        txtメーカーT.Text = Format(CInt(drw("CD")), "####0")                                    '//  コードをコントロールに表示
        lblメーカーT.Text = drw("NM").ToString()

        Me.SelectNextControl(txtメーカーT, True, True, True, True)

    End Sub
#End Region
#End Region

#Region "FT:店舗(ドロップダウン)処理・・・cboMT店舗_DropDown,cboMT店舗_DropDownClose,cboMT店舗_SelectionChangeCommited"

#Region "FT:  店舗Fサーチ用(ドロップダウン)処理・・・cbo店舗F_DropDown,cbo店舗F_DropDownClose,cbo店舗F_SelectionChangeCommited"
    ''' <summary>
    ''' Both store combos share gdtbTenpo, each with a binding position of its own.
    ''' </summary>
    Private Sub subCbo店舗_Set()

        ' The F store combo uses the form's own binding context; the T combo below gets a separate
        ' one.
        With cbo店舗F
            .DataSource = ModSYOHN_Get_Main.gdtbTenpo
            .DisplayMember = "NM"

        End With

        With cbo店舗T
            .BindingContext = New BindingContext
            .DataSource = ModSYOHN_Get_Main.gdtbTenpo
            .DisplayMember = "NM"
        End With


    End Sub
    ''' <summary>
    ''' Despite its name, this handles only cbo店舗F. It stretches the combo over txt店舗F and saves the
    ''' old bounds in intSaveTenpoLeft/Width.
    ''' </summary>
    Private Sub cbo店舗_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗F.DropDown

        With cbo店舗F
            intSaveTenpoLeft = .Left                              '//  Left pos
            intSaveTenpoWidth = .Width                            '//  幅
            .SetBounds(txt店舗F.Left, .Top, ((intSaveTenpoLeft - txt店舗F.Left) + .Size.Width), .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    ''' <summary>
    ''' Restores cbo店舗F from the saved store bounds and then passes focus beyond txt店舗F.
    ''' </summary>
    Private Sub cbo店舗_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗F.DropDownClosed


        With cbo店舗F
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja

        End With

        Me.SelectNextControl(txt店舗F, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Commit handler for cbo店舗F only: it maps the index to a gdtbTenpo row and shows its CD and
    ''' NM.
    ''' </summary>
    Private Sub cbo店舗_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗F.SelectionChangeCommitted


        Dim drw As DataRow
        drw = ModSYOHN_Get_Main.gdtbTenpo.Rows(cbo店舗F.SelectedIndex)

        With cbo店舗F
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        txt店舗F.Text = Format(CLng(drw("CD")), "####0")                                    '//  コードをコントロールに表示
        lbl店舗F.Text = drw("NM").ToString()

        Me.SelectNextControl(txt店舗F, True, True, True, True)

    End Sub
#End Region

#Region "FT:  店舗Tサーチ用(ドロップダウン)処理・・・cbo店舗T_DropDown,cbo店舗T_DropDownClosed,cbo店舗T_SelectionChangeCommited"
    ''' <summary>
    ''' Same stretch for cbo店舗T, reusing the store bound fields that cbo店舗F also writes.
    ''' </summary>
    Private Sub cbo店舗T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗T.DropDown

        With cbo店舗T
            intSaveTenpoLeft = .Left                              '//  Left pos
            intSaveTenpoWidth = .Width                            '//  幅
            .SetBounds(txt店舗T.Left, .Top, ((intSaveTenpoLeft - txt店舗T.Left) + .Size.Width), .Height)
            .MaxDropDownItems = 10
        End With

    End Sub

    Private Sub cbo店舗T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗T.DropDownClosed

        With cbo店舗T
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja

        End With
        Me.SelectNextControl(txt店舗T, True, True, True, True)

    End Sub

    ''' <summary>
    ''' Final commit handler: it fills txt店舗T and lbl店舗T from the row at the picked index and then
    ''' moves focus on.
    ''' </summary>
    Private Sub cbo店舗T_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo店舗T.SelectionChangeCommitted


        Dim drw As DataRow
        drw = ModSYOHN_Get_Main.gdtbTenpo.Rows(cbo店舗T.SelectedIndex)

        With cbo店舗T
            .SetBounds(intSaveTenpoLeft, .Top, intSaveTenpoWidth, .Height)      '//  元の大きさに戻す
            .Refresh()                                                          '//  http://support.microsoft.com/kb/320211/ja
        End With

        txt店舗T.Text = Format(CInt(drw("CD")), "####0")                                    '//  コードをコントロールに表示
        lbl店舗T.Text = drw("NM").ToString()

        Me.SelectNextControl(txt店舗T, True, True, True, True)

    End Sub
#End Region

#End Region


End Class
