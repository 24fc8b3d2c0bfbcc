' Provides the date arithmetic, number formatting and input checks behind a delay-damages
' calculation form, plus the handlers for its clear, exit and schedule-row buttons. Elapsed
' periods are split into whole years plus days or whole months plus days, and fnc_GetOneYearDays
' gives the 365 or 366 divisor for a year-long window. The repayment-date list lives in column 0
' of grd(0), with row 0 as header. lbl_cnt(0) mirrors the number of filled rows and is blank when
' there are none. The add and delete row handlers keep the grid and this label in step, and
' fnc_Check_Ichiritu relies on both when it compares the entered dates with the listed ones.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports C1.Win.C1FlexGrid
Partial Friend Class DelayedDamagesCalc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts whole years from pDate1 to pDate2 and the inclusive leftover days; pDate1 is ByVal,
    ''' so advancing it does not touch the caller. A year is counted only while at least 364 days
    ''' remain and the day before the next anniversary is on or before pDate2. Example: 2020-04-01
    ''' to 2021-04-10 counts one year, the start moves to 2021-04-01, and 9 + 1 = 10 days remain.
    ''' </summary>
    Sub sub_GetCntYearDay(ByVal pDate1 As Date, ByVal pDate2 As Date, ByRef pCntYear As Short, ByRef pCntDay As Integer)
        Dim wSDate As Date
        Dim wEDate As Date

        pCntYear = 0
        pCntDay = 0
        Do While DateDiff(Microsoft.VisualBasic.DateInterval.DayOfYear, pDate1, pDate2) >= 364 And DateSerial(Year(pDate1) + 1, Month(pDate1), Microsoft.VisualBasic.DateAndTime.Day(pDate1)).AddDays(-1) <= pDate2
            wSDate = DateSerial(Year(pDate1), Month(pDate1), 1)
            wEDate = DateSerial(Year(pDate1) + 1, Month(pDate1), Microsoft.VisualBasic.DateAndTime.Day(pDate1))

            pCntYear = pCntYear + 1
            ' A start on the 1st moves straight to its anniversary. Otherwise the anniversary is
            ' used when its day survives DateSerial. When DateSerial rolls over, as 29 Feb does
            ' into a non-leap year, the start moves to the 1st of the month after the anniversary
            ' month.
            If pDate1 = wSDate Then
                pDate1 = wEDate
            Else
                If Microsoft.VisualBasic.DateAndTime.Day(pDate1) = Microsoft.VisualBasic.DateAndTime.Day(wEDate) Then
                    pDate1 = wEDate
                Else
                    pDate1 = DateSerial(Year(pDate1) + 1, Month(pDate1) + 1, 1)
                End If
            End If
        Loop
        pCntDay = CInt(DateDiff(Microsoft.VisualBasic.DateInterval.DayOfYear, pDate1, pDate2) + 1)
    End Sub

    ''' <summary>
    ''' Splits pDate1..pDate2 into whole months and inclusive remaining days, and returns the length
    ''' of pDate2's month in pCntMDays. Example: 2021-01-15 to 2021-03-10 has a raw difference of 2,
    ''' reduced to 1 because 14 March is after 10 March; counting from 2021-02-15 leaves 24 days in
    ''' a 31-day month.
    ''' </summary>
    Sub sub_GetCntMonthDay(ByRef pDate1 As Date, ByRef pDate2 As Date, ByRef pCntMonth As Short, ByRef pCntDay As Integer, ByRef pCntMDays As Short)
        Dim wPointDate As Date
        pCntMonth = DateDiff(Microsoft.VisualBasic.DateInterval.Month, pDate1, pDate2)
        ' The last month is incomplete when the day before pDate1's day-of-month, placed in
        ' pDate2's month, is still later than pDate2.
        If System.Date.FromOADate(DateSerial(Year(pDate2), Month(pDate2), Microsoft.VisualBasic.DateAndTime.Day(pDate1)).ToOADate - 1) > pDate2 Then
            pCntMonth = pCntMonth - 1
        End If

        wPointDate = DateSerial(Year(pDate1), Month(pDate1) + pCntMonth, Microsoft.VisualBasic.DateAndTime.Day(pDate1))

        pCntDay = CShort(DateDiff(Microsoft.VisualBasic.DateInterval.Day, wPointDate, pDate2) + 1)
        ' The first of the next month minus one day is the last day of pDate2's month, e.g. 31 for
        ' March.
        pCntMDays = CShort(Microsoft.VisualBasic.DateAndTime.Day(System.Date.FromOADate(DateSerial(Year(pDate2), Month(pDate2) + 1, 1).ToOADate - 1)))

        ' A remainder that fills the whole month is promoted to one more month with zero days.
        If pCntDay >= pCntMDays Then
            pCntMonth = pCntMonth + 1
            pCntDay = 0
        End If
    End Sub


    ''' <summary>
    ''' Returns 365 or 366 for a pDay-day period ending on pDate2, where wDate3 is the period's
    ''' first day. The year checked for 29 February is wDate3's own year when wDate3 falls in
    ''' January or February, and the next year otherwise. Example: pDate2 2023-12-31 with pDay 10
    ''' gives 2023-12-22, so 2024 is checked and 366 is returned.
    ''' </summary>
    Function fnc_GetOneYearDays(ByRef pDate2 As Date, ByRef pDay As Short) As Short
        Dim wDate3 As Date

        wDate3 = pDate2.AddDays(-(pDay - 1))
        If Month(wDate3) <= 2 Then
            ' DateSerial with day 29 stays in February only in a leap year and otherwise rolls
            ' into March.
            If Month(DateSerial(Year(wDate3), 2, 29)) = 2 Then
                fnc_GetOneYearDays = 366
            Else
                fnc_GetOneYearDays = 365
            End If
        Else
            If Month(DateSerial(Year(wDate3) + 1, 2, 29)) = 2 Then
                fnc_GetOneYearDays = 366
            Else
                fnc_GetOneYearDays = 365
            End If
        End If
    End Function

    ''' <summary>
    ''' Formats pAmount with pPoint + 1 decimals, reads the second-to-last character as the deciding
    ''' digit, and drops the last two characters. Example with pPoint 2: "12.345" has deciding digit
    ''' 4, which is below 5, so "12.3" is returned.
    ''' </summary>
    Function fnc_Round(ByRef pAmount As Double, ByRef pPoint As Short) As String
        Dim wAmount As String
        Dim wRAmount As String
        Dim wPoint As Short
        Dim wFmtS As String

        fnc_Round = ""
        wFmtS = "#0.0"
        For wPoint = 1 To pPoint
            wFmtS = wFmtS & "0"
        Next wPoint
        wAmount = VB6.Format(pAmount, wFmtS)
        If CShort(Mid(wAmount, Len(wAmount) - 1, 1)) < 5 Then
            wRAmount = Mid(wAmount, 1, Len(wAmount) - 2)
        Else
            wRAmount = VB6.Format(CDbl(Mid(wAmount, 1, Len(wAmount) - 2)) + 0.0001, Mid(wFmtS, 1, Len(wFmtS) - 2))
        End If
        fnc_Round = wRAmount
    End Function

    ''' <summary>
    ''' Reformats a possibly comma-grouped numeric string, and a blank string becomes 0. pPoint 0
    ''' means four decimals; because pPoint is ByRef, a caller's variable holding 0 is changed to 4.
    ''' pPoint 99 gives a plain integer with no grouping. Example: "1,234.5" with pPoint 2 gives
    ''' "1,234.50".
    ''' </summary>
    Function fnc_Fmt(ByRef pAmount As String, Optional ByRef pPoint As Short = 0) As String
        Dim wPoint As Short
        Dim wFmtS As String
        Dim wAmount As String
        Dim wRAmount As String
        Dim wAmount2 As Double

        fnc_Fmt = ""
        wAmount = Replace(pAmount, ",", "")
        If wAmount = "" Then
            wAmount2 = 0
        Else
            wAmount2 = CDbl(wAmount)
        End If
        If pPoint = 0 Then pPoint = 4

        If pPoint = 99 Then
            wFmtS = "#0"
        Else
            wFmtS = "#,##0."
            For wPoint = 1 To pPoint
                wFmtS = wFmtS & "0"
            Next wPoint
        End If
        fnc_Fmt = VB6.Format(wAmount2, wFmtS)
    End Function

    ''' <summary>
    ''' Returns True only when every check passes. Each failure shows a message, focuses the
    ''' offending control and exits, leaving the default False.
    ''' </summary>
    Private Function fnc_Check_Ichiritu() As Boolean
        Dim wStDay As String
        Dim wEnDay As String
        Dim wDate3 As String

        Call sub_Ichi_Check()

        wStDay = fnc_DateChk(0, 0)
        If wStDay = "" Then Exit Function
        With grd(0)
            .Col = 0
            .Row = 1
            ' Row 1 is the first schedule row, so an empty cell there means no repayment date was
            ' added. Setting .Row to -1 clears the grid's current row after reading.
            If grd(0)(1, 0) = "" Then
                .Row = -1
                MsgBox("弁済期が未設定です。弁済期を追加してください。", , m_conFormCaption)
                cbo(1).Focus()
                Exit Function
            End If
            .Row = -1
        End With

        wEnDay = fnc_DateChk(2, 8)
        If wEnDay = "" Then Exit Function
        If CommonControl.fnc_NumNvl(txt(25).Text, 0) = 0 Then
            MsgBox("債権額が未入力です。", , m_conFormCaption)
            txt(25).Focus()
            Exit Function
        End If
        If CommonControl.fnc_NumNvl(txt(26).Text, 0) = 0 Then
            MsgBox("弁済額が未入力です。", , m_conFormCaption)
            txt(26).Focus()
            Exit Function
        End If
        ' A blank lbl_cnt(0) means no schedule rows, so the start date is compared directly with
        ' the end date. Otherwise the first listed date must not precede the start date, and the
        ' last listed date must be before the end date.
        If lbl_cnt(0).Text = "" Then
            If wStDay >= wEnDay Then
                MsgBox("提供年月日には、借入年月日以降の日付を入力してください。", , m_conFormCaption)
                cbo(2).Focus()
                Exit Function
            End If
        Else
            With grd(0)
                .Col = 0
                .Row = 1
                ' Cells are written as prefix, two-digit year, 年, two-digit month, 月, two-digit
                ' day, 日. With a two-character cbo(1) prefix, positions 1-4, 6-7 and 9-10 pick out
                ' prefix plus year, month and day. A "/" is appended before fnc_Reki_Change
                ' receives the text.
                wDate3 = Mid(CStr(grd(0)(.Row, .Col)), 1, 4) & Mid(CStr(grd(0)(.Row, .Col)), 6, 2) & Mid(CStr(grd(0)(.Row, .Col)), 9, 2) & "/"
                .Row = -1
            End With

            If CommonControl.fnc_Reki_Change(wDate3) < wStDay Then
                MsgBox("借入年月日には、弁済期より後の日付を入力してください。", , m_conFormCaption)
                cbo(0).Focus()
                Exit Function
            End If
            With grd(0)
                .Col = 0
                .Row = .Rows.Count - 1
                wDate3 = Mid(CStr(grd(0)(.Row, .Col)), 1, 4) & Mid(CStr(grd(0)(.Row, .Col)), 6, 2) & Mid(CStr(grd(0)(.Row, .Col)), 9, 2) & "/"
                .Row = -1
            End With
            If CommonControl.fnc_Reki_Change(wDate3) >= wEnDay Then
                MsgBox("提供年月日には、弁済期より後の日付を入力してください。", , m_conFormCaption)
                cbo(2).Focus()
                Exit Function
            End If
        End If
        ' The per-repayment amount may equal the claim amount but not exceed it.
        If CDbl(txt(25).Text) < CDbl(txt(26).Text) Then
            MsgBox("１回あたりの弁済額には、債権額以下の金額を入力してください。", , m_conFormCaption)
            txt(25).Focus()
            Exit Function
        End If

        fnc_Check_Ichiritu = True

    End Function

    '入力内容を消去するか確認し、消去します。
    Private Sub subcmdButton_Click_07()
        ' Resets the form, the current tab and the grid only after a Yes answer, then focuses the
        ' first box of whichever tab is showing.
        If MsgBox("入力内容を消去しますか？", MsgBoxStyle.YesNo, m_conFormCaption) = MsgBoxResult.Yes Then
            '初期処理相当
            sub_Form_Init()
            Call sub_tab_Init(CShort(stb.SelectedIndex))
            Call sub_grd_Init()
            If stb.SelectedIndex = 0 Then
                txt(0).Focus()
            Else
                txt(12).Focus()
            End If
        End If

    End Sub

    '終了を確認して、フォームを閉じる
    Private Sub subcmdButton_Click_11()

        ' bFinished is set before Close, so it is already True while the form's closing events
        ' run.
        If MsgBox("当機能を終了してよろしいですか？", MsgBoxStyle.YesNo, m_conFormCaption) = MsgBoxResult.Yes Then
            bFinished = True
            Me.Close()
        End If
        Exit Sub


    End Sub
    ''' <summary>
    ''' Dispatches on the control-array index of the clicked line button. A runtime error inside a
    ''' called handler lands on the generic message here instead of propagating.
    ''' </summary>
    Private Sub cmdLineBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLineBtn.Click
        Dim Index As Short = cmdLineBtn.GetIndex(eventSender)
        On Error GoTo ErrorHandler
        Select Case Index
            Case 0
                subcmdLineBtn_Click_00()
            Case 1
                subcmdLineBtn_Click_01()
            Case 2
                subcmdLineBtn_Click_02()
            Case 3
                subcmdLineBtn_Click_03()
        End Select
        Exit Sub
ErrorHandler:
        MsgBox("[cmdLineBtn_Click]でシステムエラ－が発生しました", , m_conFormCaption)
    End Sub

    ''' <summary>
    ''' Appends a repayment date to grd(0). With no rows yet, the new date only has to be on or
    ''' after the start date. Otherwise it must be after the last listed date and before the first
    ''' anniversary of the first listed date.
    ''' </summary>
    Private Sub subcmdLineBtn_Click_00()
        Dim wDate1 As String
        Dim wDate2 As String
        Dim wDate3 As String
        Dim wDate4 As String
        If lbl_cnt(0).Text = "" Then
            wDate1 = fnc_DateChk(0, 0) '初めての入力の場合は開始日を入力して１年からとする
            If wDate1 = "" Then Exit Sub
            wDate2 = fnc_DateChk(1, 4)
            If wDate2 = "" Then Exit Sub
            If wDate1 > wDate2 Then
                MsgBox("借入日以降の日付を入力してください。", , m_conFormCaption)
                cbo(1).Focus()
                Exit Sub
            End If
        Else
            With grd(0)
                .Col = 0
                .Row = 1
                wDate3 = Mid(CStr(grd(0)(.Row, .Col)), 1, 4) & Mid(CStr(grd(0)(.Row, .Col)), 6, 2) & Mid(CStr(grd(0)(.Row, .Col)), 9, 2) & "/"
                wDate3 = CommonControl.fnc_Reki_Change(wDate3)
                .Row = .Rows.Count - 1
                wDate4 = Mid(CStr(grd(0)(.Row, .Col)), 1, 4) & Mid(CStr(grd(0)(.Row, .Col)), 6, 2) & Mid(CStr(grd(0)(.Row, .Col)), 9, 2) & "/"
                .Row = -1
                wDate4 = CommonControl.fnc_Reki_Change(wDate4)
            End With
            wDate2 = fnc_DateChk(1, 4)
            If wDate2 = "" Then Exit Sub

            If wDate4 >= wDate2 Then
                MsgBox("最終弁済期より後の日付を入力してください。", , m_conFormCaption)
                cbo(1).Focus()
                Exit Sub
            End If
            wDate1 = CStr(DateSerial(Year(CDate(wDate3)) + 1, Month(CDate(wDate3)), Microsoft.VisualBasic.DateAndTime.Day(CDate(wDate3))))
            If wDate1 <= wDate2 Then
                MsgBox("開始弁済期より一年以内の日付を入力してください。", , m_conFormCaption)
                cbo(1).Focus()
                Exit Sub
            End If
        End If
        With grd(0)
            .Col = 0
            .Row = .Rows.Count - 1
            ' An empty grid keeps a header and one blank row, so that blank row is filled instead
            ' of adding another.
            If .Rows.Count = 2 And grd(0)(.Row, .Col) = "" Then
                '２行しかない時で最後行がブランクの場合は行追加しない
            Else
                .Rows.Count = .Rows.Count + 1
            End If
            .Col = 0
            .Row = .Rows.Count - 1
            grd(0)(.Row, .Col) = cbo(1).Text & VB6.Format(txt(5).Text, "00") & "年" & VB6.Format(txt(6).Text, "00") & "月" & VB6.Format(txt(7).Text, "00") & "日"
            ' lbl_cnt(0) becomes the data-row count, excluding the header, which marks the list as
            ' non-empty for the checks.
            lbl_cnt(0).Text = CStr(.Rows.Count - 1)
            .Row = -1
        End With
        '初めて追加した場合は削除活性となる。
        cmdLineBtn(1).Enabled = True
        txt(4).Focus()
    End Sub

    ''' <summary>
    ''' Removes the last repayment date. When only one data row remains, it is blanked rather than
    ''' removed, keeping the header-plus-one-row shape that the add handler fills. The count is then
    ''' cleared and delete is disabled.
    ''' </summary>
    Private Sub subcmdLineBtn_Click_01()
        txt(4).Focus()
        With grd(0)
            If .Rows.Count = 2 Then
                .Col = 0
                .Row = .Rows.Count - 1
                grd(0)(.Row, .Col) = ""
                lbl_cnt(0).Text = ""
                cmdLineBtn(1).Enabled = False
            Else
                .Rows.Count = .Rows.Count - 1
                lbl_cnt(0).Text = CStr(.Rows.Count - 1)
            End If
            .Row = -1
        End With
    End Sub

End Class
