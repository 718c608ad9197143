' Builds an Oracle SELECT over the product table SYOHN, outer-joined to its master tables, from
' the chosen display columns and the search fields on the form, and drives the colour and class
' lookup combo boxes that sit beside code text boxes. The column list comes from gdtbDisplay, the
' filter conditions from the flags in gudt項目Data and the F/T text boxes, and the company number
' gintInKaisya is used both inside the inline view and in the outer query. The pieces only form
' one valid statement when joined in the order column list, FncSQL_From_0, FncSQL_Where,
' FncSQL_From_1, because From_0 opens an inline view whose WHERE clause the Where output extends
' with " AND Y..." conditions and From_1 then closes it. The combo handlers widen a combo over its
' text box while the list is open, restore it afterwards, and copy the picked row's code and name
' into the text box and label, keeping the saved position in fields shared by the F and T combo of
' each list.
Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form

#Region " SQL作成処理 "
    ''' <summary>
    ''' Returns " SELECT " followed by one aliased expression per gdtbDisplay row, in row order,
    ''' with CODE choosing the column and DATA giving the alias. Numeric columns fall back to 0 and
    ''' text columns to a single space through NVL, so nulls from the outer joins never reach the
    ''' caller.
    ''' </summary>
    Private Function FncSQL_Item() As String
        Dim i As Integer
        Dim i項目数 As Integer
        Dim drw As DataRow
        Dim intコード As Integer
        Dim strデータ As String
        Dim strSQL As String

        strSQL = ""
        ' Last row index, so with no rows the loop does not run and only " SELECT " is returned.
        i項目数 = gdtbDisplay.Rows.Count - 1

        '項目指定項目
        strSQL = strSQL & " SELECT "
        For i = 0 To i項目数
            drw = gdtbDisplay.Rows(i)
            intコード = drw("CODE")
            strデータ = drw("DATA")

            ' Every expression after the first is preceded by a comma, so two display rows give
            ' "SELECT expr1 ,expr2".
            If i <> 0 Then
                strSQL = strSQL & " ,"
            End If

            ' Odd codes up to 15, and 18, are numeric code columns of A; the even codes here take
            ' the name column of the joined master table (B department, C maker, D class, E
            ' supplier, F colour, G size).
            Select Case intコード
                Case 1
                    strSQL = strSQL & "NVL(A.CD      ,0 ) AS " & strデータ
                Case 3
                    strSQL = strSQL & "NVL(A.BUMON   ,0 ) AS  " & strデータ
                Case 5
                    strSQL = strSQL & "NVL(A.MAKER   ,0 ) AS " & strデータ
                Case 7
                    strSQL = strSQL & "NVL(A.CLASS   ,0 ) AS  " & strデータ
                Case 9
                    strSQL = strSQL & "NVL(A.SIIRE   ,0 ) AS " & strデータ
                Case 13
                    strSQL = strSQL & "NVL(A.COLONO  ,0 ) AS  " & strデータ
                Case 15
                    strSQL = strSQL & "NVL(A.SIZENO  ,0 ) AS  " & strデータ
                Case 18
                    strSQL = strSQL & "NVL(A.TANABAN ,0 ) AS  " & strデータ

                Case 2
                    strSQL = strSQL & "NVL(A.NM    ,' ' ) AS  " & strデータ
                Case 4
                    strSQL = strSQL & "NVL(B.NM    ,' ' ) AS  " & strデータ
                Case 6
                    strSQL = strSQL & "NVL(C.NM    ,' ' ) AS  " & strデータ
                Case 8
                    strSQL = strSQL & "NVL(D.NM    ,' ' ) AS  " & strデータ
                Case 10
                    strSQL = strSQL & "NVL(E.NM    ,' ' ) AS  " & strデータ
                Case 14
                    strSQL = strSQL & "NVL(F.NM    ,' ' ) AS  " & strデータ
                Case 16
                    strSQL = strSQL & "NVL(G.NM    ,' ' ) AS  " & strデータ
                Case 19
                    ' Maps the tax flag to text: 0 or null gives 外税, 1 gives 内税, 2 gives 非課税, and
                    ' any other value gives 部門. Code 20 applies the same mapping to the sales tax
                    ' flag.
                    strSQL = strSQL & "DECODE(NVL(A.SIRTAX  ,0 ),0,'外税',DECODE(NVL(A.SIRTAX  ,0 ),1,'内税',DECODE(NVL(A.SIRTAX  ,0 ),2,'非課税', '部門'))) AS " & strデータ
                Case 20
                    strSQL = strSQL & "DECODE(NVL(A.URITAX  ,0 ),0,'外税',DECODE(NVL(A.URITAX  ,0 ),1,'内税',DECODE(NVL(A.URITAX  ,0 ),2,'非課税', '部門'))) AS " & strデータ


                ' Code 12 reads the name from H, which FncSQL_Where_1 joins on maker plus HINBAN
                ' rather than on a single code.
                Case 11
                    strSQL = strSQL & "NVL(A.HINBAN,' ' ) AS " & strデータ
                Case 12
                    strSQL = strSQL & "NVL(H.NM    ,' ' ) AS " & strデータ

                Case 17
                    strSQL = strSQL & "NVL(A.SETDATE ,0 ) AS " & strデータ
                Case 21
                    strSQL = strSQL & "NVL(A.MIX     ,0 ) AS " & strデータ
                Case 22
                    strSQL = strSQL & "NVL(A.DKINS   ,0 ) AS " & strデータ
                Case 23
                    strSQL = strSQL & "NVL(A.DKIN    ,0 ) AS " & strデータ
                Case 24
                    strSQL = strSQL & "NVL(A.UKINS   ,0 ) AS " & strデータ
                Case 25
                    strSQL = strSQL & "NVL(A.UKIN    ,0 ) AS " & strデータ
                Case 26
                    strSQL = strSQL & "NVL(A.COLOR ,' ' ) AS " & strデータ
                Case 27
                    strSQL = strSQL & "NVL(A.SSIZE ,' ' ) AS " & strデータ
                Case 28
                    strSQL = strSQL & "NVL(A.REPOT   ,0 ) AS " & strデータ
            End Select
        Next
        Return strSQL
    End Function

    ''' <summary>
    ''' Opens the FROM clause with the eight aliased tables plus an inline view Z. For each product
    ''' code, Z finds the lowest store number, so the outer query keeps one SYOHN row per code.
    ''' </summary>
    Private Function FncSQL_From_0() As String
        Dim strSQL As String

        strSQL = ""
        strSQL = strSQL & "  FROM SYOHN A, BUMON B, MAKER C, CLASS D, SIIRE E, SNAME F, SNAME G, HINBAN H ,"
        strSQL = strSQL & " ( SELECT NVL(Y.CD,0) AS ZJAN , MIN(NVL(Y.TENPO,0)) AS ZTENPO  "
        strSQL = strSQL & " FROM SYOHN Y "
        ' The fragment ends inside the view's WHERE clause; FncSQL_Where conditions start with "
        ' AND Y." and must be appended directly after it.
        strSQL = strSQL & " WHERE Y.KAISYA = " & gintInKaisya
        Return strSQL
    End Function
    ''' <summary>
    ''' Closes the inline view opened by FncSQL_From_0 and adds the outer WHERE clause, the master
    ''' joins and the final ordering.
    ''' </summary>
    Private Function FncSQL_From_1() As String
        Dim strSQL As String

        strSQL = ""
        strSQL = strSQL & " GROUP BY Y.CD "
        strSQL = strSQL & " ORDER BY Y.CD "
        strSQL = strSQL & "  ) Z  "
        strSQL = strSQL & " WHERE A.KAISYA = " & gintInKaisya
        ' Joining on both the minimum store and the code picks, for each code, exactly the store
        ' row that Z chose.
        strSQL = strSQL & "   AND A.TENPO  =  Z.ZTENPO "
        strSQL = strSQL & "   AND A.CD     =  Z.ZJAN "
        strSQL = strSQL & FncSQL_Where_1()
        strSQL = strSQL & " ORDER BY A.CD "
        Return strSQL
    End Function

    ''' <summary>
    ''' Collects the search conditions for every item whose flag is 1, as text that goes inside the
    ''' inline view's WHERE clause on alias Y. Items 7 and 8 are handled here; all others go to the
    ''' single-value or range builders, depending on mintToTxtFlag.
    ''' </summary>
    Private Function FncSQL_Where() As String
        Dim i As Integer
        Dim strSQL As String

        strSQL = ""

        ' The bound is half of mintMax_項目, so only the first half of gudt項目Data is read; for
        ' example a maximum of 30 scans items 1 to 15.
        For i = 1 To mintMax_項目 / 2
            With gudt項目Data(i)
                If .mintFlag = 1 Then            '指定された項目
                    Select Case i
                        Case 8
                            ' A product number of 0, or a hidden text box, adds no condition;
                            ' otherwise the code must contain the typed digits anywhere.
                            If CLng(txt商品番号.Text) = 0 Or txt商品番号.Visible = False Then
                            Else
                                strSQL = strSQL & "  AND  Y.CD LIKE '%" & txt商品番号.Text & "%'"
                            End If
                        Case 7
                            If txt商品名.Text = Nothing Then
                            Else
                                strSQL = strSQL & "  AND  Y.NM LIKE "
                                ' The prefix option gives 'text%', otherwise '%text%'; quotes are
                                ' doubled so a name like O'Neil stays inside the literal.
                                If rbn前方一致.Checked = True Then
                                    strSQL = strSQL & "'" & txt商品名.Text.Replace("'", "''") & "%'"
                                Else
                                    strSQL = strSQL & "'%" & txt商品名.Text.Replace("'", "''") & "%'"
                                End If
                            End If

                        Case Else

                            If .mintToTxtFlag = 0 Then          'FROM指定
                                strSQL = strSQL & FncSQL_Where_From(i)
                            Else                                'FROM〜TO指定
                                strSQL = strSQL & FncSQL_Where_Fromto(i)
                            End If

                    End Select
                End If
            End With
        Next

        Return strSQL

    End Function
    ''' <summary>
    ''' Builds one equality condition for item intI from its F text box, or returns an empty string
    ''' when the value is 0 or blank, meaning "no filter". Indexes 7, 8 and any value not listed
    ''' also give an empty string.
    ''' </summary>
    Private Function FncSQL_Where_From(ByVal intI As Integer) As String

        Dim strSQL As String

        strSQL = ""

        Select Case intI
            'マスター項目
            Case 1
                If CInt(txt店舗F.Text) = 0 Then
                Else
                    ' Format with "0" drops leading zeros, so "007" in the text box becomes
                    ' "Y.TENPO = 7".
                    strSQL = " AND Y.TENPO = " & Format(CInt(txt店舗F.Text), "0")
                End If

            Case 2
                If CInt(txt部門F.Text) = 0 Then
                Else
                    strSQL = " AND Y.BUMON = " & Format(CInt(txt部門F.Text), "0")
                End If

            Case 3
                If CInt(txtメーカーF.Text) = 0 Then
                Else
                    strSQL = " AND Y.MAKER = " & Format(CInt(txtメーカーF.Text), "0")
                End If
            Case 4
                If CInt(txtクラスF.Text) = 0 Then
                Else
                    strSQL = " AND Y.CLASS = " & Format(CInt(txtクラスF.Text), "0")
                End If

            Case 5
                ' Slashes are removed so a date typed with separators becomes the plain integer
                ' stored in SETDATE, and CInt then fails on text that is not numeric.
                If CInt(Replace(txt登録日付F.Text, "/", "")) = 0 Then
                Else
                    strSQL = " AND Y.SETDATE = " & Format(CInt(Replace(txt登録日付F.Text, "/", "")), "0")
                End If

            Case 6
                '棚番号専用
                If CInt(txt棚番号F.Text) = 0 Then
                Else
                    strSQL = " AND Y.TANABAN = " & Format(CInt(txt棚番号F.Text), "0")
                End If


            Case 9
                If CInt(txt仕入F.Text) = 0 Then
                Else
                    strSQL = " AND Y.SIIRE = " & Format(CInt(txt仕入F.Text), "0")
                End If
            Case 10
                If CInt(txtカラーF.Text) = 0 Then
                Else
                    strSQL = " AND Y.COLONO = " & Format(CInt(txtカラーF.Text), "0")
                End If
            Case 11
                If CInt(txtサイズF.Text) = 0 Then
                Else
                    strSQL = " AND Y.SIZENO = " & Format(CInt(txtサイズF.Text), "0")
                End If
            Case 12
                ' Text items are compared as literals, with quotes doubled; only the HINBAN case
                ' trims the typed text before using it.
                If txtカラー名F.Text.Trim = "" Then
                Else
                    strSQL = " AND Y.COLOR = '" & txtカラー名F.Text.Replace("'", "''") & "'"
                End If

            Case 13
                If txtサイズ名F.Text.Trim = "" Then
                Else
                    strSQL = " AND Y.SSIZE = '" & txtサイズ名F.Text.Replace("'", "''") & "'"
                End If

            Case 14
                If txt品番F.Text.Trim = "" Then
                Else
                    strSQL = " AND Y.HINBAN = '" & txt品番F.Text.Trim.Replace("'", "''") & "'"
                End If
            Case 15

                If CInt(txtレポートF.Text) = 0 Then
                Else
                    strSQL = " AND Y.REPOT = " & Format(CInt(txtレポートF.Text), "0")
                End If


        End Select

        Return strSQL

    End Function
    ''' <summary>
    ''' Builds a BETWEEN condition from the F and T text boxes of item intI. The condition is left
    ''' out only when From is 0 (or blank) and To is at or above the item's all-nines or all-z
    ''' ceiling, so the full default range costs nothing in the query.
    ''' </summary>
    Private Function FncSQL_Where_Fromto(ByVal intI As Integer) As String

        Dim strSQL As String

        strSQL = ""

        Select Case intI
            'マスター項目
            Case 1
                ' For example From 0 and To 99999 adds nothing, while From 0 and To 500 gives "
                ' AND Y.TENPO BETWEEN 0 AND 500"; a From above To gives a range that matches no
                ' rows.
                If CInt(txt店舗F.Text) = 0 And CInt(txt店舗T.Text) >= 99999 Then
                Else
                    strSQL = " AND Y.TENPO BETWEEN " & Format(CInt(txt店舗F.Text), "0") & " AND " & Format(CInt(txt店舗T.Text), "0")
                End If

            Case 2
                If CInt(txt部門F.Text) = 0 And CInt(txt部門T.Text) >= 9999 Then
                Else
                    strSQL = " AND Y.BUMON BETWEEN " & Format(CInt(txt部門F.Text), "0") & " AND " & Format(CInt(txt部門T.Text), "0")
                End If

            Case 3
                If CInt(txtメーカーF.Text) = 0 And CInt(txtメーカーT.Text) >= 999999999 Then
                Else
                    strSQL = " AND Y.MAKER BETWEEN " & Format(CInt(txtメーカーF.Text), "0") & " AND " & Format(CInt(txtメーカーT.Text), "0")
                End If
            Case 4
                If CInt(txtクラスF.Text) = 0 And CInt(txtクラスT.Text) >= 9999 Then
                Else
                    strSQL = " AND Y.CLASS BETWEEN " & Format(CInt(txtクラスF.Text), "0") & " AND " & Format(CInt(txtクラスT.Text), "0")
                End If

            Case 5
                ' The ceiling here is eight nines, matching an eight-digit date once the slashes
                ' are removed.
                If CInt(Replace(txt登録日付F.Text, "/", "")) = 0 And CInt(Replace(txt登録日付T.Text, "/", "")) >= 99999999 Then
                Else
                    strSQL = " AND Y.SETDATE BETWEEN " & Format(CInt(Replace(txt登録日付F.Text, "/", "")), "0") & " AND " & Format(CInt(Replace(txt登録日付T.Text, "/", "")), "0")
                End If


            Case 6
                '棚番号専用
                If CInt(txt棚番号F.Text) = 0 And CInt(txt棚番号T.Text) >= 9999 Then
                Else
                    strSQL = " AND Y.TANABAN BETWEEN " & Format(CInt(txt棚番号F.Text), "0") & " AND " & Format(CInt(txt棚番号T.Text), "0")

                End If


            Case 9
                If CInt(txt仕入F.Text) = 0 And CInt(txt仕入T.Text) >= 999999 Then
                Else
                    strSQL = " AND Y.SIIRE BETWEEN " & Format(CInt(txt仕入F.Text), "0") & " AND " & Format(CInt(txt仕入T.Text), "0")
                End If
            Case 10
                If CInt(txtカラーF.Text) = 0 And CInt(txtカラーT.Text) >= 9999 Then
                Else
                    strSQL = " AND Y.COLONO BETWEEN " & Format(CInt(txtカラーF.Text), "0") & " AND " & Format(CInt(txtカラーT.Text), "0")
                End If
            Case 11
                If CInt(txtサイズF.Text) = 0 And CInt(txtサイズT.Text) >= 9999 Then
                Else
                    strSQL = " AND Y.SIZENO BETWEEN " & Format(CInt(txtサイズF.Text), "0") & " AND " & Format(CInt(txtサイズT.Text), "0")
                End If
            Case 12
                ' The To check is a string comparison against the z sentinel, so it follows Visual
                ' Basic's text comparison rules and not numeric order.
                If txtカラー名F.Text.Trim = "" And txtカラー名T.Text >= "zzzzzzzzzz" Then
                Else
                    strSQL = " AND Y.COLOR BETWEEN '" & txtカラー名F.Text.Replace("'", "''") & "' AND '" & txtカラー名T.Text.Replace("'", "''") & "'"

                End If

            Case 13
                If txtサイズ名F.Text.Trim = "" And txtサイズ名T.Text >= "zzzzzzzzzz" Then
                Else
                    strSQL = " AND Y.SSIZE BETWEEN '" & txtサイズ名F.Text.Replace("'", "''") & "' AND '" & txtサイズ名T.Text.Replace("'", "''") & "'"
                End If

            Case 14
                If txt品番F.Text.Trim = "" And txt品番T.Text >= "zzzzzzzzzzzzzzz" Then
                Else
                    strSQL = " AND Y.HINBAN BETWEEN '" & txt品番F.Text.Replace("'", "''") & "' AND '" & txt品番T.Text.Replace("'", "''") & "'"
                End If
            Case 15
                If CInt(txtレポートF.Text) = 0 And CInt(txtレポートT.Text) >= 9999 Then
                Else
                    strSQL = " AND Y.REPOT BETWEEN " & Format(CInt(txtレポートF.Text), "0") & " AND " & Format(CInt(txtレポートT.Text), "0")
                End If

        End Select

        Return strSQL

    End Function

    ''' <summary>
    ''' Restricts the outer row set to the company and attaches every master table with Oracle (+)
    ''' outer joins, so a product with a missing master row is still returned, and FncSQL_Item's NVL
    ''' then fills in its name.
    ''' </summary>
    Private Function FncSQL_Where_1() As String
        Dim strSQL As String
        strSQL = ""
        strSQL = strSQL & "   AND A.KAISYA = " & gintInKaisya
        strSQL = strSQL & "   AND A.KAISYA = B.KAISYA(+)"
        strSQL = strSQL & "   AND A.BUMON = B.CD(+) "
        strSQL = strSQL & "   AND A.KAISYA = C.KAISYA(+)"
        strSQL = strSQL & "   AND A.MAKER = C.CD(+) "
        strSQL = strSQL & "   AND A.KAISYA = D.KAISYA(+)"
        strSQL = strSQL & "   AND A.CLASS = D.CD(+) "
        strSQL = strSQL & "   AND A.KAISYA = E.KAISYA(+)"
        strSQL = strSQL & "   AND A.SIIRE = E.CD(+) "
        ' F and G both read SNAME: MAIN 8 selects colour names by COLONO and MAIN 6 selects size
        ' names by SIZENO.
        strSQL = strSQL & "   AND A.KAISYA = F.KAISYA(+)"
        strSQL = strSQL & "   AND 8        = F.MAIN(+) "
        strSQL = strSQL & "   AND A.COLONO = F.SUB(+) "
        ' Putting the SUB > 0 test on the outer-join side means a colour code of 0 finds no name
        ' row, yet the product row is kept.
        strSQL = strSQL & "   AND 0        < F.SUB(+) "
        strSQL = strSQL & "   AND A.KAISYA = G.KAISYA(+)"
        strSQL = strSQL & "   AND 6        = G.MAIN(+) "
        strSQL = strSQL & "   AND A.SIZENO = G.SUB(+) "
        strSQL = strSQL & "   AND 0        < G.SUB(+) "
        ' Product-number names in H need both maker and HINBAN to match.
        strSQL = strSQL & "   AND A.KAISYA = H.KAISYA(+)"
        strSQL = strSQL & "   AND A.MAKER  = H.MAKER(+) "
        strSQL = strSQL & "   AND A.HINBAN = H.HINBAN(+) "
        Return strSQL

    End Function
#End Region

#Region "サブルーチン"

    ''' <summary>
    ''' Binds the colour F and T combos to the same gdtbColor table, showing the NM column.
    ''' </summary>
    Private Sub subCboカラーFT_Set()
        With cboカラーF
            .DataSource = gdtbColor
            .DisplayMember = "NM"
        End With

        With cboカラーT
            ' A separate BindingContext gives the T combo its own position on the shared table;
            ' without it, choosing a row in one combo would move the other as well.
            .BindingContext = New BindingContext
            .DataSource = gdtbColor
            .DisplayMember = "NM"
        End With
    End Sub
    ''' <summary>
    ''' While the list is open, the combo is stretched left to start at the text box and keeps its
    ''' right edge. For example, a text box at 100 and a combo at 160 with width 20 give left 100
    ''' and width 80, so the right edge stays at 180.
    ''' </summary>
    Private Sub cboカラーF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーF.DropDown
        With cboカラーF
            ' The original position goes into fields shared with the T combo, so each drop-down
            ' must be closed before the other opens for the restore to use the right values.
            intSaveColorLeft = .Left
            intSaveColorWidth = .Width
            .SetBounds(txtカラーF.Left, .Top, intSaveColorLeft - txtカラーF.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Puts the combo back to its saved size and moves focus to the control after the colour text
    ''' box, wrapping if needed.
    ''' </summary>
    Private Sub cboカラーF_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーF.DropDownClosed
        With cboカラーF
            .SetBounds(intSaveColorLeft, .Top, intSaveColorWidth, .Height)
            .Refresh()
        End With
        SelectNextControl(CType(txtカラーF, Control), True, True, True, True)
    End Sub

    ''' <summary>
    ''' Copies the chosen colour's code and name into the text box and label; the row is taken by
    ''' SelectedIndex, which matches the table's row order because the combo is bound directly to
    ''' gdtbColor.
    ''' </summary>
    Private Sub cboカラーF_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーF.SelectionChangeCommitted
        Dim drw As DataRow

        drw = gdtbColor.Rows(cboカラーF.SelectedIndex)

        With cboカラーF
            .SetBounds(intSaveColorLeft, .Top, intSaveColorWidth, .Height)
            .Refresh()
        End With

        ' "####0" writes the code without leading zeros, with at least one digit, so a code of 0
        ' shows as "0".
        txtカラーF.Text = Format(CLng(drw("CD")), "####0")
        lblカラーF.Text = drw("NM").ToString
        SelectNextControl(CType(txtカラーF, Control), True, True, True, True)

    End Sub

    ''' <summary>
    ''' Same widening as the F combo, measured from the T text box and stored in the same shared
    ''' fields.
    ''' </summary>
    Private Sub cboカラーT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーT.DropDown
        With cboカラーT
            intSaveColorLeft = .Left
            intSaveColorWidth = .Width
            .SetBounds(txtカラーT.Left, .Top, intSaveColorLeft - txtカラーT.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Restores the T combo from the shared saved bounds and moves focus on from the T text box.
    ''' </summary>
    Private Sub cboカラーT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーT.DropDownClosed
        With cboカラーT
            .SetBounds(intSaveColorLeft, .Top, intSaveColorWidth, .Height)
            .Refresh()
        End With
        SelectNextControl(CType(txtカラーT, Control), True, True, True, True)
    End Sub

    ''' <summary>
    ''' Writes the chosen colour row into the T text box and label, then restores the bounds and
    ''' moves focus the same way as the F handler.
    ''' </summary>
    Private Sub cboカラーT_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーT.SelectionChangeCommitted
        Dim drw As DataRow

        drw = gdtbColor.Rows(cboカラーT.SelectedIndex)

        With cboカラーT
            .SetBounds(intSaveColorLeft, .Top, intSaveColorWidth, .Height)
            .Refresh()
        End With

        txtカラーT.Text = Format(CInt(drw("CD")), "####0")

        lblカラーT.Text = drw("NM").ToString

        SelectNextControl(CType(txtカラーT, Control), True, True, True, True)

    End Sub


    ''' <summary>
    ''' Binds both class combos to gdtbClass; the T combo again gets its own BindingContext so the
    ''' two selections stay independent.
    ''' </summary>
    Private Sub subCboクラスFT_Set()
        With cboクラスF
            .DataSource = gdtbClass
            .DisplayMember = "NM"
        End With

        With cboクラスT
            .BindingContext = New BindingContext
            .DataSource = gdtbClass
            .DisplayMember = "NM"
        End With
    End Sub
    ''' <summary>
    ''' Stretches the class F combo over its text box while the list is open, saving its position in
    ''' the class fields shared with the T combo.
    ''' </summary>
    Private Sub cboクラスF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.DropDown
        With cboクラスF
            intSaveClassLeft = .Left
            intSaveClassWidth = .Width
            .SetBounds(txtクラスF.Left, .Top, intSaveClassLeft - txtクラスF.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Restores the class F combo and moves focus past the class text box.
    ''' </summary>
    Private Sub cboクラスF_DropDownClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.DropDownClosed
        With cboクラスF
            .SetBounds(intSaveClassLeft, .Top, intSaveClassWidth, .Height)
            .Refresh()
        End With
        SelectNextControl(CType(txtクラスF, Control), True, True, True, True)
    End Sub

    ''' <summary>
    ''' Fills the class F code and name from the gdtbClass row at the selected index, after
    ''' restoring the combo's bounds.
    ''' </summary>
    Private Sub cboクラスF_SelectionChangeCommited(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.SelectionChangeCommitted
        Dim drw As DataRow

        drw = gdtbClass.Rows(cboクラスF.SelectedIndex)

        With cboクラスF
            .SetBounds(intSaveClassLeft, .Top, intSaveClassWidth, .Height)
            .Refresh()
        End With

        txtクラスF.Text = Format(CLng(drw("CD")), "####0")
        lblクラスF.Text = drw("NM").ToString
        SelectNextControl(CType(txtクラスF, Control), True, True, True, True)

    End Sub

    ''' <summary>
    ''' Same widening for the class T combo, measured from the T text box.
    ''' </summary>
    Private Sub cboクラスT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.DropDown
        With cboクラスT
            intSaveClassLeft = .Left
            intSaveClassWidth = .Width
            .SetBounds(txtクラスT.Left, .Top, intSaveClassLeft - txtクラスT.Left + .Size.Width, .Height)
            .MaxDropDownItems = 10
        End With
    End Sub

    ''' <summary>
    ''' Restores the class T combo from the shared class fields and moves focus past its text box.
    ''' </summary>
    Private Sub cboクラスT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.DropDownClosed
        With cboクラスT
            .SetBounds(intSaveClassLeft, .Top, intSaveClassWidth, .Height)
            .Refresh()
        End With
        SelectNextControl(CType(txtクラスT, Control), True, True, True, True)
    End Sub

#End Region

End Class
