' Keeps a repayment schedule in grid grd(1), with the outstanding balance shown in lbl_zan.
' Registering a repayment checks the period dates through fnc_DateChk and the amount against the
' balance. It then writes a grid row, subtracts the amount and moves the next start date to the
' day after the entered end date. Deleting undoes the last row, adding its amount back and
' restoring the start date, or resetting the form when only one row exists. The states of
' cmdLineBtn(2), cmdLineBtn(3) and ToolStripButton2 follow the balance: a zero balance disables
' cmdLineBtn(2).
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Partial Friend Class DelayedDamagesCalc
	Inherits System.Windows.Forms.Form
	
#Region " 弁済 "
	'----------------------------------------------------------------------------------------
	'   [  機能  ]      弁済実行ロジック
	'   
	'   [  戻り値  ]    none
	'   
	'   [  機能説明  ]  1.弁済日(期間・範囲)のチェック
	'                   2.弁済額の入力チェック
	'                   3.データの更新
	'   [  備  考  ]    
	'   
	'   [  作  成  ]    1998/06/01
	'   [  変  更  ]  2007/02/11 Fix範囲内の日付に対応
	'----------------------------------------------------------------------------------------
    Private Sub subcmdLineBtn_Click_02()

        Dim l_strSTDate As String
        Dim l_strEDDate As String
        Dim l_intIdx As Short
        Dim l_strEDDate_C As String
        Dim l_dblBensaikin As Double
        Dim l_dblzankin As Double

        Dim l_int_FixIdx As Short '2007/02/11 追加

        '弁済期間チェック（開始）
        l_strSTDate = fnc_DateChk(3, 12)
        ' fnc_DateChk has already shown a message and moved focus when it returns "", so this only
        ' stops. Here it reads era combo cbo(3) and txt(13) to txt(15).
        If l_strSTDate = "" Then Exit Sub

        '弁済範囲チェック（終了）
        l_strEDDate = fnc_DateChk(4, 16)
        ' The end date uses cbo(4) and txt(17) to txt(19).
        If l_strEDDate = "" Then Exit Sub

        '弁済額チェック
        With txt(20)
            ' A blank or zero repayment amount is rejected before any arithmetic, so the later
            ' CDbl calls on txt(20) get a value.
            If .Text = "" OrElse CDbl(.Text) = 0 Then
                MsgBox("弁済額が未入力です。", MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
                txt(20).Focus()
                Exit Sub
            End If
        End With

        '債権額チェック
        With txt(25)
            ' The claim amount is required even when lbl_zan already holds a balance, because the
            ' first grid row and the balance fallback read txt(25).
            If .Text = "" OrElse CDbl(.Text) = 0 Then
                MsgBox("債権額が未入力です。", MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
                txt(25).Focus()
                Exit Sub
            End If
        End With

        With grd(1)

            .Col = 0
            .Row = 1

            ' An empty first cell means no repayment row exists yet. Then start and end may be the
            ' same day. Once a row exists, the end must be strictly later. The dates are compared
            ' as the strings fnc_DateChk returned.
            If .Item(.Row, .Col) = "" Then

                '未入力時
                If l_strSTDate > l_strEDDate Then
                    .Row = -1
                    MsgBox("期間終了日には、期間開始日より後の日付を入力してください。", MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
                    cbo(4).Focus()
                    Exit Sub
                End If
            Else
                '入力有り時
                If l_strSTDate >= l_strEDDate Then
                    .Row = -1
                    MsgBox("期間終了日には、期間開始日より後の日付を入力してください。", MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
                    cbo(4).Focus()
                    Exit Sub
                End If
            End If

            ' Row -1 clears the grid selection after the probe of row 1.
            .Row = -1
        End With

        '弁済キー弁済額チェック
        With txt(20)
            l_dblBensaikin = fnc_NumNvl(.Text, 0)
        End With
        With txt(25)
            ' With no balance yet (lbl_zan blank), the claim amount serves as the balance. For
            ' example, claim 100,000 and repayment 120,000 is rejected below.
            l_dblzankin = fnc_NumNvl(lbl_zan.Text, CDbl(.Text))
        End With

        If l_dblBensaikin > l_dblzankin Then
            MsgBox("入力した弁済額が残高を超えています。", MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
            txt(20).Focus()
            Exit Sub
        End If

        With grd(1)

            .Col = 0
            ' Row 0 is the header, so two rows with an empty first cell means the blank
            ' placeholder row is reused. Locking txt(25) fixes the claim amount once the first
            ' repayment is recorded. Later repayments append a row instead.
            .Row = .Rows.Count - 1

            '2004.05.25 追加
            If .Rows.Count = 2 And .Item(.Row, .Col) = "" Then
                txt(25).Enabled = False
            Else
                .Rows.Count = .Rows.Count + 1
            End If
            .Row = .Rows.Count - 1

            .Col = 0
            .Cols(.Col).TextAlign = TextAlignEnum.CenterBottom
            ' Dates are stored as era text plus two-digit year, month and day with 年, 月 and 日
            ' markers. The delete logic reads this layout back by position (era 1-2, year 3-4,
            ' month 6-7, day 9-10).
            .Item(.Row, .Col) = cbo(3).Text & VB6.Format(txt(13).Text, "00") & "年" & VB6.Format(txt(14).Text, "00") & "月" & VB6.Format(txt(15).Text, "00") & "日"
            .Col = 1
            .Cols(.Col).TextAlign = TextAlignEnum.CenterBottom
            .Item(.Row, .Col) = cbo(4).Text & VB6.Format(txt(17).Text, "00") & "年" & VB6.Format(txt(18).Text, "00") & "月" & VB6.Format(txt(19).Text, "00") & "日"
            .Col = 2
            .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
            ' Column 2 holds the balance before this repayment: the claim amount for the first
            ' row, otherwise the running balance.
            If lbl_zan.Text = "" Then                                                                               '20041006追加
                .Item(.Row, .Col) = "\" & fnc_Fmt(txt(25).Text, 2)
            Else                                                                                                    '20041006追加
                .Item(.Row, .Col) = "\" & fnc_Fmt(lbl_zan.Text, 2)                                                  '20041006追加
            End If                                                                                                  '20041006追加
            .Col = 3
            .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
            .Item(.Row, .Col) = fnc_Fmt(txt(27).Text, 2)
            .Col = 4
            .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
            .Item(.Row, .Col) = fnc_Fmt(txt(28).Text, 2)
            .Col = 5
            .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
            .Item(.Row, .Col) = "\" & fnc_Fmt(txt(20).Text, 2)

            '-----弁済時の対象率データを保持を追加-----
            .Col = 10
            '2016/11/29 Mod-Start
            For l_int_FixIdx = 0 To 2
                ' Column 10 records which of option buttons 0 to 2 is checked, and column 11 which
                ' of buttons 3 and up. A column stays unset if none in its group is checked.
                If opnBtn1(l_int_FixIdx).Checked Then
                    .Item(.Row, .Col) = l_int_FixIdx
                    Exit For
                End If
            Next

            .Col = 11
            For l_int_FixIdx = 3 To opnBtn1.UBound
                If opnBtn1(l_int_FixIdx).Checked Then
                    .Item(.Row, .Col) = l_int_FixIdx
                    Exit For
                End If
            Next
            '2016/11/29 Mod-End
            '-------------------------------------------

            .Row = -1
            .Col = 0
        End With

        ' The next period starts the day after this end date: the date is parsed, one day is added
        ' through its OLE date number, and the result goes back through fnc_Reki_Change.
        l_strEDDate_C = fnc_Reki_Change(CStr(System.DateTime.FromOADate(CDate(l_strEDDate).ToOADate + 1)))
        For l_intIdx = 0 To UBound(ga_strGengo)
            ' The first two characters of the converted date pick the era entry. Characters 3-4,
            ' 6-7 and 9-10 become year, month and day, so a result with "05", "04", "01" there
            ' fills txt(13) to txt(15) with those values.
            If ga_strGengo(l_intIdx) = Mid(l_strEDDate_C, 1, 2) Then
                txt(12).Text = ga_strGenCode(l_intIdx)
                txt(13).Text = Mid(l_strEDDate_C, 3, 2)
                txt(14).Text = Mid(l_strEDDate_C, 6, 2)
                txt(15).Text = Mid(l_strEDDate_C, 9, 2)
                ' The combo lists eras in reverse order of ga_strGengo, hence the index is
                ' mirrored.
                cbo(3).SelectedIndex = UBound(ga_strGengo) - l_intIdx
                Exit For
            End If
        Next

        '紐付く入力項目の使用可否
        txt(12).Enabled = False
        ' Start fields stay locked after the first repayment, so each period begins right after
        ' the previous one.
        txt(13).Enabled = False
        txt(14).Enabled = False
        txt(15).Enabled = False
        cbo(3).Enabled = False

        '弁済期間クリア（開始　）
        txt(17).Text = ""
        txt(18).Text = ""
        txt(19).Text = ""

        ' Example: claim 100,000 and repayment 30,000 give a balance of 70,000.00, after which a
        ' repayment of 80,000 would be rejected.
        If lbl_zan.Text = "" Then
            l_dblzankin = CDbl(txt(25).Text) - CDbl(txt(20).Text)
        Else
            '残高からの弁済額を減算
            l_dblzankin = CDbl(lbl_zan.Text) - CDbl(txt(20).Text)
        End If

        lbl_zan.Text = VB6.Format(l_dblzankin, "#,##0.00")

        ' A fully repaid balance blocks further repayments through cmdLineBtn(2) and enables
        ' ToolStripButton2.
        If CDbl(lbl_zan.Text) = 0 Then
            cmdLineBtn(2).Enabled = False
            ToolStripButton2.Enabled = True
        End If

        ' There is now at least one row to delete.
        cmdLineBtn(3).Enabled = True
        txt(16).Focus()

    End Sub
#End Region

    '----------------------------------------------------------------------------------------
    '   [  機能  ]      弁済削除
    '   
    '   [  戻り値  ]    none
    '   
    '   [  機能説明  ]  1.終了日、計算期間、遅延損害金を削除
    '                   2.仮受金額計上
    '
    '   [  備  考  ]    gridは、新規追加の場合１行足されていることに注意
    '   
    '   [  作  成  ]    1998/06/02
    '   [  変  更  ]    
    '----------------------------------------------------------------------------------------
    Private Sub subcmdLineBtn_Click_03()

        Dim wk_Index As Short
        Dim l_strDefDate As String
        Dim l_intIdx As Short

        With grd(1)
            ' With only one data row, deleting resets the form to its pre-repayment state instead
            ' of removing the row, since the grid keeps one blank row.
            If .Rows.Count = 2 Then

                .Col = 0
                .Row = .Rows.Count - 1

                For l_intIdx = 0 To UBound(ga_strGengo)
                    ' The start date is restored from the stored start text by the same character
                    ' positions used when it was written.
                    If ga_strGengo(l_intIdx) = Mid(CStr(.Item(.Row, .Col)), 1, 2) Then
                        txt(12).Text = ga_strGenCode(l_intIdx)
                        txt(13).Text = Mid(CStr(.Item(.Row, .Col)), 3, 2)
                        txt(14).Text = Mid(CStr(.Item(.Row, .Col)), 6, 2)
                        txt(15).Text = Mid(CStr(.Item(.Row, .Col)), 9, 2)
                        cbo(3).SelectedIndex = UBound(ga_strGengo) - l_intIdx
                        Exit For
                    End If
                Next

                '最終行データクリア
                .Col = 0
                .Row = .Rows.Count - 1
                ' Every cell is blanked so the row matches the empty placeholder that the
                ' repayment logic checks for.
                For wk_Index = 0 To .Cols.Count - 1
                    .Col = wk_Index
                    .Item(.Row, .Col) = ""
                Next wk_Index
                .Row = -1

                '無担保貸金利用不可
                txt(25).Enabled = True

                ' A blank balance makes the next repayment fall back to the re-enabled claim
                ' amount again.
                lbl_zan.Text = ""
                cmdLineBtn(3).Enabled = False

                '紐付く入力項目の使用可否
                txt(12).Enabled = True
                txt(13).Enabled = True
                txt(14).Enabled = True
                txt(15).Enabled = True
                cbo(3).Enabled = True

            Else

                ' 2006.02.03
                ' 遅延損害金２行目が仮受金にならなかったため、修正

                '2006/02/02
                .Row = .Rows.Count - 1
                .Col = 5
                ' The deleted row's amount (column 5) is added back to the running balance before
                ' the row is removed.
                lbl_zan.Text = VB6.Format(CDbl(lbl_zan.Text) + CDbl(.Item(.Row, .Col)), "#,##0.00")
                .Rows.Count = .Rows.Count - 1

                .Col = 1
                .Row = .Rows.Count - 1
                ' The new last row's end date text gets a trailing "/", as fnc_DateChk does before
                ' calling fnc_Reki_Change. One day is then added, giving the same start date the
                ' repayment logic set after that row.
                l_strDefDate = fnc_Reki_Change(.Item(.Row, .Col) & "/")
                .Row = -1
                l_strDefDate = fnc_Reki_Change(CStr(System.DateTime.FromOADate(CDate(l_strDefDate).ToOADate + 1)))

                For l_intIdx = 0 To UBound(ga_strGengo)
                    If ga_strGengo(l_intIdx) = Mid(l_strDefDate, 1, 2) Then
                        txt(12).Text = ga_strGenCode(l_intIdx)
                        txt(13).Text = Mid(l_strDefDate, 3, 2)
                        txt(14).Text = Mid(l_strDefDate, 6, 2)
                        txt(15).Text = Mid(l_strDefDate, 9, 2)
                        cbo(3).SelectedIndex = UBound(ga_strGengo) - l_intIdx
                        Exit For
                    End If
                Next
            End If
        End With

        ' Repayment is allowed again whenever some balance remains or none has been computed yet.
        If lbl_zan.Text = "" Or fnc_NumNvl(lbl_zan.Text, 0) > 0 Then
            cmdLineBtn(2).Enabled = True
        End If

        ' ToolStripButton2 is enabled only for a computed balance of exactly zero.
        If lbl_zan.Text <> "" And fnc_NumNvl(lbl_zan.Text, 0) = 0 Then
            ToolStripButton2.Enabled = True
        Else
            ToolStripButton2.Enabled = False
        End If

        ' Computed output labels are cleared because they no longer match the shortened schedule.
        For wk_Index = 0 To lbl_out.UBound
            lbl_out(wk_Index).Text = ""
        Next wk_Index

        txt(16).Focus()

    End Sub
    '----------------------------------------------------------------------------------------
    '   [  機能  ]      日付のチェック
    '   
    '   [  戻り値  ]    string 
    '   
    '   [  機能説明  ]  
    '   
    '   [  備  考  ]    
    '   
    '   [  作  成  ]    1998/06/US
    '   [  変  更  ]    
    '----------------------------------------------------------------------------------------
    Private Function fnc_DateChk(ByRef p_intCboNo As Object, ByRef p_intTxtNo As Object) As String

        Dim l_strDefDate As String
        Dim l_strYear As String
        Dim l_strMonth As String
        Dim l_strDay As String
        Dim l_strCboDate As String
        Dim l_strMSG As String

        fnc_DateChk = ""

        l_strMSG = ""
        l_strCboDate = ""

        ' p_intCboNo selects both the era combo and the label added to messages. p_intTxtNo is the
        ' base text index: year, month and day follow it, and the base itself is the era-code
        ' field.
        Select Case p_intCboNo
            Case 0
                l_strMSG = "(借入年月日)"
            Case 1
                l_strMSG = "(弁済期)"
            Case 2
                l_strMSG = "(提供年月日)"
            Case 3
                l_strMSG = "(期間開始)"
            Case 4
                l_strMSG = "(期間終了)"
            Case 5
                l_strMSG = "(提供年月日)"
        End Select

        l_strYear = VB6.Format(txt(p_intTxtNo + 1).Text, "00")
        l_strMonth = VB6.Format(txt(p_intTxtNo + 2).Text, "00")
        l_strDay = VB6.Format(txt(p_intTxtNo + 3).Text, "00")

        ' Each part is checked in turn, and the first blank one gets the message and focus,
        ' returning "".
        If l_strYear = "" Then
            MsgBox("年を入力してください。" & l_strMSG, MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
            txt(p_intTxtNo + 1).Focus()
            Exit Function
        End If

        If l_strMonth = "" Then
            MsgBox("月を入力してください。" & l_strMSG, MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
            txt(p_intTxtNo + 2).Focus()
            Exit Function
        End If

        If l_strDay = "" Then
            MsgBox("日を入力してください。" & l_strMSG, MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
            txt(p_intTxtNo + 3).Focus()
            Exit Function
        End If

        ' The era text and two-digit parts are joined and terminated with "/" before conversion.
        l_strDefDate = cbo(p_intCboNo).Text & l_strYear & l_strMonth & l_strDay & "/"
        l_strDefDate = fnc_Reki_Change(l_strDefDate)

        ' A one-character result is an error code: 0 era, 1 year, 2 month, 3 day.
        If Len(l_strDefDate) = 1 Then
            Select Case l_strDefDate
                Case "0"
                    MsgBox("年号が正しくありません。" & l_strMSG, MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
                Case "1"
                    MsgBox("入力した年が正しくありません。" & l_strMSG, MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
                Case "2"
                    MsgBox("入力した月が正しくありません。" & l_strMSG, MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
                Case "3"
                    MsgBox("入力した日が正しくありません。" & l_strMSG, MsgBoxStyle.OkOnly, m_conFormCaption) '20220808 グローバル変数の統合
            End Select
            ' The code is added to the base index to focus the faulty field. For the start date
            ' (base 12), code 0 focuses the era field txt(12) and code 2 the month field txt(14).
            txt(p_intTxtNo + CShort(l_strDefDate)).Focus()
        Else
            'OK
            l_strCboDate = l_strDefDate
        End If
        ' Returns the converted date, or "" after any error, which the callers test for.
        Return l_strCboDate
    End Function

End Class
