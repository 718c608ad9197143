' Handles the master-lookup popups and the screen-definition file for a product search form.
' subHome_Key_Down and SubEnd_Key_Down both set up one shared lookup form through its In* fields,
' show it modally, and copy its Out* results back into the matching from/to text boxes and labels.
' subXml_画面定義_Read loads the Shift_JIS definition file from the application path, or has
' SubXML_NoFile write a default one first. In both cases it then runs the same four steps in the
' same order: two conversion calls turn the comma-separated definitions into item and display
' data, then two set-up calls apply them.
Option Strict Off
Option Explicit On
Partial Public Class mFrmSYOHN_Get
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Opens the master lookup for the field identified by intTag. intMaster picks which master
	''' list it shows. On a confirmed pick, fills that field's text box and name label and moves
	''' focus onward.
	''' </summary>
	Private Sub subHome_Key_Down(ByVal intTag As Integer, ByVal intMaster As Integer)
		
		Dim FrmMs As frmMASTER_GET.mfrmMASTER_GET
		
		' The lookup form is held in a module-level field, so the same instance and its leftover
		' In* settings carry over between calls.
		FrmMs = ModSYOHN_Get_Main.gFrmMs_Get
		With FrmMs
			
			'初期化
			.mblnInCond1_Flag = False
			.mstrInCond1_Name = vbNullString
			.mlngInCond1_From = 0
			.mlngInCond1_To = 0
			.mblnInCond2_Flag = False
			.mstrInCond2_Name = vbNullString
			.mlngInCond2_From = 0
			.mlngInCond2_To = 0
			
			.mintInMaster = intMaster 'マスタＮｏ
			.mintInKaisya = ModSYOHN_Get_Main.gintIni会社
			
			' Master numbers 1306 and 1308 are composite: they map to master 13 with sub-list 6 or
			' 8. These values match the Home column of the default サイズ番号 and カラー番号 definitions.
			Select Case .mintInMaster
				Case 5
					' Master 5 gets a fixed category condition spanning 0 to 9999, so the lookup
					' opens with that range pre-filled.
					.mblnInCond1_Flag = True
					.mstrInCond1_Name = "分類 :"
					.mlngInCond1_From = 0
					.mlngInCond1_To = 9999
				Case 1306
					.mintInMaster = 13
					.mintInMasterSub = 6
				Case 1308
					.mintInMaster = 13
					.mintInMasterSub = 8
				Case 30
					'条件１（メーカー）
					.mblnInCond1_Flag = True
					.mstrInCond1_Name = "メーカー :"
					' For master 30 the maker range comes from the maker boxes. A maker-from of 0
					' or a maker-to of 999999999 means no restriction and opens the full range.
					' Any other value becomes an exact match; for example, txtメーカーF = "120" gives
					' From = To = 120.
					Select Case intTag '選択した条件によりﾌﾗｸﾞを変更
						Case C_品番F
							If CInt(txtメーカーF.Text) = 0 Then
								.mlngInCond1_From = 0
								.mlngInCond1_To = 999999999
							Else
								.mlngInCond1_From = CInt(txtメーカーF.Text)
								.mlngInCond1_To = CInt(txtメーカーF.Text)
							End If
						Case C_品番T
							If CInt(txtメーカーT.Text) = 999999999 Then
								.mlngInCond1_From = 0
								.mlngInCond1_To = 999999999
							Else
								.mlngInCond1_From = CInt(txtメーカーT.Text)
								.mlngInCond1_To = CInt(txtメーカーT.Text)
							End If
					End Select
					
			End Select
			
			' ShowDialog blocks until the lookup closes. mblnOutFlag then tells a confirmed pick
			' from a cancel, and on cancel the fields are left untouched.
			.ShowDialog()
			If .mblnOutFlag Then
				Select Case intTag
					
					Case C_店舗F
						' "####0" prints the numeric code without padding but keeps at least one
						' digit, so 7 becomes "7" and 0 becomes "0".
						txt店舗F.Text = Format(.mlngOutCD, "####0")
						lbl店舗F.Text = gFrmMs_Get.mstrOutNM
						' Arguments are forward, tab stops only, nested controls and wrap-around,
						' so focus moves to the next tab stop after the filled field.
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_店舗T
						txt店舗T.Text = Format(.mlngOutCD, "####0")
						lbl店舗T.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
						
					Case C_部門F
						txt部門F.Text = Format(.mlngOutCD, "####0")
						lbl部門F.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_部門T
						txt部門T.Text = Format(.mlngOutCD, "####0")
						lbl部門T.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
						
					Case C_メーカーF
						txtメーカーF.Text = Format(.mlngOutCD, "####0")
						lblメーカーF.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_メーカーT
						txtメーカーT.Text = Format(.mlngOutCD, "####0")
						lblメーカーT.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_クラスF
						txtクラスF.Text = Format(.mlngOutCD, "####0")
						lblクラスF.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_クラスT
						txtクラスT.Text = Format(.mlngOutCD, "####0")
						lblクラスT.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_仕入先F
						txt仕入F.Text = Format(.mlngOutCD, "####0")
						lbl仕入F.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_仕入先T
						txt仕入T.Text = Format(.mlngOutCD, "####0")
						lbl仕入T.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
						
					Case C_カラー番号F
						txtカラーF.Text = Format(.mlngOutCD, "####0")
						lblカラーF.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_カラー番号T
						txtカラーT.Text = Format(.mlngOutCD, "####0")
						lblカラーT.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_サイズ番号F
						txtサイズF.Text = Format(.mlngOutCD, "####0")
						lblサイズF.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_サイズ番号T
						txtサイズT.Text = Format(.mlngOutCD, "####0")
						lblサイズT.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
						
					Case C_品番F
						' Product number codes are text, so the string result mstrOutCD is used
						' here instead of the numeric mlngOutCD.
						txt品番F.Text = .mstrOutCD.Trim()
						lbl品番F.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
					Case C_品番T
						txt品番T.Text = .mstrOutCD
						lbl品番T.Text = gFrmMs_Get.mstrOutNM
						Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
						
				End Select
				
			End If
			
		End With
		
	End Sub
	
	''' <summary>
	''' Lookup for the department from/to fields. A positive code in the box opens master 5 filtered
	''' to that code. Zero or an empty box first opens master 6 to choose a code, then re-enters
	''' itself with that choice.
	''' </summary>
	Private Sub SubEnd_Key_Down(ByVal intTag As Integer)
		
		Dim intCDKey As Integer
		Dim FrmMs As frmMASTER_GET.mfrmMASTER_GET
		Dim intMaster As Integer
		
		' intMaster is fixed at 5 here, so the Case 5 branch is the one that runs.
		intMaster = 5
		Select Case intMaster
			Case 5
				Select Case intTag
					Case C_部門F
						' An empty box is replaced by "0" and written back, so CInt gets a number
						' and the zero case leads to the unfiltered master 6 picker.
						If txt部門F.Text = vbNullString Then
							txt部門F.Text = "0"
						End If
						intCDKey = CInt(txt部門F.Text)
					Case C_部門T
						If txt部門T.Text = vbNullString Then
							txt部門T.Text = "0"
						End If
						intCDKey = CInt(txt部門T.Text)
				End Select
				
				FrmMs = gFrmMs_Get
				With FrmMs
					
					' Hands the lookup form the shared database object and its connection before
					' it is shown.
					.mobjCmn = gobjCommDB
					.mcnnMate = gobjCommDB.mcnnMate
					
					' A positive code becomes both ends of the category condition, giving an exact
					' match. The form height is set to 500 for this filtered view.
					If intCDKey > 0 Then
						.mblnInCond1_Flag = True
						.mstrInCond1_Name = "分類:"
						.mlngInCond1_From = intCDKey
						.mlngInCond1_To = intCDKey
						.Height = 500
						.mblnInCond2_Flag = False
						.mstrInCond2_Name = ""
						.mlngInCond2_From = 0
						.mlngInCond2_To = 0
						
						.mintInMaster = 5
						.mintInKaisya = ModSYOHN_Get_Main.gintIni会社
						
						.ShowDialog()
						If .mblnOutFlag Then
							Select Case intTag
								
								Case C_部門F
									' "###0" prints the code with no padding, keeping at least one
									' digit.
									txt部門F.Text = Format(.mlngOutCD, "###0")
									
									Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
								Case C_部門T
									txt部門T.Text = Format(.mlngOutCD, "###0")
									Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
							End Select
						End If
					Else
						
						'初期化
						.mblnInCond1_Flag = False
						.mstrInCond1_Name = ""
						.mlngInCond1_From = 0
						.mlngInCond1_To = 0
						
						.mblnInCond2_Flag = False
						.mstrInCond2_Name = ""
						.mlngInCond2_From = 0
						.mlngInCond2_To = 0
						
						' With no code, master 6 is shown unfiltered so the user can choose one.
						.mintInMaster = 6
						.mintInKaisya = ModSYOHN_Get_Main.gintIni会社
						
						.ShowDialog()
						If .mblnOutFlag Then
							
							Select Case intTag
								Case C_部門F
									
									txt部門F.Text = Format(.mlngOutCD, "###0")
									' Recursion trace: the box starts empty and becomes "0", the
									' user picks 12 in master 6, and the box becomes "12". The
									' second call then sees 12 > 0 and opens master 5 filtered to
									' category 12. Cancelling either dialog ends the chain.
									Call SubEnd_Key_Down(C_部門F)
								Case C_部門T
									
									txt部門T.Text = Format(.mlngOutCD, "###0")
									Call SubEnd_Key_Down(C_部門T)
							End Select
						End If
					End If
					
				End With
				
		End Select
		
	End Sub
	''' <summary>
	''' Loads the screen definition, then builds item data, display data, search fields and display
	''' fields, in that order. The same order is used whether the file exists or not.
	''' </summary>
	Private Sub subXml_画面定義_Read()
		
		Dim objReader As System.IO.StreamReader = Nothing
		
		' The file path is the application path joined to the definition file name.
		mstrXml画面定義_File = ModSYOHN_Get_Main.gstrAPL_PATH & mstr画面定義_File
		
		If System.IO.File.Exists(mstrXml画面定義_File) = True Then
			
			' The file is read as Shift_JIS, the same encoding SubXML_NoFile uses to write it.
			objReader = New System.IO.StreamReader(mstrXml画面定義_File, Shift_JIS)
			
			Try
				
				' Deserializes the whole file into mXml画面定義 and closes the reader before the
				' conversion steps run.
				mXml画面定義 = CType(serializer.Deserialize(objReader), XmlData)
				objReader.Close()
				
				Call subXml_to_項目Data()
				Call subXml_to_表示Data()
				Call sub検索項目セット処理()
				Call sub表示項目セット処理()
				
			Catch ex As Exception
				' Any failure during reading or conversion shows message 90/90 when it can be
				' fetched, closes the reader and closes the form.
				With gobjCommDB
					If .FncGET_MSG(90, 90) Then
						Call MsgBox(.mstrMsg_1)
					End If
				End With
				objReader.Close()
				Call Me.Close()
			End Try
		Else
			' When the file is missing, defaults are written to disk first, and the in-memory
			' definition they set is converted straight away.
			Call SubXML_NoFile()
			Call subXml_to_項目Data()
			Call subXml_to_表示Data()
			Call sub検索項目セット処理()
			Call sub表示項目セット処理()
		End If
	End Sub
	''' <summary>
	''' Builds default comma-separated definitions and saves them to the definition file, so later
	''' runs read the file instead. In the search-field strings, columns follow the header in Xml名称:
	''' Name, Flag, Key, PosX, PosY, Inde, Tabs, Home, Order, Note, NoteContents, ToTxtFlag,
	''' InitFrom, InitTo, NnsMaxByte, CopyFlag and two memo columns, each preceded by a Dummy
	''' column.
	''' </summary>
	Private Sub SubXML_NoFile()
		
		' Header row naming each column position. It is stored along with the data rows.
		mXml画面定義.Xml名称 = "Dummy,Name              ,Flag,Key,PosX,PosY,Inde,Tabs,Home,Order,Note,NoteContents              ,ToTxtFlag,InitFrom,     InitTo       ,NnsMaxByte,CopyFlag,Memo1                                                      ,Meno2             ,"
		mXml画面定義.Xmlタイトル = "Dummy,              ,0000,000,0000,0000,0000,0000,0000,00000,0000,                          ,000000000,0000000000000,0000000000000,0000000000,00000000,商 品 検 索                                             ,                     ,"
		mXml画面定義.Xml店舗 = "Dummy,            店舗*:,0001,001,0012,0002,0001,0001,0003,00000,0000,                          ,000000001,0000000000000,0000000099999,0000000005,00000000,店舗を設定してください。　０－９９９９９                   ,                  ,"
		mXml画面定義.Xml部門 = "Dummy,        　　部門*:,0001,002,0012,0022,0002,0001,0005,00000,0000,                          ,000000001,0000000000000,0000000009999,0000000004,00000000,部門を設定してください。　０－９９９９                     ,                  ,"
		mXml画面定義.Xmlメーカー = "Dummy,    メーカー*:,0001,003,0012,0042,0003,0001,0009,00000,0000,                          ,000000001,0000000000000,0000999999999,0000000009,00000000,メーカーを設定してください。　０－９９９９９９９９９       ,                  ,"
		mXml画面定義.Xmlクラス = "Dummy,        クラス*:,0000,004,0012,0062,0000,0000,0023,00000,0000,                          ,000000001,0000000000000,0000000009999,0000000004,00000001,クラスを設定してください。　０－９９９９                   ,                  ,"
		mXml画面定義.Xml登録日付 = "Dummy,    登録日付 :,0000,005,0012,0082,0000,0000,0000,00000,0000,                          ,000000001,0000000000000,0000099999999,0000000010,00000001,登録日付を設定してください。　                             ,                  ,"
		mXml画面定義.Xml棚番号 = "Dummy,        棚番号 :,0000,006,0012,0062,0000,0000,0000,00000,0000,                          ,000000001,0000000000000,0000099999999,0000000008,00000001,棚番号を設定してください。　０－９９９９９９９９           ,                  ,"
		mXml画面定義.Xml商品番号 = "Dummy,    商品番号 :,0001,007,0012,0082,0005,0001,0000,00000,0000,部分一致検索(0=検索対象外),000000001,0000000000000,0000099999999,0000000013,00000001,商品番号を設定してください。　０－９９９９９９９９９９９９９           ,      ,"
		mXml画面定義.xml仕入先 = "Dummy,        　仕入*:,0001,009,0012,0062,0004,0001,0008,00000,0000,                          ,000000001,0000000000000,0000000999999,0000000006,00000000,仕入先を設定してください。　                               ,                  ,"
		' Home column 1308 here, and 1306 for サイズ番号 below, match the composite master cases
		' handled in subHome_Key_Down.
		mXml画面定義.xmlカラー番号 = "Dummy,カラー番号*:,0000,010,0012,0082,0000,0000,1308,00000,0000,                          ,000000001,0000000000000,0000000009999,0000000004,00000001,カラー番号を設定してください。　                               ,                  ,"
		mXml画面定義.xmlサイズ番号 = "Dummy,サイズ番号*:,0000,011,0012,0102,0000,0000,1306,00000,0000,                          ,000000001,0000000000000,0000000009999,0000000004,00000001,サイズ番号を設定してください。　                               ,                  ,"
		' Text fields use a blank InitFrom and a run of "z" as InitTo instead of numeric bounds.
		mXml画面定義.xmlカラー名称 = "Dummy,カラー名称 :,0000,012,0012,0082,0000,0000,0000,00000,0000,                          ,000000001, ,zzzzzzzzzz,0000000010,00000001,カラー名称を設定してください。　                               ,                  ,"
		mXml画面定義.xmlサイズ名称 = "Dummy,サイズ名称 :,0000,013,0012,0272,0000,0000,0000,00000,0000,                          ,000000001, ,zzzzzzzzzz,0000000010,00000001,サイズ名称を設定してください。　                               ,                  ,"
		mXml画面定義.xml品番 = "Dummy,　　　      品番 :,0000,014,0012,0062,0000,0000,0030,00000,0000,                          ,000000001, ,zzzzzzzzzzzzzzz,0000000015,00000001,品番を設定してください。　                               ,                  ,"
		mXml画面定義.xmlレポート = "Dummy,　  レポート :,0000,015,0012,0147,0000,0000,0000,00000,0000,                          ,000000001,000000000000,00000000009999,0000000004,00000001,レポートコードを設定してください。　                       ,                  ,"
		mXml画面定義.Xml商品名 = "Dummy,        商品名 :,0001,008,0012,0107,0006,0001,0000,00000,0000,                          ,000000000,0000000000000,0000000000000,0000000040,00000001,商品名を設定してください。　                               ,                  ,"
		mXml画面定義.Xml検索方法 = "Dummy,1,検索方法,1,ZENPO,前方一致,1,BUBUN,部分一致,0, , ,0, , ,420,102,357,45,.rXml検索方法 = "
		' Result-list column layout: column caption, DataName, Flag, display order and width,
		' following this header row.
		mXml画面定義.xmlコメント = "           ,カラム名称 ,DataName,Flag,順番,Width767,,,,"
		mXml画面定義.xml商品コード = "Dummy    ,商品*   　  ,JANCODE,0001,0001,00090,,,, "
		mXml画面定義.xml商品名前 = "Dummy      ,商品名称*   ,JANNAME,0001,0002,00197,,,, "
		mXml画面定義.xml部門コード = "Dummy    ,部門*       ,BUMCODE,0000,0003,00070,,,, "
		mXml画面定義.xml部門名前 = "Dummy      ,部門名称*   ,BUMNAME,0001,0004,00090,,,, "
		mXml画面定義.xmlメーカーコード = "Dummy,ﾒｰｶｰ*   　  ,MAKCODE,0000,0005,00070,,,, "
		mXml画面定義.xmlメーカー名前 = "Dummy  ,ﾒｰｶｰ名称*　 ,MAKNAME,0001,0006,00090,,,, "
		mXml画面定義.xmlクラスコード = "Dummy  ,ｸﾗｽ*        ,CLSCODE,0000,0007,00070,,,, "
		mXml画面定義.xmlクラス名前 = "Dummy    ,ｸﾗｽ名称*    ,CLSNAME,0000,0008,00100,,,, "
		mXml画面定義.xml仕入コード = "Dummy    ,仕入*       ,SIICODE,0000,0009,00100,,,, "
		mXml画面定義.xml仕入名前 = "Dummy      ,仕入名称*   ,SIINAME,0001,0010,00090,,,, "
		mXml画面定義.xml品番コード = "Dummy    ,品番*       ,HINCODE,0000,0011,00110,,,, "
		mXml画面定義.xml品番名前 = "Dummy      ,品番名称*   ,HINNAME,0000,0012,00150,,,, "
		mXml画面定義.xmlカラーコード = "Dummy  ,ｶﾗｰ*        ,COLCODE,0000,0013,00070,,,, "
		mXml画面定義.xmlカラー名前 = "Dummy    ,ｶﾗｰ名称*    ,COLNAME,0000,0014,00100,,,, "
		mXml画面定義.xmlサイズコード = "Dummy  ,ｻｲｽﾞ*       ,SIZCODE,0000,0015,00070,,,, "
		mXml画面定義.xmlサイズ名前 = "Dummy    ,ｻｲｽﾞ名称*   ,SIZNAME,0000,0016,00080,,,, "
		mXml画面定義.xml登録日 = "Dummy        ,登録*       ,SETDATE,0000,0017,00080,,,, "
		mXml画面定義.xml棚番コード = "Dummy    ,棚番*       ,TANABAN,0001,0018,00070,,,, "
		mXml画面定義.xml仕入税 = "Dummy        ,税(仕)*     ,TAXURIA,0000,0019,00070,,,, "
		mXml画面定義.xml売上税 = "Dummy        ,税(売)*     ,TAXSIIR,0000,0020,00070,,,, "
		mXml画面定義.xmlＭＩＸ = "Dummy        ,ﾐｯｸｽ* 　    ,MIXMATC,0000,0021,00070,,,, "
		mXml画面定義.xml原価込み = "Dummy      ,原価(+)*    ,DKINS  ,0000,0022,00070,,,, "
		mXml画面定義.xml原価抜き = "Dummy      ,原価(-)*    ,DKIN   ,0001,0023,00070,,,, "
		mXml画面定義.xml売価込み = "Dummy      ,売価(+)*    ,UKINS  ,0001,0024,00070,,,, "
		mXml画面定義.xml売価抜き = "Dummy      ,売価(-)*    ,UKIN   ,0000,0025,00070,,,, "
		mXml画面定義.xmlカラー = "Dummy        ,ｶﾗｰ名前*    ,COLORNM,0000,0026,00100,,,, "
		mXml画面定義.xmlサイズ = "Dummy        ,ｻｲｽﾞ名前*   ,SIZENM ,0000,0027,00080,,,, "
		mXml画面定義.xmlレポートコード = "Dummy,ﾚﾎﾟｰﾄ* 　  ,REPOT   ,0000,0028,00070,,,, "
		' Opens with append set to False, so any existing file is overwritten, and uses Shift_JIS
		' to match the reader.
		Dim objWriter As New System.IO.StreamWriter(mstrXml画面定義_File, False, Shift_JIS)
		serializer.Serialize(objWriter, mXml画面定義)
		objWriter.Close()
	End Sub
	''' <summary>
	''' Splits each stored definition on commas and passes the pieces to sub各項目定義変換処理 with a fixed
	''' slot index. Slot order does not follow field order: 商品名 goes to slot 7, 商品番号 to slot 8
	''' (parsed last), and 仕入先 to slot 9.
	''' </summary>
	Private Sub subXml_to_項目Data()
		
		' Sets a Home value on slot 0 before the title row is converted into that slot.
		gudt項目Data(0).mintHome = 14
		
		Dim strDef() As String
		
		strDef = Split(mXml画面定義.Xmlタイトル, ",")
		Call sub各項目定義変換処理(strDef, 0)
		strDef = Split(mXml画面定義.Xml店舗, ",")
		Call sub各項目定義変換処理(strDef, 1)
		strDef = Split(mXml画面定義.Xml部門, ",")
		Call sub各項目定義変換処理(strDef, 2)
		strDef = Split(mXml画面定義.Xmlメーカー, ",")
		Call sub各項目定義変換処理(strDef, 3)
		strDef = Split(mXml画面定義.Xmlクラス, ",")
		Call sub各項目定義変換処理(strDef, 4)
		strDef = Split(mXml画面定義.Xml登録日付, ",")
		Call sub各項目定義変換処理(strDef, 5)
		strDef = Split(mXml画面定義.Xml棚番号, ",")
		Call sub各項目定義変換処理(strDef, 6)
		strDef = Split(mXml画面定義.Xml商品名, ",")
		Call sub各項目定義変換処理(strDef, 7)
		strDef = Split(mXml画面定義.xml仕入先, ",")
		Call sub各項目定義変換処理(strDef, 9)
		strDef = Split(mXml画面定義.xmlカラー番号, ",")
		Call sub各項目定義変換処理(strDef, 10)
		strDef = Split(mXml画面定義.xmlサイズ番号, ",")
		Call sub各項目定義変換処理(strDef, 11)
		strDef = Split(mXml画面定義.xmlカラー名称, ",")
		Call sub各項目定義変換処理(strDef, 12)
		strDef = Split(mXml画面定義.xmlサイズ名称, ",")
		Call sub各項目定義変換処理(strDef, 13)
		strDef = Split(mXml画面定義.xml品番, ",")
		Call sub各項目定義変換処理(strDef, 14)
		strDef = Split(mXml画面定義.Xml商品番号, ",")
		Call sub各項目定義変換処理(strDef, 8)
		' A definition without a レポート entry leaves slot 15 unconverted instead of splitting an
		' empty value.
		If mXml画面定義.xmlレポート = vbNullString Then
			
		Else
			strDef = Split(mXml画面定義.xmlレポート, ",")
			Call sub各項目定義変換処理(strDef, 15)
		End If
		
		' The search-method row uses a different layout and goes through the radio-button
		' converter as group 1.
		strDef = Split(mXml画面定義.Xml検索方法, ",")
		Call subラジオボタン定義変換処理(strDef, 1)
		
	End Sub
End Class
