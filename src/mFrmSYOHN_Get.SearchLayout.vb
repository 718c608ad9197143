Option Strict Off
Option Explicit On

Imports clsCommDB.CommDB
Imports clsSYOHN
Imports clsTENPO
Imports clsBUMON
Imports clsMAKER
Imports clsCLASS
Imports clsSNAME
Imports clsSIIRE
Imports clsHINBAN
Imports frmMASTER_GET.frmMASTER_Get

Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form


#Region "検索項目設定処理"

    ''' <summary>
    ''' 検索画面項目設定
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 新規 </history>
    Private Sub sub検索項目セット処理()

        ' i is the slot number into gudt項目Data for the layout loop. It is reused afterwards by the
        ' radio-button loop, where only the value 1 matches a case.
        Dim i As Integer        'カウンタ

        ' Entry 0 of gudt項目Data carries the screen title in mstrMemo1, with trailing blanks
        ' removed. The field entries start at 1, which is why the slot loop begins at 1.
        gHeaderTitle = RTrim(gudt項目Data(0).mstrMemo1)

        ' intStartLine and intEndLine collect the top of the highest placed control and the bottom
        ' of the lowest one. They start at 780 and 0 so the first placed control replaces both. If
        ' nothing is placed they stay 780 and 0, and the header height is worked out from those.
        intStartLine = 780
        ' intStartLine and intEndLine are not declared in this method. The values left in them
        ' here therefore stay on the form after it returns, and each call starts them again from
        ' 780 and 0.
        intEndLine = 0

        ' 検索処理
        If 検索項目Data Is Nothing Then
        Else
            ' The parent's search settings are applied before any field is placed, and only when
            ' 検索項目Data has been given.
            Call sub親よりの検索画面設定()
        End If

        'データグリッドへの表示項目設定 ---------------------------------------------------------------

        '検索条件画面による項目数でループ
        For i = 1 To mintMax_項目 / 2               '項目数



            ' Each case number drives one fixed group of controls. An entry's position in
            ' gudt項目Data therefore decides which field it configures.
            Select Case i

                ' Slot 1 lays out the store range. It is the only slot that also looks at
                ' gintInTENPO and gintIni処理店舗. It can also change its own entry in gudt項目Data
                ' while laying out.
                Case 1                              'Indexが１の場合

                    ' Only entries with mintFlag = 1 are placed and shown. Any other value leaves
                    ' the controls of this slot exactly as the designer set them.
                    If gudt項目Data(i).mintFlag = 1 Then
                        ' mintPosX and mintPosY place the caption label. Every other control of
                        ' the row is offset from the same X by the C_Left_ constants and shares
                        ' the same Y, so the whole row moves together.
                        lbl店舗.Left = gudt項目Data(i).mintPosX
                        ' Every Left on this row is mintPosX plus a fixed offset. Raising mintPosX
                        ' by 10 in the definition shifts all eight store controls right by 10, and
                        ' their spacing is kept.
                        txt店舗F.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        cbo店舗F.Left = gudt項目Data(i).mintPosX + C_Left_FrCm
                        lbl店舗F.Left = gudt項目Data(i).mintPosX + C_Left_FrNm
                        lbl店舗から.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txt店舗T.Left = gudt項目Data(i).mintPosX + C_Left_ToTx
                        cbo店舗T.Left = gudt項目Data(i).mintPosX + C_Left_ToCm
                        lbl店舗T.Left = gudt項目Data(i).mintPosX + C_Left_ToNm

                        ' All eight controls take the same Top, so the store row sits on one line.
                        ' Two flagged entries given the same mintPosY and overlapping X would draw
                        ' on top of each other, because nothing here checks for that.
                        lbl店舗.Top = gudt項目Data(i).mintPosY
                        txt店舗F.Top = gudt項目Data(i).mintPosY
                        cbo店舗F.Top = gudt項目Data(i).mintPosY
                        lbl店舗F.Top = gudt項目Data(i).mintPosY
                        lbl店舗から.Top = gudt項目Data(i).mintPosY
                        txt店舗T.Top = gudt項目Data(i).mintPosY
                        cbo店舗T.Top = gudt項目Data(i).mintPosY
                        lbl店舗T.Top = gudt項目Data(i).mintPosY

                        ' mintIndex 1 makes this From box the initial-focus box mTxtBox. Index 3
                        ' takes it only when gintIni店舗 is neither 99999 nor 0. Slots run in order,
                        ' so a later slot that matches overwrites the choice of an earlier one.
                        If gudt項目Data(i).mintIndex = 1 Then
                            ' mTxtBox holds a reference to the box itself, not a copy of its text.
                            ' Whichever slot assigns it last in the loop decides the box it names.
                            mTxtBox = txt店舗F
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            ' The condition reads as (gintIni店舗 = 99999) Or ((gintIni店舗 = 0) =
                            ' True). Comparisons are evaluated left to right before Or, so the
                            ' empty branch is taken when gintIni店舗 is either 99999 or 0.
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                ' In this branch gintIni店舗 holds a real store code, so an index-3
                                ' entry takes the initial focus. For example, with gintIni店舗 = 12
                                ' and mintIndex 3, the store From box becomes mTxtBox.
                                mTxtBox = txt店舗F
                            End If
                        End If

                        ' Tab order comes from mintIndex: From gets 2 * index - 1 and To gets 2 *
                        ' index. For example, index 3 gives 5 and 6, so each pair sits together
                        ' and the pairs follow their index. Two entries with the same mintIndex
                        ' get the same TabIndex.
                        txt店舗F.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        ' TabStop is a Boolean and mintTabStop a number. Option Strict Off
                        ' converts it implicitly, so 0 gives False and any other value gives True.
                        ' Both boxes of the row share that one setting.
                        txt店舗F.TabStop = gudt項目Data(i).mintTabStop
                        ' For mintIndex 1 the From box gets TabIndex 1 and the To box TabIndex 2.
                        ' Index 2 would then give 3 and 4.
                        txt店舗T.TabIndex = gudt項目Data(i).mintIndex * 2
                        txt店舗T.TabStop = gudt項目Data(i).mintTabStop

                        ' The caption is used untrimmed. Any leading blanks in mstrName are shown
                        ' and shift the visible text inside the label.
                        lbl店舗.Text = gudt項目Data(i).mstrName

                        ' The caption and the From side are always shown and enabled for a flagged
                        ' slot. The To side and the から label follow mintToTxtFlag below.
                        lbl店舗.Visible = True
                        txt店舗F.Visible = True
                        cbo店舗F.Visible = True
                        lbl店舗F.Visible = True

                        lbl店舗.Enabled = True
                        txt店舗F.Enabled = True
                        cbo店舗F.Enabled = True
                        lbl店舗F.Enabled = True

                        ' For the store the To side also needs gintInTENPO = 0. The other slots
                        ' check mintToTxtFlag alone.
                        If gudt項目Data(i).mintToTxtFlag = 1 And gintInTENPO = 0 Then
                            ' When the condition fails, the To controls are neither hidden nor
                            ' disabled here. They keep the state they already had, unless the
                            ' fixed-store branch below hides them.
                            lbl店舗から.Visible = True
                            txt店舗T.Visible = True
                            cbo店舗T.Visible = True
                            lbl店舗T.Visible = True

                            lbl店舗から.Enabled = True
                            txt店舗T.Enabled = True
                            cbo店舗T.Enabled = True
                            lbl店舗T.Enabled = True
                        End If

                        ' The initial values go straight into Text and the combo boxes get the
                        ' same values as the text boxes. Option Strict Off lets the conversion to
                        ' text happen implicitly.
                        txt店舗F.Text = gudt項目Data(i).mlngInitFrom
                        ' Both the text box and its combo box get the same starting value. The
                        ' pair therefore starts in agreement for From and for To.
                        cbo店舗F.Text = gudt項目Data(i).mlngInitFrom
                        txt店舗T.Text = gudt項目Data(i).mlngInitTo
                        cbo店舗T.Text = gudt項目Data(i).mlngInitTo

                        ' MaxLength is set from the same mintNnsMaxByte as NnsMaxByte, so every
                        ' limit on this row comes from one configured number.
                        txt店舗F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt店舗T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt店舗F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt店舗T.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cbo店舗F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cbo店舗T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' The Tag values mark which field a box belongs to. From and To of one
                        ' field use neighbouring numbers, 10 and 11 here.
                        txt店舗F.Tag = C_店舗F
                        txt店舗T.Tag = C_店舗T

                        ' This widens the header band: intStartLine keeps the smallest Top and
                        ' intEndLine the largest Top + Height of any placed From box.
                        If intStartLine > txt店舗F.Top Then intStartLine = txt店舗F.Top

                        ' Arithmetic binds before comparison, so this reads as (intEndLine < Top +
                        ' Height) = True. For example, Top 22 and Height 19 give 41, which
                        ' replaces an intEndLine of 0.
                        If intEndLine < txt店舗F.Top + txt店舗F.Height = True Then
                            intEndLine = txt店舗F.Top + txt店舗F.Height
                        End If

                        '起動時店舗処理が９９９９９のときのみ
                        If gintIni処理店舗 = 99999 Then
                            ' 99999 means no store is fixed, so the store From box stays open for
                            ' entry and the range set above is kept.
                            txt店舗F.ReadOnly = False
                        Else                    '店舗コードが決定されているとき
                            ' Any start-up store other than 99999 fixes the search to that one
                            ' store. The To side is hidden again even if it was just shown above,
                            ' the From box is filled and made read-only, and mintToTxtFlag is set
                            ' to 0 so this entry no longer asks for a range. This block has to
                            ' stay after the visibility block, or the To side would reappear.
                            lbl店舗から.Visible = False
                            txt店舗T.Visible = False
                            cbo店舗T.Visible = False
                            lbl店舗T.Visible = False
                            ' Format with "#0" writes the code with no leading zeros and at least
                            ' one digit, so 7 gives "7" and 0 gives "0".
                            txt店舗F.Text = Format(gintIni処理店舗, "#0")
                            ' The name label is filled from the number now in the box. Val reads
                            ' the leading digits and CInt passes them on as an Integer.
                            lbl店舗F.Text = FncTENPO_NM_Get(CInt(Val(txt店舗F.Text)))
                            ' ReadOnly is set after the code and name are written. The fixed store
                            ' is shown but cannot be typed over.
                            txt店舗F.ReadOnly = True
                            gudt項目Data(i).mintToTxtFlag = 0
                        End If
                    End If

                ' Slot 2 lays out the department range. It follows the store layout but has no
                ' gintInTENPO test and no fixed-store block. Its To side depends on mintToTxtFlag
                ' alone, and its From box is never made read-only here.
                Case 2
                    If gudt項目Data(i).mintFlag = 1 Then
                        lbl部門.Left = gudt項目Data(i).mintPosX
                        txt部門F.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        cbo部門F.Left = gudt項目Data(i).mintPosX + C_Left_FrCm
                        lbl部門F.Left = gudt項目Data(i).mintPosX + C_Left_FrNm
                        lbl部門から.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txt部門T.Left = gudt項目Data(i).mintPosX + C_Left_ToTx
                        cbo部門T.Left = gudt項目Data(i).mintPosX + C_Left_ToCm
                        lbl部門T.Left = gudt項目Data(i).mintPosX + C_Left_ToNm

                        lbl部門.Top = gudt項目Data(i).mintPosY
                        txt部門F.Top = gudt項目Data(i).mintPosY
                        cbo部門F.Top = gudt項目Data(i).mintPosY
                        lbl部門F.Top = gudt項目Data(i).mintPosY
                        lbl部門から.Top = gudt項目Data(i).mintPosY
                        txt部門T.Top = gudt項目Data(i).mintPosY
                        cbo部門T.Top = gudt項目Data(i).mintPosY
                        lbl部門T.Top = gudt項目Data(i).mintPosY

                        ' The department row takes the initial focus by the same index rule as the
                        ' store row. Index 1 always claims it, and index 3 claims it only when
                        ' gintIni店舗 is neither 99999 nor 0.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txt部門F
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txt部門F
                            End If
                        End If

                        ' With mintIndex 2 the department boxes get TabIndex 3 and 4, so they
                        ' follow a store row that has index 1.
                        txt部門F.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txt部門F.TabStop = gudt項目Data(i).mintTabStop
                        txt部門T.TabIndex = gudt項目Data(i).mintIndex * 2
                        txt部門T.TabStop = gudt項目Data(i).mintTabStop

                        lbl部門.Text = gudt項目Data(i).mstrName

                        lbl部門.Visible = True
                        txt部門F.Visible = True
                        cbo部門F.Visible = True
                        lbl部門F.Visible = True

                        lbl部門.Enabled = True
                        txt部門F.Enabled = True
                        cbo部門F.Enabled = True
                        lbl部門F.Enabled = True

                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl部門から.Visible = True
                            txt部門T.Visible = True
                            cbo部門T.Visible = True
                            lbl部門T.Visible = True

                            lbl部門から.Enabled = True
                            txt部門T.Enabled = True
                            cbo部門T.Enabled = True
                            lbl部門T.Enabled = True
                        End If

                        ' The numeric initial values are written without a format string. An
                        ' InitTo of 9999 shows as "9999" and an InitFrom of 0 as "0", with no
                        ' padding.
                        txt部門F.Text = gudt項目Data(i).mlngInitFrom
                        cbo部門F.Text = gudt項目Data(i).mlngInitFrom
                        txt部門T.Text = gudt項目Data(i).mlngInitTo
                        cbo部門T.Text = gudt項目Data(i).mlngInitTo

                        txt部門F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt部門T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt部門F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt部門T.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cbo部門F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cbo部門T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' SubEnd_Key_Down acts only on these two department tags. It turns an
                        ' empty box into "0" and then opens either the department list or the
                        ' classification list for the typed code.
                        txt部門F.Tag = C_部門F
                        txt部門T.Tag = C_部門T

                        ' The header band is measured from the From box only. A To box or name
                        ' label that is taller or placed lower does not widen it.
                        If intStartLine > txt部門F.Top Then intStartLine = txt部門F.Top
                        If intEndLine < txt部門F.Top + txt部門F.Height = True Then
                            intEndLine = txt部門F.Top + txt部門F.Height
                        End If
                    End If



                ' Slot 3 lays out the maker range. subHome_Key_Down reads these boxes when an
                ' item-number lookup opens. There, From 0 or To 999999999 means no maker limit, so
                ' these start values decide whether that lookup is narrowed.
                Case 3
                    If gudt項目Data(i).mintFlag = 1 Then
                        lblメーカー.Left = gudt項目Data(i).mintPosX
                        txtメーカーF.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        cboメーカーF.Left = gudt項目Data(i).mintPosX + C_Left_FrCm
                        lblメーカーF.Left = gudt項目Data(i).mintPosX + C_Left_FrNm
                        lblメーカーから.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txtメーカーT.Left = gudt項目Data(i).mintPosX + C_Left_ToTx
                        cboメーカーT.Left = gudt項目Data(i).mintPosX + C_Left_ToCm
                        lblメーカーT.Left = gudt項目Data(i).mintPosX + C_Left_ToNm

                        lblメーカー.Top = gudt項目Data(i).mintPosY
                        txtメーカーF.Top = gudt項目Data(i).mintPosY
                        cboメーカーF.Top = gudt項目Data(i).mintPosY
                        lblメーカーF.Top = gudt項目Data(i).mintPosY
                        lblメーカーから.Top = gudt項目Data(i).mintPosY
                        txtメーカーT.Top = gudt項目Data(i).mintPosY
                        cboメーカーT.Top = gudt項目Data(i).mintPosY
                        lblメーカーT.Top = gudt項目Data(i).mintPosY

                        ' The maker slot differs from the other slots. It becomes mTxtBox only for
                        ' mintIndex 1, and only when gintIni店舗 is 99999 or 0. There is no index-3
                        ' branch here.
                        If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            ' An index-3 maker entry never becomes mTxtBox, and an index-1 maker
                            ' entry becomes it only under the start-up store test above.
                            If gudt項目Data(i).mintIndex = 1 Then
                                mTxtBox = txtメーカーF
                            End If
                        End If

                        ' The maker boxes get their TabIndex from mintIndex in the same way as the
                        ' other range rows, so index 3 gives 5 and 6.
                        txtメーカーF.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txtメーカーF.TabStop = gudt項目Data(i).mintTabStop
                        txtメーカーT.TabIndex = gudt項目Data(i).mintIndex * 2
                        txtメーカーT.TabStop = gudt項目Data(i).mintTabStop

                        lblメーカー.Text = gudt項目Data(i).mstrName

                        lblメーカー.Visible = True
                        txtメーカーF.Visible = True
                        cboメーカーF.Visible = True
                        lblメーカーF.Visible = True

                        lblメーカー.Enabled = True
                        txtメーカーF.Enabled = True
                        cboメーカーF.Enabled = True
                        lblメーカーF.Enabled = True

                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblメーカーから.Visible = True
                            txtメーカーT.Visible = True
                            cboメーカーT.Visible = True
                            lblメーカーT.Visible = True

                            lblメーカーから.Enabled = True
                            txtメーカーT.Enabled = True
                            cboメーカーT.Enabled = True
                            lblメーカーT.Enabled = True
                        End If

                        ' subHome_Key_Down converts txtメーカーF and txtメーカーT with CInt. These boxes
                        ' are expected to hold digits when an item-number lookup is opened.
                        txtメーカーF.Text = gudt項目Data(i).mlngInitFrom
                        cboメーカーF.Text = gudt項目Data(i).mlngInitFrom
                        txtメーカーT.Text = gudt項目Data(i).mlngInitTo
                        cboメーカーT.Text = gudt項目Data(i).mlngInitTo

                        txtメーカーF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtメーカーT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtメーカーF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtメーカーT.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cboメーカーF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cboメーカーT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' C_メーカーF and C_メーカーT are the cases subHome_Key_Down uses to write a
                        ' chosen maker code and name back into this row.
                        txtメーカーF.Tag = C_メーカーF
                        txtメーカーT.Tag = C_メーカーT

                        ' A maker row placed higher than every earlier placed control becomes the
                        ' new top of the header band.
                        If intStartLine > txtメーカーF.Top Then intStartLine = txtメーカーF.Top
                        If intEndLine < txtメーカーF.Top + txtメーカーF.Height = True Then
                            intEndLine = txtメーカーF.Top + txtメーカーF.Height
                        End If
                    End If

                ' Slot 4 lays out the class range. It has the same control set as the store and
                ' department rows: caption, From and To boxes, combo boxes, name labels and the から
                ' label.
                Case 4
                    If gudt項目Data(i).mintFlag = 1 Then
                        lblクラス.Left = gudt項目Data(i).mintPosX
                        txtクラスF.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        cboクラスF.Left = gudt項目Data(i).mintPosX + C_Left_FrCm
                        lblクラスF.Left = gudt項目Data(i).mintPosX + C_Left_FrNm
                        lblクラスから.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txtクラスT.Left = gudt項目Data(i).mintPosX + C_Left_ToTx
                        cboクラスT.Left = gudt項目Data(i).mintPosX + C_Left_ToCm
                        lblクラスT.Left = gudt項目Data(i).mintPosX + C_Left_ToNm

                        lblクラス.Top = gudt項目Data(i).mintPosY
                        txtクラスF.Top = gudt項目Data(i).mintPosY
                        cboクラスF.Top = gudt項目Data(i).mintPosY
                        lblクラスF.Top = gudt項目Data(i).mintPosY
                        lblクラスから.Top = gudt項目Data(i).mintPosY
                        txtクラスT.Top = gudt項目Data(i).mintPosY
                        cboクラスT.Top = gudt項目Data(i).mintPosY
                        lblクラスT.Top = gudt項目Data(i).mintPosY


                        ' The class row follows the shared focus rule. If it and another slot both
                        ' qualify, the slot with the higher case number wins, because it is
                        ' processed later.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txtクラスF
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txtクラスF
                            End If

                        End If

                        ' TabStop for both class boxes comes from the single mintTabStop value, so
                        ' a range can't be tabbed into on one side only.
                        txtクラスF.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txtクラスF.TabStop = gudt項目Data(i).mintTabStop
                        txtクラスT.TabIndex = gudt項目Data(i).mintIndex * 2
                        txtクラスT.TabStop = gudt項目Data(i).mintTabStop

                        lblクラス.Text = gudt項目Data(i).mstrName

                        lblクラス.Visible = True
                        txtクラスF.Visible = True
                        cboクラスF.Visible = True
                        lblクラスF.Visible = True

                        lblクラス.Enabled = True
                        txtクラスF.Enabled = True
                        cboクラスF.Enabled = True
                        lblクラスF.Enabled = True

                        ' The lines inside this block only differ in order from the other rows.
                        ' The To label, box and combo box are all shown and enabled together.
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblクラスから.Visible = True
                            lblクラスT.Visible = True
                            txtクラスT.Visible = True
                            cboクラスT.Visible = True

                            lblクラスから.Enabled = True
                            txtクラスT.Enabled = True
                            cboクラスT.Enabled = True
                            lblクラスT.Enabled = True
                        End If

                        ' The initial values are written to both the text and combo boxes of the
                        ' class row, each pair from the same number.
                        txtクラスF.Text = gudt項目Data(i).mlngInitFrom
                        cboクラスF.Text = gudt項目Data(i).mlngInitFrom
                        txtクラスT.Text = gudt項目Data(i).mlngInitTo
                        cboクラスT.Text = gudt項目Data(i).mlngInitTo

                        txtクラスF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtクラスT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtクラスF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cboクラスF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtクラスT.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cboクラスT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' These class tags are matched in subHome_Key_Down, which writes a chosen
                        ' class code and its name into the From or To side.
                        txtクラスF.Tag = C_クラスF
                        txtクラスT.Tag = C_クラスT

                        If intStartLine > txtクラスF.Top Then intStartLine = txtクラスF.Top
                        If intEndLine < txtクラスF.Top + txtクラスF.Height = True Then
                            intEndLine = txtクラスF.Top + txtクラスF.Height
                        End If
                    End If

                ' Slot 5 lays out the registration date range. It is the only slot whose initial
                ' values are formatted before display.
                Case 5
                    If gudt項目Data(i).mintFlag = 1 Then
                        ' The date, shelf and report rows have no combo box or name label. They
                        ' have only the From box, the から label and the To box.
                        lbl登録日付.Left = gudt項目Data(i).mintPosX
                        txt登録日付F.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        lbl登録日付から.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txt登録日付T.Left = gudt項目Data(i).mintPosX + C_Left_ToTx

                        lbl登録日付.Top = gudt項目Data(i).mintPosY
                        txt登録日付F.Top = gudt項目Data(i).mintPosY
                        lbl登録日付から.Top = gudt項目Data(i).mintPosY
                        txt登録日付T.Top = gudt項目Data(i).mintPosY

                        ' The date row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txt登録日付F
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txt登録日付F
                            End If
                        End If

                        ' The date boxes take their TabIndex from mintIndex like the other range
                        ' rows. With mintIndex 4 they would get 7 and 8.
                        txt登録日付F.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txt登録日付F.TabStop = gudt項目Data(i).mintTabStop
                        txt登録日付T.TabIndex = gudt項目Data(i).mintIndex * 2
                        txt登録日付T.TabStop = gudt項目Data(i).mintTabStop

                        lbl登録日付.Text = gudt項目Data(i).mstrName

                        lbl登録日付.Visible = True
                        txt登録日付F.Visible = True

                        lbl登録日付.Enabled = True
                        txt登録日付F.Enabled = True

                        ' With mintToTxtFlag other than 1, only the caption and the From date box
                        ' are shown and enabled by this code.
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl登録日付から.Visible = True
                            txt登録日付T.Visible = True

                            lbl登録日付から.Enabled = True
                            txt登録日付T.Enabled = True
                        End If
                        ' Format with "0000/00/00" splits the stored number as four, two and two
                        ' digits. For example, 12345678 becomes "1234/56/78" and 0 becomes
                        ' "0000/00/00", so both date boxes always start in this slash layout.
                        txt登録日付F.Text = Format(gudt項目Data(i).mlngInitFrom, "0000/00/00")
                        txt登録日付T.Text = Format(gudt項目Data(i).mlngInitTo, "0000/00/00")

                        ' A full date in the slash layout is 10 characters long. The default
                        ' definition for this slot gives NnsMaxByte 10, so the formatted initial
                        ' text fits the limit.
                        txt登録日付F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt登録日付T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt登録日付F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt登録日付T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' No case in subHome_Key_Down or SubEnd_Key_Down matches the date tags, so
                        ' no master lookup fills these boxes.
                        txt登録日付F.Tag = C_登録日付F
                        txt登録日付T.Tag = C_登録日付T

                        If intStartLine > txt登録日付F.Top Then intStartLine = txt登録日付F.Top
                        If intEndLine < txt登録日付F.Top + txt登録日付F.Height = True Then
                            intEndLine = txt登録日付F.Top + txt登録日付F.Height
                        End If
                    End If

                ' Slot 6 lays out the shelf-number range. Like the date row, it has only a
                ' caption, From box, から label and To box.
                Case 6
                    If gudt項目Data(i).mintFlag = 1 Then
                        lbl棚番号.Left = gudt項目Data(i).mintPosX
                        txt棚番号F.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        lbl棚番号から.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txt棚番号T.Left = gudt項目Data(i).mintPosX + C_Left_ToTx

                        lbl棚番号.Top = gudt項目Data(i).mintPosY
                        txt棚番号F.Top = gudt項目Data(i).mintPosY
                        lbl棚番号から.Top = gudt項目Data(i).mintPosY
                        txt棚番号T.Top = gudt項目Data(i).mintPosY

                        ' The shelf row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txt棚番号F
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txt棚番号F
                            End If
                        End If

                        txt棚番号F.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txt棚番号F.TabStop = gudt項目Data(i).mintTabStop
                        txt棚番号T.TabIndex = gudt項目Data(i).mintIndex * 2
                        txt棚番号T.TabStop = gudt項目Data(i).mintTabStop

                        lbl棚番号.Text = gudt項目Data(i).mstrName

                        lbl棚番号.Visible = True
                        txt棚番号F.Visible = True

                        lbl棚番号.Enabled = True
                        txt棚番号F.Enabled = True

                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl棚番号から.Visible = True
                            txt棚番号T.Visible = True

                            lbl棚番号から.Enabled = True
                            txt棚番号T.Enabled = True
                        End If
                        ' The shelf values are not formatted. An InitTo of 99999999 shows as
                        ' "99999999" and an InitFrom of 0 as "0".
                        txt棚番号F.Text = gudt項目Data(i).mlngInitFrom
                        txt棚番号T.Text = gudt項目Data(i).mlngInitTo

                        txt棚番号F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt棚番号T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt棚番号F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt棚番号T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' No case in either lookup routine matches the shelf tags, so these boxes
                        ' are only filled by typing or by their initial values.
                        txt棚番号F.Tag = C_棚番号F
                        txt棚番号T.Tag = C_棚番号T

                        If intStartLine > txt棚番号F.Top Then intStartLine = txt棚番号F.Top
                        If intEndLine < txt棚番号F.Top + txt棚番号F.Height = True Then
                            intEndLine = txt棚番号F.Top + txt棚番号F.Height
                        End If
                    End If

                ' Slot 7 lays out the single product-name box. It has only a caption and one text
                ' box, placed at the From offset.
                Case 7
                    If gudt項目Data(i).mintFlag = 1 Then
                        ' The product name is a single box with no range, so it gets only the odd
                        ' tab index and no To side.
                        lbl商品名.Left = gudt項目Data(i).mintPosX
                        txt商品名.Left = gudt項目Data(i).mintPosX + C_Left_FrTx

                        lbl商品名.Top = gudt項目Data(i).mintPosY
                        txt商品名.Top = gudt項目Data(i).mintPosY

                        ' The product-name box can become mTxtBox under the shared index rule,
                        ' even though it has no To side.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txt商品名
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txt商品名
                            End If
                        End If

                        ' Only the odd TabIndex is used here. The even number this mintIndex would
                        ' give a To box is left free.
                        txt商品名.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txt商品名.TabStop = gudt項目Data(i).mintTabStop

                        lbl商品名.Text = gudt項目Data(i).mstrName

                        lbl商品名.Visible = True
                        txt商品名.Visible = True

                        lbl商品名.Enabled = True
                        txt商品名.Enabled = True

                        ' The product name box always starts empty; no initial value from the
                        ' definition is used for it.
                        txt商品名.Text = Nothing

                        ' The product-name length limit comes from mintNnsMaxByte. The default
                        ' definition gives 40 for this slot.
                        txt商品名.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt商品名.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' subHome_Key_Down has no case for C_商品名F, so a master lookup never writes
                        ' into this box.
                        txt商品名.Tag = C_商品名F

                        If intStartLine > txt商品名.Top Then intStartLine = txt商品名.Top
                        If intEndLine < txt商品名.Top + txt商品名.Height = True Then
                            intEndLine = txt商品名.Top + txt商品名.Height
                        End If
                    End If

                ' Slot 8 lays out the item-number box and the note label beside it. The note label
                ' sits at the name-label offset, so it takes the place the name label has on the
                ' range rows.
                Case 8
                    If gudt項目Data(i).mintFlag = 1 Then
                        ' Item number is a single box with a note label at the name offset. This
                        ' slot never sets mTxtBox, so it can't become the initial-focus box.
                        lbl商品番号.Left = gudt項目Data(i).mintPosX
                        txt商品番号.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        lbl商品番号Memo.Left = gudt項目Data(i).mintPosX + C_Left_FrNm

                        lbl商品番号.Top = gudt項目Data(i).mintPosY
                        txt商品番号.Top = gudt項目Data(i).mintPosY
                        lbl商品番号Memo.Top = gudt項目Data(i).mintPosY


                        ' The item-number box takes its TabIndex from mintIndex, but without the
                        ' mTxtBox handling the other slots have.
                        txt商品番号.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txt商品番号.TabStop = gudt項目Data(i).mintTabStop
                        lbl商品番号.Text = gudt項目Data(i).mstrName

                        lbl商品番号.Visible = True
                        txt商品番号.Visible = True
                        lbl商品番号Memo.Visible = True
                        lbl商品番号.Enabled = True
                        txt商品番号.Enabled = True
                        lbl商品番号Memo.Enabled = True

                        ' The item-number box is filled from the numeric mlngInitFrom. An InitFrom
                        ' of 0 shows as "0", not as an empty box.
                        txt商品番号.Text = gudt項目Data(i).mlngInitFrom
                        ' mstrNoteContents is trimmed on both ends before it is shown beside the
                        ' item number.
                        lbl商品番号Memo.Text = gudt項目Data(i).mstrNoteContents.Trim

                        txt商品番号.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt商品番号.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' C_商品番号F is not among the cases of subHome_Key_Down, so no master lookup
                        ' fills this box.
                        txt商品番号.Tag = C_商品番号F

                        If intStartLine > txt商品番号.Top Then intStartLine = txt商品番号.Top
                        If intEndLine < txt商品番号.Top + txt商品番号.Height = True Then
                            intEndLine = txt商品番号.Top + txt商品番号.Height
                        End If
                    End If

                ' Slot 9 lays out the supplier range. The controls are named 仕入, while the tags
                ' use C_仕入先. subHome_Key_Down maps C_仕入先F and C_仕入先T back to txt仕入F and txt仕入T.
                Case 9
                    If gudt項目Data(i).mintFlag = 1 Then
                        lbl仕入.Left = gudt項目Data(i).mintPosX
                        txt仕入F.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        cbo仕入F.Left = gudt項目Data(i).mintPosX + C_Left_FrCm
                        lbl仕入F.Left = gudt項目Data(i).mintPosX + C_Left_FrNm
                        lbl仕入から.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txt仕入T.Left = gudt項目Data(i).mintPosX + C_Left_ToTx
                        cbo仕入T.Left = gudt項目Data(i).mintPosX + C_Left_ToCm
                        lbl仕入T.Left = gudt項目Data(i).mintPosX + C_Left_ToNm

                        lbl仕入.Top = gudt項目Data(i).mintPosY
                        txt仕入F.Top = gudt項目Data(i).mintPosY
                        cbo仕入F.Top = gudt項目Data(i).mintPosY
                        lbl仕入F.Top = gudt項目Data(i).mintPosY
                        lbl仕入から.Top = gudt項目Data(i).mintPosY
                        txt仕入T.Top = gudt項目Data(i).mintPosY
                        cbo仕入T.Top = gudt項目Data(i).mintPosY
                        lbl仕入T.Top = gudt項目Data(i).mintPosY

                        ' The supplier row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txt仕入F
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txt仕入F
                            End If
                        End If

                        ' The supplier boxes' TabIndex follows mintIndex. For example, index 4
                        ' gives 7 and 8.
                        txt仕入F.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txt仕入F.TabStop = gudt項目Data(i).mintTabStop
                        txt仕入T.TabIndex = gudt項目Data(i).mintIndex * 2
                        txt仕入T.TabStop = gudt項目Data(i).mintTabStop

                        lbl仕入.Text = gudt項目Data(i).mstrName

                        lbl仕入.Visible = True
                        txt仕入F.Visible = True
                        cbo仕入F.Visible = True
                        lbl仕入F.Visible = True

                        lbl仕入.Enabled = True
                        txt仕入F.Enabled = True
                        cbo仕入F.Enabled = True
                        lbl仕入F.Enabled = True

                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl仕入から.Visible = True
                            txt仕入T.Visible = True
                            cbo仕入T.Visible = True
                            lbl仕入T.Visible = True

                            lbl仕入から.Enabled = True
                            txt仕入T.Enabled = True
                            cbo仕入T.Enabled = True
                            lbl仕入T.Enabled = True

                        End If

                        ' The supplier initial values fill both text and combo boxes. A default
                        ' InitTo of 999999 shows as "999999".
                        txt仕入F.Text = gudt項目Data(i).mlngInitFrom
                        cbo仕入F.Text = gudt項目Data(i).mlngInitFrom
                        txt仕入T.Text = gudt項目Data(i).mlngInitTo
                        cbo仕入T.Text = gudt項目Data(i).mlngInitTo

                        txt仕入F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt仕入T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt仕入F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt仕入T.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cbo仕入F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cbo仕入T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' These tags let subHome_Key_Down write a chosen supplier code and name
                        ' into the matching side.
                        txt仕入F.Tag = C_仕入先F
                        txt仕入T.Tag = C_仕入先T

                        If intStartLine > txt仕入F.Top Then intStartLine = txt仕入F.Top
                        If intEndLine < txt仕入F.Top + txt仕入F.Height = True Then
                            intEndLine = txt仕入F.Top + txt仕入F.Height
                        End If
                    End If

                ' Slot 10 lays out the colour-number range. Its lookup in subHome_Key_Down goes
                ' through master 13 with sub number 8, chosen by the Home value 1308 in the
                ' definition.
                Case 10
                    If gudt項目Data(i).mintFlag = 1 Then
                        lblカラー.Left = gudt項目Data(i).mintPosX
                        txtカラーF.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        cboカラーF.Left = gudt項目Data(i).mintPosX + C_Left_FrCm
                        lblカラーF.Left = gudt項目Data(i).mintPosX + C_Left_FrNm
                        lblカラーから.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txtカラーT.Left = gudt項目Data(i).mintPosX + C_Left_ToTx
                        cboカラーT.Left = gudt項目Data(i).mintPosX + C_Left_ToCm
                        lblカラーT.Left = gudt項目Data(i).mintPosX + C_Left_ToNm

                        lblカラー.Top = gudt項目Data(i).mintPosY
                        txtカラーF.Top = gudt項目Data(i).mintPosY
                        cboカラーF.Top = gudt項目Data(i).mintPosY
                        lblカラーF.Top = gudt項目Data(i).mintPosY
                        lblカラーから.Top = gudt項目Data(i).mintPosY
                        txtカラーT.Top = gudt項目Data(i).mintPosY
                        cboカラーT.Top = gudt項目Data(i).mintPosY
                        lblカラーT.Top = gudt項目Data(i).mintPosY


                        ' The colour row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txtカラーF
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txtカラーF
                            End If
                        End If

                        ' The colour boxes get consecutive TabIndex values from mintIndex, like
                        ' the other range rows.
                        txtカラーF.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txtカラーF.TabStop = gudt項目Data(i).mintTabStop
                        txtカラーT.TabIndex = gudt項目Data(i).mintIndex * 2
                        txtカラーT.TabStop = gudt項目Data(i).mintTabStop

                        lblカラー.Text = gudt項目Data(i).mstrName

                        lblカラー.Visible = True
                        txtカラーF.Visible = True
                        cboカラーF.Visible = True
                        lblカラーF.Visible = True

                        lblカラー.Enabled = True
                        txtカラーF.Enabled = True
                        cboカラーF.Enabled = True
                        lblカラーF.Enabled = True

                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblカラーから.Visible = True
                            txtカラーT.Visible = True
                            cboカラーT.Visible = True
                            lblカラーT.Visible = True

                            lblカラーから.Enabled = True
                            txtカラーT.Enabled = True
                            cboカラーT.Enabled = True
                            lblカラーT.Enabled = True

                        End If

                        ' The colour initial values are numeric and unformatted. A default InitTo
                        ' of 9999 shows as "9999".
                        txtカラーF.Text = gudt項目Data(i).mlngInitFrom
                        cboカラーF.Text = gudt項目Data(i).mlngInitFrom
                        txtカラーT.Text = gudt項目Data(i).mlngInitTo
                        cboカラーT.Text = gudt項目Data(i).mlngInitTo

                        txtカラーF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtカラーT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtカラーF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtカラーT.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cboカラーF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cboカラーT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' subHome_Key_Down matches these colour tags and writes the chosen code
                        ' and name into the From or To side.
                        txtカラーF.Tag = C_カラー番号F
                        txtカラーT.Tag = C_カラー番号T

                        If intStartLine > txtカラーF.Top Then intStartLine = txtカラーF.Top
                        If intEndLine < txtカラーF.Top + txtカラーF.Height = True Then
                            intEndLine = txtカラーF.Top + txtカラーF.Height
                        End If
                    End If

                ' Slot 11 lays out the size-number range. Its lookup goes through master 13 with
                ' sub number 6, chosen by the Home value 1306 in the definition.
                Case 11
                    If gudt項目Data(i).mintFlag = 1 Then
                        lblサイズ.Left = gudt項目Data(i).mintPosX
                        txtサイズF.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        cboサイズF.Left = gudt項目Data(i).mintPosX + C_Left_FrCm
                        lblサイズF.Left = gudt項目Data(i).mintPosX + C_Left_FrNm
                        lblサイズから.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txtサイズT.Left = gudt項目Data(i).mintPosX + C_Left_ToTx
                        cboサイズT.Left = gudt項目Data(i).mintPosX + C_Left_ToCm
                        lblサイズT.Left = gudt項目Data(i).mintPosX + C_Left_ToNm

                        lblサイズ.Top = gudt項目Data(i).mintPosY
                        txtサイズF.Top = gudt項目Data(i).mintPosY
                        cboサイズF.Top = gudt項目Data(i).mintPosY
                        lblサイズF.Top = gudt項目Data(i).mintPosY
                        lblサイズから.Top = gudt項目Data(i).mintPosY
                        txtサイズT.Top = gudt項目Data(i).mintPosY
                        cboサイズT.Top = gudt項目Data(i).mintPosY
                        lblサイズT.Top = gudt項目Data(i).mintPosY

                        ' The size row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txtサイズF
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txtサイズF
                            End If
                        End If

                        ' The size boxes take their TabIndex from mintIndex in the same way as the
                        ' colour row.
                        txtサイズF.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txtサイズF.TabStop = gudt項目Data(i).mintTabStop
                        txtサイズT.TabIndex = gudt項目Data(i).mintIndex * 2
                        txtサイズT.TabStop = gudt項目Data(i).mintTabStop

                        lblサイズ.Text = gudt項目Data(i).mstrName

                        lblサイズ.Visible = True
                        txtサイズF.Visible = True
                        cboサイズF.Visible = True
                        lblサイズF.Visible = True

                        lblサイズ.Enabled = True
                        txtサイズF.Enabled = True
                        cboサイズF.Enabled = True
                        lblサイズF.Enabled = True

                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblサイズから.Visible = True
                            txtサイズT.Visible = True
                            cboサイズT.Visible = True
                            lblサイズT.Visible = True

                            lblサイズから.Enabled = True
                            txtサイズT.Enabled = True
                            cboサイズT.Enabled = True
                            lblサイズT.Enabled = True
                        End If

                        ' The size initial values fill both the text and combo boxes from the same
                        ' numbers.
                        txtサイズF.Text = gudt項目Data(i).mlngInitFrom
                        cboサイズF.Text = gudt項目Data(i).mlngInitFrom
                        txtサイズT.Text = gudt項目Data(i).mlngInitTo
                        cboサイズT.Text = gudt項目Data(i).mlngInitTo

                        txtサイズF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtサイズT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtサイズF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtサイズT.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cboサイズF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        cboサイズT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' subHome_Key_Down matches these size tags and writes the chosen code and
                        ' name into this row.
                        txtサイズF.Tag = C_サイズ番号F
                        txtサイズT.Tag = C_サイズ番号T

                        If intStartLine > txtサイズF.Top Then intStartLine = txtサイズF.Top
                        If intEndLine < txtサイズF.Top + txtサイズF.Height = True Then
                            intEndLine = txtサイズF.Top + txtサイズF.Height
                        End If
                    End If

                ' Slot 12 lays out the colour-name range. It is a text range with no combo boxes
                ' and no name labels.
                Case 12
                    If gudt項目Data(i).mintFlag = 1 Then
                        lblカラー名.Left = gudt項目Data(i).mintPosX
                        txtカラー名F.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        txtカラー名T.Left = gudt項目Data(i).mintPosX + C_Left_ToTx

                        lblカラー名.Top = gudt項目Data(i).mintPosY
                        txtカラー名F.Top = gudt項目Data(i).mintPosY
                        lblカラー名から.Top = gudt項目Data(i).mintPosY
                        txtカラー名T.Top = gudt項目Data(i).mintPosY

                        ' The colour-name row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txtカラー名F
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txtカラー名F
                            End If
                        End If

                        ' The colour-name boxes take their TabIndex from mintIndex like the
                        ' numeric range rows.
                        txtカラー名F.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txtカラー名F.TabStop = gudt項目Data(i).mintTabStop
                        txtカラー名T.TabIndex = gudt項目Data(i).mintIndex * 2
                        txtカラー名T.TabStop = gudt項目Data(i).mintTabStop

                        lblカラー名.Text = gudt項目Data(i).mstrName

                        lblカラー名.Visible = True
                        txtカラー名F.Visible = True

                        lblカラー名.Enabled = True
                        txtカラー名F.Enabled = True

                        ' The から label and To box of the colour-name row follow mintToTxtFlag, as
                        ' on the other rows.
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblカラー名から.Visible = True
                            txtカラー名T.Visible = True

                            lblカラー名から.Enabled = True
                            txtカラー名T.Enabled = True

                        End If

                        ' The name rows take the string initial values mstrInitFrom and mstrInitTo
                        ' instead of the numeric ones.
                        txtカラー名F.Text = gudt項目Data(i).mstrInitFrom
                        txtカラー名T.Text = gudt項目Data(i).mstrInitTo

                        ' Both colour-name boxes share one length limit. The default definition
                        ' gives 10 for this slot.
                        txtカラー名F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtカラー名T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtカラー名F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtカラー名T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' No case in the lookup routines matches the colour-name tags, so these
                        ' boxes are filled only by typing or by their initial values.
                        txtカラー名F.Tag = C_カラー名称F
                        txtカラー名T.Tag = C_カラー名称T

                        If intStartLine > txtカラー名F.Top Then intStartLine = txtカラー名F.Top
                        If intEndLine < txtカラー名F.Top + txtカラー名F.Height = True Then
                            intEndLine = txtカラー名F.Top + txtカラー名F.Height
                        End If
                    End If

                ' Slot 13 lays out the size-name range. It is shaped like the colour-name row and
                ' starts from the string initial values.
                Case 13
                    If gudt項目Data(i).mintFlag = 1 Then
                        lblサイズ名.Left = gudt項目Data(i).mintPosX
                        txtサイズ名F.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        txtサイズ名T.Left = gudt項目Data(i).mintPosX + C_Left_ToTx

                        lblサイズ名.Top = gudt項目Data(i).mintPosY
                        txtサイズ名F.Top = gudt項目Data(i).mintPosY
                        lblサイズ名から.Top = gudt項目Data(i).mintPosY
                        txtサイズ名T.Top = gudt項目Data(i).mintPosY

                        ' The size-name row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txtサイズ名F
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txtサイズ名F
                            End If
                        End If

                        ' The size-name boxes take consecutive TabIndex values from mintIndex.
                        txtサイズ名F.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txtサイズ名F.TabStop = gudt項目Data(i).mintTabStop
                        txtサイズ名T.TabIndex = gudt項目Data(i).mintIndex * 2
                        txtサイズ名T.TabStop = gudt項目Data(i).mintTabStop

                        lblサイズ名.Text = gudt項目Data(i).mstrName

                        lblサイズ名.Visible = True
                        txtサイズ名F.Visible = True

                        lblサイズ名.Enabled = True
                        txtサイズ名F.Enabled = True

                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblサイズ名から.Visible = True
                            txtサイズ名T.Visible = True

                            lblサイズ名から.Enabled = True
                            txtサイズ名T.Enabled = True
                        End If
                        ' The size-name boxes start from mstrInitFrom and mstrInitTo as text, with
                        ' no numeric conversion.
                        txtサイズ名F.Text = gudt項目Data(i).mstrInitFrom
                        txtサイズ名T.Text = gudt項目Data(i).mstrInitTo

                        txtサイズ名F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtサイズ名T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtサイズ名F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtサイズ名T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' No case in either lookup routine matches the size-name tags.
                        txtサイズ名F.Tag = C_サイズ名称F
                        txtサイズ名T.Tag = C_サイズ名称T

                        If intStartLine > txtサイズ名F.Top Then intStartLine = txtサイズ名F.Top
                        If intEndLine < txtサイズ名F.Top + txtサイズ名F.Height = True Then
                            intEndLine = txtサイズ名F.Top + txtサイズ名F.Height
                        End If
                    End If

                ' Slot 14 lays out the item-code range. It has name labels but no combo boxes, and
                ' subHome_Key_Down fills both the box and its name label after a lookup.
                Case 14
                    If gudt項目Data(i).mintFlag = 1 Then
                        lbl品番.Left = gudt項目Data(i).mintPosX
                        txt品番F.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        lbl品番F.Left = gudt項目Data(i).mintPosX + C_Left_FrNm
                        lbl品番から.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txt品番T.Left = gudt項目Data(i).mintPosX + C_Left_ToTx
                        lbl品番T.Left = gudt項目Data(i).mintPosX + C_Left_ToNm

                        lbl品番.Top = gudt項目Data(i).mintPosY
                        txt品番F.Top = gudt項目Data(i).mintPosY
                        lbl品番F.Top = gudt項目Data(i).mintPosY
                        lbl品番から.Top = gudt項目Data(i).mintPosY
                        txt品番T.Top = gudt項目Data(i).mintPosY
                        lbl品番T.Top = gudt項目Data(i).mintPosY

                        ' The item-code row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txt品番F
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txt品番F
                            End If
                        End If


                        ' The item-code boxes take their TabIndex from mintIndex like the other
                        ' range rows.
                        txt品番F.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txt品番F.TabStop = gudt項目Data(i).mintTabStop
                        txt品番T.TabIndex = gudt項目Data(i).mintIndex * 2
                        txt品番T.TabStop = gudt項目Data(i).mintTabStop

                        lbl品番.Text = gudt項目Data(i).mstrName

                        lbl品番.Visible = True
                        txt品番F.Visible = True
                        lbl品番F.Visible = True

                        lbl品番.Enabled = True
                        txt品番F.Enabled = True
                        lbl品番F.Enabled = True

                        ' The item-code To box and name label are shown only when mintToTxtFlag is
                        ' 1.
                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lbl品番から.Visible = True
                            txt品番T.Visible = True
                            lbl品番T.Visible = True

                            lbl品番から.Enabled = True
                            txt品番T.Enabled = True
                            lbl品番T.Enabled = True
                        End If

                        ' 品番 also takes the string initial values, so codes are kept exactly as
                        ' stored in the definition.
                        txt品番F.Text = gudt項目Data(i).mstrInitFrom
                        txt品番T.Text = gudt項目Data(i).mstrInitTo

                        ' The item-code boxes share one length limit. The default definition gives
                        ' 15 for this slot.
                        txt品番F.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt品番T.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txt品番F.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txt品番T.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        ' Opening a lookup from these tags in subHome_Key_Down narrows the item
                        ' list by the maker boxes of slot 3. That lookup copies the chosen code
                        ' back as text.
                        txt品番F.Tag = C_品番F
                        txt品番T.Tag = C_品番T

                        If intStartLine > txt品番F.Top Then intStartLine = txt品番F.Top
                        If intEndLine < txt品番F.Top + txt品番F.Height = True Then
                            intEndLine = txt品番F.Top + txt品番F.Height
                        End If
                    End If

                ' Slot 15 lays out the report range. subXml_to_項目Data converts this entry only
                ' when the definition has a report string, so without one this case sees whatever
                ' the entry already held.
                Case 15
                    If gudt項目Data(i).mintFlag = 1 Then
                        lblレポート.Left = gudt項目Data(i).mintPosX
                        txtレポートF.Left = gudt項目Data(i).mintPosX + C_Left_FrTx
                        lblレポートから.Left = gudt項目Data(i).mintPosX + C_Left_Kara
                        txtレポートT.Left = gudt項目Data(i).mintPosX + C_Left_ToTx

                        lblレポート.Top = gudt項目Data(i).mintPosY
                        txtレポートF.Top = gudt項目Data(i).mintPosY
                        lblレポートから.Top = gudt項目Data(i).mintPosY
                        txtレポートT.Top = gudt項目Data(i).mintPosY

                        ' The report row takes the initial focus under the shared index rule.
                        If gudt項目Data(i).mintIndex = 1 Then
                            mTxtBox = txtレポートF
                        ElseIf gudt項目Data(i).mintIndex = 3 Then
                            If gintIni店舗 = 99999 Or gintIni店舗 = 0 = True Then
                            Else
                                mTxtBox = txtレポートF
                            End If
                        End If

                        ' The report boxes take their TabIndex from mintIndex like the other range
                        ' rows.
                        txtレポートF.TabIndex = gudt項目Data(i).mintIndex * 2 - 1
                        txtレポートF.TabStop = gudt項目Data(i).mintTabStop
                        txtレポートT.TabIndex = gudt項目Data(i).mintIndex * 2
                        txtレポートT.TabStop = gudt項目Data(i).mintTabStop

                        lblレポート.Text = gudt項目Data(i).mstrName

                        lblレポート.Visible = True
                        txtレポートF.Visible = True

                        lblレポート.Enabled = True
                        txtレポートF.Enabled = True

                        If gudt項目Data(i).mintToTxtFlag = 1 Then
                            lblレポートから.Visible = True
                            txtレポートT.Visible = True

                            lblレポートから.Enabled = True
                            txtレポートT.Enabled = True

                        End If

                        ' The report initial values are numeric and unformatted. A default InitTo
                        ' of 9999 shows as "9999".
                        txtレポートF.Text = gudt項目Data(i).mlngInitFrom
                        txtレポートT.Text = gudt項目Data(i).mlngInitTo

                        txtレポートF.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtレポートT.NnsMaxByte = gudt項目Data(i).mintNnsMaxByte
                        txtレポートF.MaxLength = gudt項目Data(i).mintNnsMaxByte
                        txtレポートT.MaxLength = gudt項目Data(i).mintNnsMaxByte

                        txtレポートF.Tag = C_棚番号F
                        txtレポートT.Tag = C_棚番号T


                        ' The report row, when placed, can set the top or bottom of the header
                        ' band like any other row.
                        If intStartLine > txtレポートF.Top Then intStartLine = txtレポートF.Top
                        If intEndLine < txtレポートF.Top + txtレポートF.Height = True Then
                            intEndLine = txtレポートF.Top + txtレポートF.Height
                        End If


                    End If
            End Select
        Next


        'ラジオボタンの表示
        For i = 1 To 2
            ' The loop runs i as 1 and 2, but the Select has only Case 1. The value 2 passes
            ' through without doing anything.
            Select Case i
                Case 1
                    ' Only entry 1 of gudtラジオボタン項目Data drives the search-method group.
                    If gudtラジオボタン項目Data(i).mintFlag = 1 Then
                        ' The search-method group is shown and enabled only when the entry's
                        ' mintFlag is 1. Otherwise it keeps the state it already had.
                        gbx検索方法.Enabled = True
                        gbx検索方法.Visible = True
                        gbx検索方法.Text = gudtラジオボタン項目Data(i).mstrGbxNm
                        ' Forward match is checked before either flag is read, so it starts
                        ' checked whatever mintRbnFlag1 says.
                        rbn前方一致.Checked = True
                        ' With mintRbnFlag1 other than 1, the forward-match button keeps its
                        ' current text, visibility and enabled state.
                        If gudtラジオボタン項目Data(i).mintRbnFlag1 = 1 Then
                            rbn前方一致.Text = gudtラジオボタン項目Data(i).mstrRbnNm1
                            rbn前方一致.Enabled = True
                            rbn前方一致.Visible = True
                        End If
                        ' With mintRbnFlag2 other than 1, the partial-match button keeps its
                        ' current text, visibility and enabled state.
                        If gudtラジオボタン項目Data(i).mintRbnFlag2 = 1 Then
                            rbn部分一致.Text = gudtラジオボタン項目Data(i).mstrRbnNm2
                            rbn部分一致.Enabled = True
                            rbn部分一致.Visible = True
                        End If
                        ' Position and size of the group box come from the definition in one
                        ' SetBounds call. Its Top and Height then count toward the header band
                        ' like a field row.
                        gbx検索方法.SetBounds(gudtラジオボタン項目Data(i).mintLocationX, gudtラジオボタン項目Data(i).mintLocationY _
                            , gudtラジオボタン項目Data(i).mintSizeWidth, gudtラジオボタン項目Data(i).mintSizeHeight)

                        ' The group box takes part in the header band through its own Top and
                        ' Height. Placing it below every field row makes it set the bottom of the
                        ' band.
                        If intStartLine > gbx検索方法.Top Then intStartLine = gbx検索方法.Top
                        If intEndLine < gbx検索方法.Top + gbx検索方法.Height = True Then
                            ' For example, a group box with Top 102 and Height 45 sets intEndLine
                            ' to 147 if no field row reaches lower.
                            intEndLine = gbx検索方法.Top + gbx検索方法.Height
                        End If

                    End If

            End Select
        Next

        ' The top of the highest field is added to the bottom of the lowest one, so the header
        ' height becomes lowest bottom plus highest top. For example, a start of 20 and an end of
        ' 200 give 220, and the panel becomes 222 high.
        intEndLine += intStartLine

        'データグリッドへの表示項目の設定
        '表示枠  行数設定
        pnlHead.Height = intEndLine + 2
        ' The grid starts 5 below the header panel, so a taller header pushes it down.
        dgvDisplay.Top = pnlHead.Top + pnlHead.Height + 5

        ' The grid's bottom stays 5 above lblMemo1, so its height shrinks as the header grows.
        dgvDisplay.Height = lblMemo1.Top - dgvDisplay.Top - 5
        '最小化時、この大きさを転送
        dgvDisplay.Width = 770
        ' The height worked out here is kept in mintgdvDisplayHight so it can be applied again
        ' later.
        mintgdvDisplayHight = dgvDisplay.Height

        'テキストボックスへ入力がある事
        If gintIni処理店舗 = 99999 Then
            ' With no fixed store, the editable store From box takes the focus.
            txt店舗F.Focus()
        Else
            ' With a fixed store the store From box is read-only. Focus is set there first and
            ' then moved forward to the next tab stop, wrapping round at the end and stepping into
            ' nested containers.
            txt店舗F.Focus()
            '次フィールドへ
            Call SelectNextControl(ActiveControl, True, True, True, True)
        End If

    End Sub

#End Region


End Class
