Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class DelayedDamagesCalc
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------
    '　機能：遅延損害金計算を実行する関数
    '　引数：なし
    '　戻値：なし
    '　備考：
    '-----------------------------------------------------------------------------------
    Public Sub sub_RuisekiExec()

        '計算前チェック sub_Rui_Check
        sub_Rui_Check()

        Dim strStartDate As String
        Dim strBuff As String
        Dim strCalcSettime As String
        Dim strEndTime As String
        Dim nwkIGak As Double
        Dim nwkKessai As Double
        Dim i As Short
        Dim j As Short
        Dim intCntDay As Integer
        Dim idx As Integer
        Dim intWork1 As Integer
        Dim nwkSYear() As Double
        Dim nwkIYear() As Double
        Dim wIntIKbn() As Short
        Dim wIntSKbn() As Short
        Dim intCntYear As Short
        Dim intCntMonth As Short
        Dim intCntYearDay As Integer
        Dim intOneYears As Short
        Dim intCntMDays As Short
        Dim nwkTotalIGak As Double
        Dim nwkTotalKessaiGak As Double

        ' An empty result stops the calculation before anything is read or written.
        strStartDate = fnc_DateChk(5, 21)
        If strStartDate = "" Then
            Exit Sub
        End If

        With grd(1)
            .Col = 1
            .Row = .Rows.Count - 1   '最新の日付を求める
            strBuff = Mid(CStr(grd(1).Item(.Row, .Col)), 1, 4) + Mid(CStr(grd(1).Item(.Row, .Col)), 6, 2) + Mid(CStr(grd(1).Item(.Row, .Col)), 9, 2) + "/" 'Changed at H19.7.12
            ' Row -1 leaves no row selected.
            .Row = -1
        End With

        strBuff = fnc_Reki_Change(strBuff)   'Changed at H19.7.12
        ' This is a plain string comparison. It orders dates correctly only while both strings
        ' share one fixed-width year-month-day layout. The offer date must be strictly later than
        ' the last end date.
        If Not (strBuff < strStartDate) Then
            MsgBox("提供年月日には、弁済期より後の日付を入力してください。", MsgBoxStyle.OkOnly, m_conFormCaption)  'Changed at H4.4.25
            cbo(5).Focus()
            Exit Sub
        End If

        With grd(1)
            .Row = .Rows.Count - 1
            .Col = 2
            ' The appended final row is written with a zero principal. A zero here means this
            ' history was already extended, and a second run would add another period.
            If CDbl(grd(1).Item(.Row, .Col)) = 0 Then
                .Row = -1
                MsgBox("すでに損害金計算がされています。", MsgBoxStyle.OkOnly, m_conFormCaption)  'Changed at H4.4.25
                cbo(5).Focus()
                Exit Sub '↓end Changed at H19.7.12
            End If
        End With
        grd(1).Visible = False                 '画面遷移
        With grd(1)
            For idx = 1 To .Rows.Count - 1       '履歴表のサイズをとる

                ' The arrays grow by one per row. Element idx - 1 holds grid row idx; row 0 is
                ' never read.
                ReDim Preserve m_dteSttDate(idx - 1) : ReDim Preserve m_dteEndDate(idx - 1) : ReDim Preserve m_dblGanKin(idx - 1) 'Add at H22.04.28
                ReDim Preserve m_dblBenKin(idx - 1) : ReDim Preserve m_dblSonKin(idx - 1) : ReDim Preserve nwkIYear(idx - 1)   'Add at H22.04.28
                ReDim Preserve nwkSYear(idx - 1)   'Add at H22.04.28
                ReDim Preserve wIntIKbn(idx - 1) : ReDim Preserve wIntSKbn(idx - 1)   'Add at H22.04.28

                .Row = idx
                .Col = 0                           '計算開始日の設定
                strCalcSettime = Mid(CStr(grd(1).Item(.Row, .Col)), 1, 4) + Mid(CStr(grd(1).Item(.Row, .Col)), 6, 2) + Mid(CStr(grd(1).Item(.Row, .Col)), 9, 2) + "/"
                strCalcSettime = fnc_Reki_Change(strCalcSettime)
                .Col = 1                          '計算終了日の設定
                strEndTime = Mid(CStr(grd(1).Item(.Row, .Col)), 1, 4) + Mid(CStr(grd(1).Item(.Row, .Col)), 6, 2) + Mid(CStr(grd(1).Item(.Row, .Col)), 9, 2) + "/"
                strEndTime = fnc_Reki_Change(strEndTime)         '↑end Changed at H11.4.9
                m_dteSttDate(idx - 1) = CDate(strCalcSettime)
                m_dteEndDate(idx - 1) = CDate(strEndTime)
                .Col = 2                      '元金計算

                If idx = 1 Then
                    m_dblGanKin(idx - 1) = grd(1).Item(.Row, .Col)   'F1
                Else                                                  'E2=F1-b1
                    ' Each principal is the previous principal minus the previous repayment. Only
                    ' the first row's principal is read from column 2; later values in that column
                    ' are ignored.
                    m_dblGanKin(idx - 1) = m_dblGanKin(idx - 1 - 1) - m_dblBenKin(idx - 1 - 1)   'Changed at H14.5.15
                End If

                .Col = 5                      '「弁済額」回収額を弁済額としてセットする
                m_dblBenKin(idx - 1) = grd(1).Item(.Row, .Col) 'Changed at H17.6.7
                If idx = 1 Then                               '損金計算 J1=0
                    m_dblSonKin(idx - 1) = 0   'Changed at H18.11.20
                Else
                    ' The damages base is the sum of all earlier repayments, so base plus
                    ' principal equals the first principal on every grid row. For example,
                    ' 1,000,000 with 200,000 repaid in row 1 gives row 2 a principal of 800,000
                    ' and a base of 200,000.
                    m_dblSonKin(idx - 1) = m_dblSonKin(idx - 1 - 1) + m_dblBenKin(idx - 1 - 1)   'Changed at H14.5.15
                End If
                .Col = 3
                nwkIYear(idx - 1) = grd(1).Item(.Row, .Col)    '遅延料率の設定
                .Col = 4
                nwkSYear(idx - 1) = grd(1).Item(.Row, .Col)    'Changed at H21.10.30
                .Col = 10
                wIntIKbn(idx - 1) = grd(1).Item(.Row, .Col)    'Changed at H22.04.28
                .Col = 11
                wIntSKbn(idx - 1) = grd(1).Item(.Row, .Col)    'Changed at H22.04.28
            Next idx

            'Changed at H10.12.28
            '移行マニュアル対応
            '未収来利率が変更になって、その日付をまたぐ場合 2007/07/12
            ReDim Preserve m_dteSttDate(idx - 1) : ReDim Preserve m_dteEndDate(idx - 1) : ReDim Preserve m_dblGanKin(idx - 1) 'Add at H22.04.28
            ' On leaving the loop idx equals Rows.Count, so these add one slot past the last grid
            ' row for the final period.
            ReDim Preserve m_dblBenKin(idx - 1) : ReDim Preserve m_dblSonKin(idx - 1) : ReDim Preserve nwkIYear(idx - 1)   'Add at H22.04.28
            ReDim Preserve nwkSYear(idx - 1)   'Add at H22.04.28
            ReDim Preserve wIntIKbn(idx - 1) : ReDim Preserve wIntSKbn(idx - 1)   'Add at H22.04.28

            ' The final period starts the day after the last row's end date and runs to the offer
            ' date.
            m_dteSttDate(idx - 1) = System.DateTime.FromOADate(CDate(strEndTime).ToOADate + 1)  '終了年月日の翌日を開始日とセットする 2007/07/17
            m_dteEndDate(idx - 1) = CDate(strStartDate)        '計算終了日の設定
            m_dblGanKin(idx - 1) = 0                                 '元金はない
            m_dblBenKin(idx - 1) = 0                                '弁済額はない   'Changed at H17.6.7
            ' In the final period the delay base is zero and the whole first principal bears
            ' damages, so this period adds only to the damages total.
            m_dblSonKin(idx - 1) = m_dblGanKin(0)

            nwkIYear(idx - 1) = txt(27).Text                  '遅延料率(%)
            nwkSYear(idx - 1) = txt(28).Text                  '損害金率(%)   'Changed at H21.10.30

            ' Buttons 0 to 2 choose the delay method, stored as 0, 1 or 2. Buttons from 3 up
            ' choose the damages method, stored as the button index and tested below as 3, 4 or 5.
            ' If none is checked, the new slot stays 0, and a damages code of 0 gives no damages.
            For intWork1 = 0 To 2
                If opnBtn1(intWork1).Checked = True Then
                    wIntIKbn(idx - 1) = intWork1 : Exit For
                End If
            Next intWork1

            For intWork1 = 3 To opnBtn1.UBound                   '日日計算
                If opnBtn1(intWork1).Checked = True Then
                    wIntSKbn(idx - 1) = intWork1   'Changed at H14.5.15
                    Exit For
                End If
            Next intWork1

            For idx = 0 To UBound(m_dteSttDate)
                Call sub_GetCntYearDay(m_dteSttDate(idx), m_dteEndDate(idx), intCntYear, intCntYearDay)

                ' Year method: amount = base × rate / 100 × (whole years + leftover days /
                ' intOneYears). For example, 1,000,000 at 5 over 2 years and 73 days, with 365 as
                ' intOneYears, gives 110,000.
                intOneYears = fnc_GetOneYearDays(m_dteEndDate(idx), intCntYearDay)

                '[遅延年月計算]
                If wIntIKbn(idx) = 0 Then     '[遅延年月計算]

                    '遅延損害年月の計算
                    nwkIGak =
                        m_dblGanKin(idx) _
                          * (nwkIYear(idx) / 100#) _
                              * (intCntYear + intCntYearDay / intOneYears)

                ElseIf wIntIKbn(idx) = 1 Then  '[遅延月日計算]
                    '遅延月日の計算
                    Call sub_GetCntMonthDay(m_dteSttDate(idx), m_dteEndDate(idx), intCntMonth, intCntDay, intCntMDays)

                    nwkIGak =
                        m_dblGanKin(idx) _
                          * (nwkIYear(idx) / 100#) _
                              * (intCntMonth + intCntDay / intCntMDays)
                ElseIf wIntIKbn(idx) = 2 Then  '[遅延日数計算]
                    ' The day count includes both the start and end dates, so 1 April to 30 April
                    ' counts 30.
                    intCntDay = _
                        DateDiff(DateInterval.Day, m_dteSttDate(idx), _
                                 m_dteEndDate(idx), , ) + 1
                    ' The rate times the days is divided by 10000. For example, 1,000,000 × 5 × 30
                    ' / 10000 = 15,000.
                    nwkIGak = _
                        m_dblGanKin(idx) _
                            * nwkIYear(idx) _
                                * intCntDay / 10000#     'Changed at H9.5.26
                End If

                If wIntSKbn(idx) = 3 Then       '損害金年月計算

                    nwkKessai =
                        m_dblSonKin(idx) _
                          * (nwkSYear(idx) / 100#) _
                              * (intCntYear + intCntYearDay / intOneYears)

                ElseIf wIntSKbn(idx) = 4 Then   '損害金月日計算

                    ' This call overwrites intCntMonth, intCntDay and intCntMDays as set in the delay
                    ' branch.
                    Call sub_GetCntMonthDay(m_dteSttDate(idx), _
                                            m_dteEndDate(idx), _
                                            intCntMonth, _
                                            intCntDay, _
                                            intCntMDays)
                    nwkKessai =
                        m_dblSonKin(idx) _
                          * (nwkSYear(idx) / 100#) _
                              * (intCntMonth + intCntDay / intCntMDays)

                ElseIf wIntSKbn(idx) = 5 Then  '損害金日数計算
                    intCntDay = _
                        DateDiff(DateInterval.Day, m_dteSttDate(idx), _
                                                      m_dteEndDate(idx), , ) + 1
                    nwkKessai = _
                        m_dblSonKin(idx) * nwkSYear(idx) * intCntDay / 10000#
                Else
                    nwkKessai = 0
                End If                                            '↓end Changed at H9.5.26

                ' Only the last index, the period built after the grid loop, has no grid row yet,
                ' so one row is added for it. The previous pass left .Row at idx, so .Row + 1 is
                ' the new row.
                If .Rows.Count = idx + 1 Then          '行の追加
                    .Rows.Count = idx + 2
                    .Row = .Row + 1                        '計算開始日の設定
                    .Col = 0
                    grd(1).Item(.Row, .Col) = fnc_ToWareki _
                                        (VB6.Format(m_dteSttDate(idx), "YYYYMMDD"), "1")  'Changed at H14.4.21
                    'Add H24 2012/07/03
                    .Cols(.Col).TextAlign = TextAlignEnum.CenterBottom
                    .Col = 1                          '計算終了日の設定
                    grd(1).Item(.Row, .Col) = fnc_ToWareki _
                                        (VB6.Format(m_dteEndDate(idx), "YYYYMMDD"), "1")  'Changed at H14.4.21
                    'Add H24 2012/07/03
                    .Cols(.Col).TextAlign = TextAlignEnum.CenterBottom
                    .Col = 2                          '元金設定
                    grd(1).Item(.Row, .Col) = "\" & fnc_Fmt(m_dblGanKin(idx), 2)  'Changed at H18.1.26
                    'Add H24 2012/07/03
                    .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
                    .Col = 3                          '遅延損害率設定
                    grd(1).Item(.Row, .Col) = fnc_Fmt(nwkIYear(idx), 2)  'Changed at H18.1.26
                    'Add H24 2012/07/03
                    .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
                    .Col = 4                                    '損害金率セット   'Add at H21.10.30
                    grd(1).Item(.Row, .Col) = fnc_Fmt(nwkSYear(idx), 2)   'Add at H21.10.30
                    'Add H24 2012/07/03
                    .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
                    .Col = 5                          '弁済日からの回収額は表示しない
                    grd(1).Item(.Row, .Col) = "\0.00"     'Changed at H17.6.7 ,added at H18.1.26
                    'Add H24 2012/07/03
                    .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
                End If

                .Row = idx + 1
                .Col = 6                          '日数計算
                ' Columns 6 and 7 always show the year and day counts from sub_GetCntYearDay,
                ' whichever method was used.
                grd(1).Item(.Row, .Col) = intCntYear
                'Add H24 2012/07/03
                .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
                .Col = 7
                grd(1).Item(.Row, .Col) = intCntYearDay
                'Add H24 2012/07/03
                .Cols(.Col).TextAlign = TextAlignEnum.RightBottom

                .Col = 8
                ' The totals add the same rounded values shown here, so they match the column
                ' sums.
                grd(1).Item(.Row, .Col) = "\" & fnc_Fmt(fnc_Round(nwkIGak, 5), 0) '月日または日数計算
                'Add H24 2012/07/03
                .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
                .Col = 9
                grd(1).Item(.Row, .Col) = "\" & fnc_Fmt(fnc_Round(nwkKessai, 5), 0) '月日または日数計算
                'Add H24 2012/07/03
                .Cols(.Col).TextAlign = TextAlignEnum.RightBottom
                .Col = 10
                ' The method codes are written back so that a later run reads each row's method
                ' from columns 10 and 11.
                grd(1).Item(.Row, .Col) = wIntIKbn(idx)
                .Col = 11
                grd(1).Item(.Row, .Col) = wIntSKbn(idx)

                '遅延損害金年月日　Changed at H14.4.21
                'Add H24 2012/07/03
                nwkTotalIGak = nwkTotalIGak + fnc_Round(nwkIGak, 5)
                'Add H24 2012/07/03
                nwkTotalKessaiGak = nwkTotalKessaiGak + fnc_Round(nwkKessai, 5)
            Next idx
            .Col = 0
            .Row = -1
        End With

        ' The first summary span runs from the first start date to the end of the last grid row.
        ' The second runs from the second start date to the offer date.
        If UBound(m_dteSttDate) > 0 Then
            i = 0 : j = UBound(m_dteSttDate) - 1
        Else
            i = 0 : j = 0
        End If

        Call sub_GetCntYearDay(m_dteSttDate(i), m_dteEndDate(j), intCntYear, intCntYearDay)

        lbl_out(0).Text = intCntYear
        lbl_out(1).Text = intCntYearDay
        If UBound(m_dteSttDate) > 0 Then
            i = 1 : j = UBound(m_dteSttDate)
            Call sub_GetCntYearDay(m_dteSttDate(i), m_dteEndDate(j), intCntYear, intCntYearDay)
        Else
            intCntYear = 0 : intCntYearDay = 0
        End If
        lbl_out(2).Text = intCntYear '完納日数
        lbl_out(3).Text = intCntYearDay '完納日数

        lbl_out(4).Text = "\" & fnc_Fmt(txt(25).Text, 0) 'Changed at H18.1.26
        lbl_out(5).Text = "\" & fnc_Fmt(nwkTotalIGak, 0) 'Changed at H18.1.26
        lbl_out(6).Text = "\" & fnc_Fmt(nwkTotalKessaiGak, 0) 'Changed at H18.1.26
        ' Under Option Strict Off the addition converts txt(25).Text to Double; non-numeric text
        ' throws.
        lbl_out(7).Text = "\" & fnc_Fmt(txt(25).Text + nwkTotalIGak + nwkTotalKessaiGak, 0)    'Changed at H18.1.26
        ToolStripButton2.Enabled = False 'Add 2018/10/31

        txt(16).Focus()  'Changed at H18.1.27

    End Sub

End Class
