' Splits the span between a start date and an end date into repayment periods, then computes
' interest and late damages for a total repaid in fixed installments. Installment count and
' cut-off dates come from the form's text boxes and either yearly generation or grd(0). The
' results go into class-level arrays m_dteSttDate/m_dteEndDate and then
' m_dblGanKin/m_dblBenKin/m_dblSonKin, in that order, since the amount arrays are sized from the
' period arrays. Each period is then priced under the chosen option buttons and written to grd(1),
' and the summary labels are set last from the accumulated totals.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class DelayedDamagesCalc
    Inherits System.Windows.Forms.Form

#Region "個別分割支払用 ローカル変数"
    '支払期間の始点、終点

#End Region

#Region "個別分割支払用関数"
    '-----------------------------------------------------------------------------
    ' 機能　: 分割支払計算実行処理
    '-----------------------------------------------------------------------------
    Public Sub sub_IchirituExec()
        Dim dteSttDate As String '開始日付
        Dim dteEndDate As String '終了日付
        Dim dblRisoku As Double '利息
        Dim dblDemand As Double '請求損害金額
        Dim dteDate() As Date '分割日付
        Dim i As Long

        Dim strTmp As String '作業用文字列
        Dim lngInstr As Integer '作業用数字
        Dim lngStart As Integer
        Dim lngEnd As Integer
        Dim intCntYear As Short = 0 '年数
        Dim varDate_Date As Date
        Dim intCntDay As Integer '日数
        Dim intDay As Integer
        Dim lngGakusu As Double '額数
        Dim dblZankin As Double
        Dim intMonth As Short
        Dim intMDays As Short
        Dim intOneYears As Short
        Dim lngTotal_Kin As Double
        Dim lngTotal_Sin As Double
        Dim cstStyle As C1.Win.C1FlexGrid.CellStyle

        '開始日付、終了日付取得
        dteSttDate = fnc_DateChk(0, 0)
        dteEndDate = fnc_DateChk(2, 8)
        ' Installment count is the total (txt 25) divided by the installment (txt 26), rounded up.
        ' The fraction is cut at the decimal point of its string form, and one is added if a
        ' remainder is left. Example: 1,000,000 / 300,000 = 3.33 gives 3, remainder 100,000 gives
        ' 4.
        lngGakusu = CDbl(Me.txt(25).Text) / CDbl(Me.txt(26).Text)
        strTmp = lngGakusu
        lngInstr = InStr(1, strTmp, ".", CompareMethod.Text)
        If lngInstr > 0 Then
            strTmp = Mid(strTmp, 1, lngInstr - 1)
        End If
        lngGakusu = CDbl(strTmp)
        dblZankin = CDbl(Me.txt(25).Text) - (CDbl(Me.txt(26).Text) * lngGakusu)
        If dblZankin > 0 Then
            lngGakusu = lngGakusu + 1
        End If
        ' dteDate(0) keeps the default Date here, so the later check can tell that no cut-off date
        ' was produced.
        ReDim dteDate(0)
        With Me.grd(0)
            ' With no count label text, each cut-off is the day before the (i+1)-th anniversary of
            ' the start: a start on April 1 gives March 31 of the following years. Generation
            ' stops at the installment count or once a date reaches the end date.
            If Me.lbl_cnt(0).Text = "" Then
                For i = 0 To lngGakusu - 1
                    varDate_Date = DateSerial(VB.Year(dteSttDate) + (i + 1), VB.Month(dteSttDate), VB.Day(dteSttDate) - 1)
                    If varDate_Date >= dteEndDate Then Exit For
                    ReDim Preserve dteDate(i)
                    dteDate(i) = varDate_Date
                Next
            Else
                ' Otherwise cut-offs are read from grd(0) rows 1 onward. Characters 1–4, 6–7 and
                ' 9–10 of column 0 are joined with a trailing "/" and converted by
                ' fnc_Reki_Change.
                For i = 0 To .Rows.Count - 2
                    ReDim Preserve dteDate(i)
                    .Col = 0
                    .Row = i + 1
                    strTmp = Mid(Me.grd(0).Item(.Row, .Col), 1, 4) & Mid(grd(0).Item(.Row, .Col), 6, 2) & Mid(grd(0).Item(.Row, .Col), 9, 2) & "/"
                    dteDate(i) = CommonControl.fnc_Reki_Change(strTmp)
                Next
                ' Missing installments are added one year after the earlier dates in turn (k walks
                ' from the first), still stopping at the end date.
                Dim k As Long = 0
                For i = UBound(dteDate) + 1 To lngGakusu - 1
                    varDate_Date = DateSerial(VB.Year(dteDate(k)) + 1, VB.Month(dteDate(k)), VB.Day(dteDate(k)))
                    k = k + 1
                    If varDate_Date >= dteEndDate Then Exit For
                    ReDim Preserve dteDate(i)
                    dteDate(i) = varDate_Date
                Next i
            End If
            .Row = -1
        End With
        '分割日付をグローバル変数へ
        If dteDate(0) = "0:00:00" Then
            ReDim m_dteSttDate(0)
            ReDim m_dteEndDate(0)
            m_dteSttDate(0) = dteSttDate
            m_dteEndDate(0) = dteEndDate
        Else
            ' Each period runs from the day after the previous end to its cut-off. After the loop,
            ' i equals the date count and one last period closes at the end date, so there is one
            ' more period than cut-off dates.
            For i = 0 To UBound(dteDate)
                ReDim Preserve m_dteSttDate(i)
                ReDim Preserve m_dteEndDate(i)
                If i = 0 Then
                    m_dteSttDate(i) = dteSttDate
                    m_dteEndDate(i) = dteDate(i)
                Else
                    m_dteSttDate(i) = Date.FromOADate(m_dteEndDate(i - 1).ToOADate + 1)
                    m_dteEndDate(i) = dteDate(i)
                End If
            Next i
            ReDim Preserve m_dteSttDate(i)
            ReDim Preserve m_dteEndDate(i)
            m_dteSttDate(i) = Date.FromOADate(m_dteEndDate(i - 1).ToOADate + 1)
            m_dteEndDate(i) = dteEndDate
        End If
        ReDim m_dblGanKin(i)
        ReDim m_dblBenKin(i)
        ' Single period: the whole total is both principal and repayment.
        If UBound(m_dteSttDate) = 0 Then
            m_dblGanKin(0) = CDbl(Me.txt(25).Text)
            m_dblBenKin(0) = CDbl(Me.txt(25).Text)
        Else
            ' Balance for period i is the total minus i installments. A balance of at least one
            ' installment gives principal = balance and repayment = installment, a smaller
            ' positive balance is repaid in full, and a negative one gives zero. Example:
            ' 1,000,000 with 300,000 gives principals 1,000,000/700,000/400,000/100,000 and
            ' repayments 300,000 ×3 then 100,000.
            For i = 0 To UBound(m_dteSttDate)
                ReDim Preserve m_dblGanKin(i)
                ReDim Preserve m_dblBenKin(i)
                dblZankin = CDbl(Me.txt(25).Text) - (CDbl(Me.txt(26).Text) * i)
                If dblZankin < 0 Then
                    m_dblGanKin(i) = 0
                    m_dblBenKin(i) = 0
                ElseIf dblZankin < CDbl(Me.txt(26).Text) Then
                    m_dblGanKin(i) = dblZankin
                    m_dblBenKin(i) = dblZankin
                Else
                    m_dblGanKin(i) = dblZankin
                    m_dblBenKin(i) = CDbl(Me.txt(26).Text)
                End If
            Next i
            ' When the end date cut the dates short, the next-to-last period repays the whole
            ' remaining balance and the last carries nothing. Example: 3 periods of 4 installments
            ' give 700,000 in period 1 and zero in period 2.
            If UBound(m_dteSttDate) > 0 And UBound(m_dteSttDate) < lngGakusu Then
                dblZankin = CDbl(Me.txt(25).Text) - (CDbl(Me.txt(26).Text) * (UBound(m_dteSttDate) - 1))
                m_dblGanKin(UBound(m_dteSttDate) - 1) = dblZankin
                m_dblBenKin(UBound(m_dteSttDate) - 1) = dblZankin
                m_dblGanKin(UBound(m_dteSttDate)) = 0
                m_dblBenKin(UBound(m_dteSttDate)) = 0
            End If
        End If
        ' Damages base is the part of the total not in that period's principal, so the first
        ' period's base is 0 when its principal is the total.
        ReDim Preserve m_dblSonKin(UBound(m_dblGanKin))
        For i = 0 To UBound(m_dblGanKin)
            m_dblSonKin(i) = CDbl(Me.txt(25).Text) - m_dblGanKin(i)
        Next i

        '各分割日付の日数及び月数取得
        For i = 0 To UBound(m_dteSttDate)
            sub_GetCntYearDay(m_dteSttDate(i), m_dteEndDate(i), intCntYear, intCntDay)
            intOneYears = fnc_GetOneYearDays(m_dteEndDate(i), intCntDay)
            ' Yearly mode uses whole years plus days over fnc_GetOneYearDays, and monthly mode
            ' uses months plus days over days in the month. Daily mode multiplies by the inclusive
            ' day count and divides by 10000, e.g. 1,000,000 × 5 × 30 / 10000 = 15,000.
            If opnBtn1(0).Checked = True Then
                dblRisoku = m_dblGanKin(i) * (CDbl(Me.txt(27).Text) / 100) * (intCntYear + intCntDay / intOneYears)
            ElseIf opnBtn1(1).Checked = True Then
                sub_GetCntMonthDay(m_dteSttDate(i), m_dteEndDate(i), intMonth, intDay, intMDays)
                dblRisoku = m_dblGanKin(i) * (CDbl(Me.txt(27).Text) / 100) * (intMonth + intDay / intMDays)
            ElseIf opnBtn1(2).Checked = True Then
                intDay = DateDiff(DateInterval.Day, m_dteSttDate(i), m_dteEndDate(i)) + 1
                dblRisoku = m_dblGanKin(i) * CDbl(Me.txt(27).Text) * intDay / 10000
            End If
            ' Damages use the same three modes on the damages base at txt(28); with none checked
            ' they are zero.
            If opnBtn1(3).Checked = True Then
                dblDemand = m_dblSonKin(i) * (CDbl(Me.txt(28).Text) / 100) * (intCntYear + intCntDay / intOneYears)
            ElseIf opnBtn1(4).Checked = True Then
                sub_GetCntMonthDay(m_dteSttDate(i), m_dteEndDate(i), intMonth, intDay, intMDays)
                dblDemand = m_dblSonKin(i) * (CDbl(Me.txt(28).Text) / 100) * (intMonth + intDay / intMDays)
            ElseIf opnBtn1(5).Checked = True Then
                intDay = DateDiff(DateInterval.Day, m_dteSttDate(i), m_dteEndDate(i)) + 1
                dblDemand = m_dblSonKin(i) * CDbl(Me.txt(28).Text) * intDay / 10000
            Else
                dblDemand = 0
            End If
            With Me.grd(1)
                ' The grid grows one row per period with row 0 left as header, so period i is row
                ' i+1.
                .Rows.Count = i + 2
                .Row = i + 1
                .Col = 0
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterBottom
                .Item(.Row, .Col) = CommonControl.fnc_ToWareki(VB6.Format(m_dteSttDate(i), "YYYYMMDD"), "1")
                .Col = 1
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterBottom
                .Item(.Row, .Col) = CommonControl.fnc_ToWareki(VB6.Format(m_dteEndDate(i), "YYYYMMDD"), "1")
                .Col = 2
                .Item(.Row, .Col) = "\" & fnc_Fmt(CStr(m_dblGanKin(i)), 2)
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
                .Col = 3
                .Item(.Row, .Col) = fnc_Fmt(txt(27).Text, 2)
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
                .Col = 4
                .Item(.Row, .Col) = fnc_Fmt(txt(28).Text, 2)
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
                .Col = 5
                .Item(.Row, .Col) = "\" & fnc_Fmt(CStr(m_dblBenKin(i)), 2)
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
                ' The repayment cell turns red when it differs from the installment. On the last
                ' period it is flagged only when non-zero and different; otherwise it is reset to
                ' the window colour. The check re-reads the formatted cell text.
                If i < UBound(m_dteSttDate) And CDbl(txt(26).Text) <> CDbl(grd(1).Item(.Row, .Col)) Then
                    cstStyle = grd(1).GetCellRange(.Row, .Col).StyleNew
                    cstStyle.BackColor = Color.Red
                    grd(1).SetCellStyle(.Row, .Col, cstStyle)
                ElseIf CDbl(grd(1).Item(.Row, .Col)) <> 0 And CDbl(txt(26).Text) <> CDbl(grd(1).Item(.Row, .Col)) Then
                    cstStyle = grd(1).GetCellRange(.Row, .Col).StyleNew
                    cstStyle.BackColor = Color.Red
                    grd(1).SetCellStyle(.Row, .Col, cstStyle)
                Else
                    cstStyle = grd(1).GetCellRange(.Row, .Col).StyleNew
                    cstStyle.BackColor = System.Drawing.SystemColors.Window
                    grd(1).SetCellStyle(.Row, .Col, cstStyle)
                End If

                .Col = 6
                grd(1).Item(.Row, .Col) = intCntYear
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
                .Col = 7
                grd(1).Item(.Row, .Col) = intCntDay
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
                .Col = 8
                ' The same fnc_Round values shown here are summed below, so the totals equal the
                ' sum of the displayed rows.
                .Item(.Row, .Col) = "\" & fnc_Fmt(fnc_Round(dblRisoku, 5), 0)
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
                .Col = 9
                .Item(.Row, .Col) = "\" & fnc_Fmt(fnc_Round(dblDemand, 5), 0)
                .Cols(.Col).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightBottom
                .Row = -1

                .Col = 0

                lngTotal_Kin = lngTotal_Kin + fnc_Round(dblRisoku, 5)
                lngTotal_Sin = lngTotal_Sin + fnc_Round(dblDemand, 5)
            End With
        Next i
        ' The first summary span covers period 0 through the next-to-last period, or the single
        ' period. The second covers period 1 through the last, or is zero when only one period
        ' exists.
        If UBound(m_dteSttDate) > 0 Then
            lngStart = 0
            lngEnd = UBound(m_dteSttDate) - 1
        Else
            lngStart = 0
            lngEnd = 0
        End If

        '利息及び損害金日数算出
        sub_GetCntYearDay(m_dteSttDate(lngStart), m_dteEndDate(lngEnd), intCntYear, intCntDay)
        lbl_out(0).Text = CStr(intCntYear)
        lbl_out(1).Text = intCntDay
        If UBound(m_dteSttDate) > 0 Then
            lngStart = 1
            lngEnd = UBound(m_dteSttDate)
            sub_GetCntYearDay(m_dteSttDate(lngStart), m_dteEndDate(lngEnd), intCntYear, intCntDay)
        Else
            intCntYear = 0
            intCntDay = 0
        End If

        lbl_out(2).Text = CStr(intCntYear)
        lbl_out(3).Text = intCntDay

        ' Labels 4–7 show the total, interest total, damages total and their grand sum.
        lbl_out(4).Text = "\" & fnc_Fmt(txt(25).Text, 0)
        lbl_out(5).Text = "\" & fnc_Fmt(CStr(lngTotal_Kin), 0)
        lbl_out(6).Text = "\" & fnc_Fmt(CStr(lngTotal_Sin), 0)
        lbl_out(7).Text = "\" & fnc_Fmt(CStr(CDbl(Me.txt(25).Text) _
                                     + lngTotal_Kin + lngTotal_Sin), 0)
        Me.txt(0).Focus()
    End Sub

#End Region

End Class
