' Sets up an input form for interest and damages amounts. sub_Form_Init styles the control arrays
' (buttons, labels, text boxes, frames, option buttons and combo boxes), fills in label texts and
' default values, and sets the era fields. sub_grd_Init builds two FlexGrids: a one-column 弁済期
' list and a twelve-column detail grid. sub_tab_Init switches the tab page and flips Enabled,
' Visible and TabStop between the two pages' controls. The shared state is g_strForm_Name, which
' is set from the caption constant, and m_dblRiritsu, which is cleared on every tab switch.
Imports C1.Win.C1FlexGrid
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class DelayedDamagesCalc
	Inherits System.Windows.Forms.Form

#Region "定数"

	''' <summary>
	''' The constant's suffix is not always the label index it fills: m_conLbl034 goes to lbl(33),
	''' m_conLbl037 to lbl(36), m_conLbl041 to lbl(40), m_conLbl042 to lbl(41) and m_conLbl045 to
	''' lbl(42), while m_conLbl009 and m_conLbl027 are each used for two labels.
	''' </summary>
	Private Const m_conLbl000 As String = "借入年月日:"
	Private Const m_conLbl004 As String = "弁済期:"
	Private Const m_conLbl008 As String = "         回払い"
	Private Const m_conLbl009 As String = "提供年月日:"
	Private Const m_conLbl013 As String = "期間開始:"
	Private Const m_conLbl017 As String = "期間終了:"
	Private Const m_conLbl025 As String = "弁済額:"
	Private Const m_conLbl026 As String = "残高:"
	Private Const m_conLbl027 As String = "債権額:"
	Private Const m_conLbl028 As String = "1回あたり弁済額:"
	Private Const m_conLbl029 As String = "利率:"
	Private Const m_conLbl031 As String = "損害金利率:"
	Private Const m_conLbl034 As String = "利息期間:"
	Private Const m_conLbl037 As String = "損害金期間:"
	Private Const m_conLbl041 As String = "利息:"
	Private Const m_conLbl042 As String = "損害金:"
	Private Const m_conLbl045 As String = "供託金額:"

#End Region

#Region "メンバー変数"

	'利率の値をテンポラリに格納

#End Region

#Region "form変数"

#End Region

#Region "フォーム関連"

	'画面の値を初期化する
	Private Sub sub_Form_Init()
		Dim lngLoopCnt As Integer
		Dim intIdx As Short
		Dim clsFormControl As New FormControl

		'フォームのキャプションの設定(&バージョン表示)
		g_strForm_Name = m_conFormCaption
		' The caption is stored in the shared g_strForm_Name before it is shown, so other code can
		' read the same title.
		Me.Text = g_strForm_Name

		'下部フレームセットの設定
		clsFormControl.sub_FrameSet(Me)

		'ボタンの色とフォントの設定
		For lngLoopCnt = 0 To cmdLineBtn.UBound
			' Each button's size is given in twips and converted to pixels, then its font is set
			' to 10 point with the conFONT_MSGOTHIC face.
			With cmdLineBtn(lngLoopCnt)
				.Width = VB6.TwipsToPixelsX(conCMD_WIDTH2)
				.Height = VB6.TwipsToPixelsY(conCMD_HEIGHT2)
				.Font = VB6.FontChangeSize(.Font, 10)
				.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
			End With
		Next lngLoopCnt

		'条件入力の設定
		For lngLoopCnt = 0 To lbl.UBound
			With lbl(lngLoopCnt)
				' Each caption label is followed by its unit labels, for example lbl(0) "借入年月日:"
				' and then lbl(1) to lbl(3) for year, month and day. Labels 34 to 35 and 37 to 38
				' get only year and day units. Any index not listed keeps its designer text.
				Select Case lngLoopCnt
					Case 1, 5, 10, 14, 18, 22, 34, 37
						.Text = m_conLblYY
					Case 2, 6, 11, 15, 19, 23
						.Text = m_conLblMM
					Case 3, 7, 12, 16, 20, 24, 35, 38
						.Text = m_conLblDD
					Case 30, 32
						.Text = m_conLblParsent
					Case 0
						.Text = m_conLbl000
					Case 4
						.Text = m_conLbl004
					Case 8
						.Text = m_conLbl008
					Case 9, 21
						.Text = m_conLbl009
					Case 13
						.Text = m_conLbl013
					Case 17
						.Text = m_conLbl017
					Case 25
						.Text = m_conLbl025
					Case 26
						.Text = m_conLbl026
					Case 27, 39
						.Text = m_conLbl027
					Case 28
						.Text = m_conLbl028
					Case 29
						.Text = m_conLbl029
					Case 31
						.Text = m_conLbl031
					Case 33
						.Text = m_conLbl034
					Case 36
						.Text = m_conLbl037
					Case 40
						.Text = m_conLbl041
					Case 41
						.Text = m_conLbl042
					Case 42
						.Text = m_conLbl045
				End Select
				' The height, flat style, right alignment and 12-point font are applied to every
				' label, whichever case set its text.
				.Height = VB6.TwipsToPixelsY(conPlblHeight)
				.FlatStyle = System.Windows.Forms.FlatStyle.Flat
				.TextAlign = System.Drawing.ContentAlignment.TopRight
				.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
				.Font = VB6.FontChangeSize(.Font, 12)
			End With
		Next lngLoopCnt

		'出力項目の設定
		For lngLoopCnt = 0 To lbl_out.UBound
			With lbl_out(lngLoopCnt)
				.Height = VB6.TwipsToPixelsY(conPlblHeight)
				.FlatStyle = System.Windows.Forms.FlatStyle.Standard
				.TextAlign = System.Drawing.ContentAlignment.TopRight
				.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
				.Font = VB6.FontChangeSize(.Font, 12)
				' Output labels start empty, so no earlier result stays on screen.
				.Text = "" '初期設定
			End With
		Next lngLoopCnt
		'最後に計算した弁済期回数
		With lbl_cnt(0)
			' lbl_cnt(0) is only styled here; its text is cleared by sub_tab_Init when page 0 is
			' chosen.
			.Height = VB6.TwipsToPixelsY(conPlblHeight)
			.FlatStyle = System.Windows.Forms.FlatStyle.Standard
			.TextAlign = System.Drawing.ContentAlignment.TopRight
			.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
			.Font = VB6.FontChangeSize(.Font, 12)
		End With
		'残高表示
		With lbl_zan
			.Height = VB6.TwipsToPixelsY(conPlblHeight)
			.FlatStyle = System.Windows.Forms.FlatStyle.Standard
			.TextAlign = System.Drawing.ContentAlignment.TopRight
			.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
			.Font = VB6.FontChangeSize(.Font, 12)
			.Text = ""
		End With

		'テキストボックスの書式設定
		For lngLoopCnt = 0 To txt.UBound
			With txt(lngLoopCnt)
				.Height = VB6.TwipsToPixelsY(conPtxtHeight)
				.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
				.Font = VB6.FontChangeSize(.Font, 12)
				.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
				.ImeMode = System.Windows.Forms.ImeMode.Disable
				' Mono gives a text box a built-in menu that hides ContextMenuStrip1 until it is cleared.
				.ContextMenu = Nothing
				.Text = ""
				' Boxes 0, 4, 8, 12, 16 and 21 take 2 characters and receive the era code defaults
				' at the end of this method. The boxes between them take 3 characters, 20, 25 and
				' 26 take 18, and 27 and 28 take 6. Indexes not listed keep their designer
				' MaxLength.
				Select Case lngLoopCnt
					Case 0, 4, 8
						.MaxLength = 2
					Case 12, 16, 21
						.MaxLength = 2
					Case 1 To 3, 5 To 7, 9 To 11
						.MaxLength = 3
					Case 13 To 15, 17 To 19, 22 To 24
						.MaxLength = 3
					Case 20 '提供期間共通
						.MaxLength = 18
					Case 25, 26 '提供期間共通　弁済期
						.MaxLength = 18
					Case 27, 28  '弁済期割り振り
						.MaxLength = 6
				End Select
			End With
		Next lngLoopCnt

		txt(25).Enabled = True
		txt(12).Enabled = True
		txt(13).Enabled = True
		txt(14).Enabled = True
		txt(15).Enabled = True
		cbo(3).Enabled = True
		' The amount boxes 25 to 28 start at "0" rather than empty.
		txt(25).Text = "0"
		txt(26).Text = "0"
		txt(27).Text = "0"
		txt(28).Text = "0"

		'オプションの設定
		For lngLoopCnt = 0 To fra.UBound
			With fra(lngLoopCnt)
				Select Case lngLoopCnt
					Case 2, 3, 4
				End Select
				' Every frame caption is cleared, including indexes 2 to 4, which the empty Case
				' above leaves untouched.
				.Text = "" '初期設定
			End With
		Next lngLoopCnt
		For lngLoopCnt = 0 To opnBtn1.UBound
			With opnBtn1(lngLoopCnt)
				' The option buttons form two sets of three (0–2 and 3–5). Indexes 0 and 3 are
				' checked, so both sets start on 年利.
				Select Case lngLoopCnt
					Case 0, 3
						.Text = "年利"
						.Checked = True
					Case 1, 4
						.Text = "月利"
					Case 2, 5
						.Text = "日歩(100円あたり)"
				End Select
			End With

		Next lngLoopCnt

		For lngLoopCnt = 0 To cbo.UBound
			With cbo(lngLoopCnt)
				.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
				.Font = VB6.FontChangeSize(.Font, 12)
				.Items.Clear()
				' The list is filled from the last element of ga_strGengo down to the first. With
				' five entries, element 4 becomes item 0, so SelectedIndex = 0 selects the last
				' era.
				For intIdx = UBound(ga_strGengo) To 0 Step -1
					.Items.Add(ga_strGengo(intIdx))
				Next intIdx
				.SelectedIndex = 0
			End With
		Next lngLoopCnt

		'テキストボックスの初期値設定
		'最期（当日）の年号コードを取得
		txt(0).Text = ga_strGenCode(UBound(ga_strGenCode))      '借入1
		txt(4).Text = ga_strGenCode(UBound(ga_strGenCode))      '借入2
		txt(8).Text = ga_strGenCode(UBound(ga_strGenCode))      '借入3
		txt(12).Text = ga_strGenCode(UBound(ga_strGenCode))     '開始1
		txt(16).Text = ga_strGenCode(UBound(ga_strGenCode))     '終了1
		txt(21).Text = ga_strGenCode(UBound(ga_strGenCode))     '提供


	End Sub

	'グリッドの初期設定
	Private Sub sub_grd_Init()

		Dim lngxCnt As Integer
		Dim vntCaption() As Object
		Dim vntWidth() As Object
		Dim cssCellStyle As CellStyle


		' ReDim with 11 gives elements 0 to 11, twelve in all, matching Cols.Count = 12 on grd(1).
		ReDim vntCaption(11)
		ReDim vntWidth(11)

		'弁済期の設定
		With Me.grd(0)
			.Font = VB6.FontChangeSize(.Font, 12)
			.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
			' grd(0) has no fixed column, one fixed header row and one data row.
			.Cols.Fixed = 0
			.Rows.Fixed = 1
			.Cols.Count = 1
			.Rows.Count = 2
			.Row = 0
			.Col = 0
			.Styles.Fixed.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterBottom
			.Cols.Item(0).Width = VB6.TwipsToPixelsX(3120)
			.Cols.Item(0).Caption = "弁済期"

			.Row = 1
			'１行目は空白
			grd(0).Item(.Row, .Col) = ""

			.TabStop = False
			' Setting Row to -1 clears the current row after the header and data cell have been
			' written.
			.Row = -1
		End With

		'項目チェックと項目名設定
		vntCaption(0) = "期間開始"
		vntCaption(1) = "期間終了"
		vntCaption(2) = "債権額"
		vntCaption(3) = "利率"
		vntCaption(4) = "損害金利率"
		vntCaption(5) = "弁済額"
		vntCaption(6) = "年数"
		vntCaption(7) = "日数"
		vntCaption(8) = "利息"
		vntCaption(9) = "損害金"
		' Columns 10 and 11 get empty captions and a width of 0, so they take no space on screen.
		vntCaption(10) = ""
		vntCaption(11) = ""


		'条件設定
		'幅
		vntWidth(0) = 2075
		vntWidth(1) = 2075
		vntWidth(2) = 1800
		vntWidth(3) = 700
		vntWidth(4) = 1300
		vntWidth(5) = 1700
		vntWidth(6) = 600
		vntWidth(7) = 700
		vntWidth(8) = 1630
		vntWidth(9) = 1900
		vntWidth(10) = 0
		vntWidth(11) = 0


		With Me.grd(1)
			.Font = VB6.FontChangeSize(.Font, 12)
			.Font = VB6.FontChangeName(.Font, conFONT_MSGOTHIC)
			.Cols.Fixed = 0
			.Rows.Fixed = 1
			.Cols.Count = 12 '項目数
			.Rows.Count = 2
			.Row = 0
			.Styles.Fixed.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterBottom
			For lngxCnt = 0 To .Cols.Count - 1
				.Cols.Item(lngxCnt).Caption = vntCaption(lngxCnt)

				.Cols.Item(lngxCnt).Width = VB6.TwipsToPixelsX(vntWidth(lngxCnt))
			Next lngxCnt
			'２行目のセルオブジェクト初期設定
			.Row = 1
			'データを入れる時はセルの属性を設定してから
			For lngxCnt = 0 To .Cols.Count - 1
				.Col = lngxCnt
				' Columns 2 to 11 hold amounts, rates and counts and are right-aligned; columns 0
				' and 1 hold the period dates and are centred.
				Select Case .Col
					Case 2 To 9
						.Cols.Item(lngxCnt).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
					Case 10, 11
						.Cols.Item(lngxCnt).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
					Case Else
						.Cols.Item(lngxCnt).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterBottom
				End Select

				'１行目は空白
				grd(1).Item(.Row, .Col) = ""

				.Cols.Item(lngxCnt).Width = VB6.TwipsToPixelsX(vntWidth(lngxCnt))

				'背景色を設定
				cssCellStyle = grd(1).GetCellRange(.Row, .Col).StyleNew
				cssCellStyle.BackColor = System.Drawing.SystemColors.Window
				'背景色セット
				grd(1).SetCellStyle(.Row, .Col, cssCellStyle)
			Next lngxCnt
			.Row = -1
			.TabStop = False
		End With

	End Sub

	'モードと表示の設定
	Private Sub sub_tab_Init(ByRef pintActiveTab As Short)
		'マルチページに渡されたパラメータ

		Dim intCnt As Short
		Dim blnTabStop As Boolean
		Dim blnControl As Boolean

		stb.SelectedIndex = pintActiveTab
		' Page 0 makes blnControl True and blnTabStop False, and any other page reverses them. The
		' other page also resets txt(20) to "0" and empties txt(26).
		If pintActiveTab = 0 Then
			blnControl = True
			blnTabStop = False
			lbl_cnt(0).Text = "" '最終計算した回数をクリア
		Else
			blnControl = False
			blnTabStop = True
			txt(20).Text = "0"
			txt(26).Text = "" '弁済期の金額
		End If

		'1ページ目の設定・2ページ目の設定
		txt(26).Enabled = blnControl
		txt(26).Visible = blnControl
		lbl(28).Visible = blnControl

		' The execute button always starts disabled and is shown only off page 0, while
		' cmdLineBtn(1) is disabled on both pages.
		cmdLineBtn(3).Enabled = False '実行
		'どちらかを必ず表示
		cmdLineBtn(3).Visible = blnTabStop '実行
		cmdLineBtn(2).Enabled = blnTabStop '入力取消し
		cmdLineBtn(1).Enabled = False

		ToolStripButton2.Enabled = blnControl '閉じる


		' The arrays are split by index into the two pages' controls: cbo 0–2, txt 0–11 and
		' buttons 0–1 follow blnControl, and the rest follow blnTabStop. For example, with
		' pintActiveTab = 1, txt(12) becomes a tab stop and txt(0) does not. m_dblRiritsu is then
		' reset to 0.
		For intCnt = 0 To 5
			Select Case intCnt
				Case 0 To 2
					cbo(intCnt).TabStop = blnControl
				Case Else
					cbo(intCnt).TabStop = blnTabStop
			End Select
		Next intCnt
		For intCnt = 0 To 24
			Select Case intCnt
				Case 0 To 11
					txt(intCnt).TabStop = blnControl
				Case Else
					txt(intCnt).TabStop = blnTabStop
			End Select
		Next intCnt
		For intCnt = 0 To 2 'コントロールキー
			Select Case intCnt
				Case 0 To 1
					cmdLineBtn(intCnt).TabStop = blnControl
				Case Else
					cmdLineBtn(intCnt).TabStop = blnTabStop
			End Select
		Next intCnt

		'初期化
		m_dblRiritsu = 0

	End Sub

#End Region

End Class
