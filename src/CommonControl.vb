' Converts dates between Gregorian and era form using a table loaded from gengo_propaty.ini, and
' also filters keystrokes and defaults null numbers. fnc_RekiHyo_Read must run first. It fills the
' shared arrays in Variable, one index per file row in file order, and derives each era's range
' entry from the next era's start. fnc_ToWareki and the all-digit branch of fnc_Reki_Change scan
' the table from the last row down, so rows must be in ascending start order. The other branch of
' fnc_Reki_Change finds an era by name and uses its start and range to rebuild a Gregorian date.
Imports Microsoft.VisualBasic.Compatibility

Module CommonControl


    ''' -----------------------------------------------------------------------
    ''' <summary>
    '''     西暦→和暦の変換プロパティを取得する </summary>
    ''' 
    ''' <returns>
    '''     TRUE/FALSE</returns>
    ''' -----------------------------------------------------------------------
    Public Function fnc_RekiHyo_Read() As Boolean

        'ファイルをオープンする
        Dim objFileStream As IO.StreamReader
        Dim ln_lngCnt As Integer
        Dim stringArray() As String
        Dim Buf As String

        objFileStream = New IO.StreamReader("gengo_propaty.ini", System.Text.Encoding.Default)

        ' True is set only after the range table is built; a read or conversion error raises an
        ' exception instead of returning False.
        fnc_RekiHyo_Read = False
        'ファイルから1行ずつデータをCsv()配列に読み込む
        'csvファイルの中身を全て読み込むまで繰り返す
        ln_lngCnt = 0
        Do While objFileStream.Peek >= 0

            Buf = objFileStream.ReadLine
            stringArray = Split(Buf, ",")               'CSVファイルの項目区切り毎に配列に格納
            ' Reading stops at the first line with fewer than four fields. A blank line therefore
            ' ends the table, and any rows after it are dropped.
            If UBound(stringArray) < 3 Then             'CSVのカラム数が足りないのは無視
                Exit Do
            End If
            ' Each accepted row grows all four arrays together, which keeps them aligned by index;
            ' a later re-read overwrites from index 0 and trims them to the new row count.
            ReDim Preserve ga_strSeireki(ln_lngCnt)
            ReDim Preserve ga_strGengo(ln_lngCnt)
            ReDim Preserve ga_strGenCode(ln_lngCnt)
            ReDim Preserve ga_strKanryaku(ln_lngCnt)
            ' The third column is used as YYYYMMDD: the range step splits it with \ 10000 and Mid,
            ' and the converters compare it as text.
            ga_strGenCode(ln_lngCnt) = stringArray(0)
            ga_strGengo(ln_lngCnt) = stringArray(1)
            ga_strSeireki(ln_lngCnt) = stringArray(2)
            ga_strKanryaku(ln_lngCnt) = stringArray(3)
            ln_lngCnt = ln_lngCnt + 1
        Loop
        objFileStream.Close()

        ' The latest era has no successor, so the range array is one entry shorter; a single-row
        ' table leaves it empty.
        ReDim ga_strHani(UBound(ga_strSeireki) - 1)
        For ln_lngCnt = 0 To UBound(ga_strSeireki) - 1

            ' Entry i is the last year number of era i followed by the MMDD on which era i+1
            ' starts, so starts 19890108 and 20190501 give 2019 - 1989 + 1 = 31 and "310501".
            ga_strHani(ln_lngCnt) = CStr(CDbl(ga_strSeireki(ln_lngCnt + 1)) \ 10000 - CDbl(ga_strSeireki(ln_lngCnt)) \ 10000 + 1) & Mid(ga_strSeireki(ln_lngCnt + 1), 5, 4)
            ' Padding keeps Left(…, 2) on the year when the year has one digit: 9 & "0501" becomes
            ' "090501".
            ga_strHani(ln_lngCnt) = VB6.Format(ga_strHani(ln_lngCnt), "000000")
        Next

        fnc_RekiHyo_Read = True

    End Function


    ''' -----------------------------------------------------------------------
    ''' <summary>
    '''     西暦→和暦の変換関数 </summary>
    ''' 
    ''' <param name="p_strDate">(I) 変換元の西暦年月日</param>
    ''' <param name="p_strKbn">(I) 変換後の形式区分 1：年月日,2：年月,3：年
    ''' <para>※省略可</para></param>
    ''' 
    ''' <returns>
    '''     変換後の和暦年月日</returns>
    ''' -----------------------------------------------------------------------
    Public Function fnc_ToWareki(ByRef p_strDate As String, Optional ByRef p_strKbn As String = "") As String

        Dim ln_lngCnt As Integer

        fnc_ToWareki = ""
        If p_strDate = "" Then
            'レコードセット無しの場合、空白を返す
            Exit Function
        End If

        ' Scanning from the end finds the latest era that starts on or before the date by text
        ' comparison, so "201905" sorts before "20190501" and lands in the earlier era; a date
        ' before the first start returns "".
        For ln_lngCnt = UBound(ga_strSeireki) To 0 Step -1
            If (ga_strSeireki(ln_lngCnt).CompareTo(p_strDate) <= 0) Then
                Exit For
            Else
                If ln_lngCnt = 0 Then
                    fnc_ToWareki = ""
                    Exit Function
                End If
            End If
        Next
        If p_strKbn = "1" Then
            ' The era year is the Gregorian year minus the start year plus one, so 2019 in an era
            ' from 1989 gives "31"; the string subtraction relies on implicit numeric conversion.
            fnc_ToWareki = ga_strGengo(ln_lngCnt) & VB6.Format(Left(p_strDate, 4) - Left(ga_strSeireki(ln_lngCnt), 4) + 1, "00")
            fnc_ToWareki = fnc_ToWareki & "年" & Mid(p_strDate, 5, 2) & "月"
            ' Length 6 ends at the month and length 8 adds the day; any other length, such as a
            ' 14-digit date and time, also takes hours, minutes and the remainder as seconds.
            Select Case Len(p_strDate)
                Case 6
                    Exit Select
                Case 8
                    fnc_ToWareki = fnc_ToWareki & Mid(p_strDate, 7) & "日"
                Case Else
                    fnc_ToWareki = fnc_ToWareki & Mid(p_strDate, 7, 2) & "日 "
                    fnc_ToWareki = fnc_ToWareki & Mid(p_strDate, 9, 2) & ":"
                    fnc_ToWareki = fnc_ToWareki & Mid(p_strDate, 11, 2) & ":"
                    fnc_ToWareki = fnc_ToWareki & Mid(p_strDate, 13)
            End Select
        Else
            ' Any other kind, including the omitted default, keeps the input after the year, so
            ' "20190501" becomes the era name followed by "010501".
            fnc_ToWareki = ga_strGengo(ln_lngCnt) & VB6.Format(Left(p_strDate, 4) - Left(ga_strSeireki(ln_lngCnt), 4) + 1, "00") & Mid(p_strDate, 5)
        End If

    End Function


    ''' -----------------------------------------------------------------------
    ''' <summary>
    '''     西暦・和暦の相互変換関数</summary>
    ''' 
    ''' <param name="strDate">作成対象</param>
    ''' -----------------------------------------------------------------------
    Public Function fnc_Reki_Change(ByVal strDate As String) As String
        Dim ln_lngCnt As Integer
        Dim ln_strWareki As String
        Dim ln_intGuide As Short
        Dim ln_intGCode As Short
        Dim ln_strWNen As String
        Dim ln_strWTsuki As String
        Dim ln_strWHi As String
        Dim ln_intFlg As Short
        Dim ln_dteEraEnd As Date

        ln_strWareki = ""
        ln_intFlg = 0

        ' Digit-only input is read as Gregorian and converted to era form. Anything else is read
        ' as an era name followed by YY, MM and DD and converted back, failing with "0" for an
        ' unknown era or "1", "2", "3" for a year, month or day out of range.
        If strDate = "" Then
            fnc_Reki_Change = ""
            Exit Function
        End If

        ' The slash flag makes the result use slashes again; the 年, 月 and 日 markers are simply
        ' dropped.
        If InStr(strDate, "/") <> 0 Then
            ln_intFlg = 1
            strDate = Replace(strDate, "/", "")
        End If

        If InStr(strDate, "年") <> 0 Then
            strDate = Replace(strDate, "年", "")
        End If

        If InStr(strDate, "月") <> 0 Then
            strDate = Replace(strDate, "月", "")
        End If

        If InStr(strDate, "日") <> 0 Then
            strDate = Replace(strDate, "日", "")
        End If

        If Len(strDate) <> 4 And Len(strDate) <> 6 And Len(strDate) <> 8 Then
            MsgBox("引数が不正です。", MsgBoxStyle.OkOnly, "遅延損害金計算")
            fnc_Reki_Change = ""
            Exit Function
        End If

        If IsNumeric(strDate) Then
            For ln_lngCnt = UBound(ga_strSeireki) To 0 Step -1
                If ga_strSeireki(ln_lngCnt).CompareTo(strDate) <= 0 Then
                    ln_strWareki = ga_strGengo(ln_lngCnt) & VB6.Format(Left(strDate, 4) - Left(ga_strSeireki(ln_lngCnt), 4) + 1, "00") & Mid(strDate, 5)
                    Exit For
                End If
            Next
            If ln_intFlg = 1 Then
                fnc_Reki_Change = Left(ln_strWareki, 4) & "/" & Mid(ln_strWareki, 5, 2) & "/" & Mid(ln_strWareki, 7, 2)
            Else
                fnc_Reki_Change = ln_strWareki
            End If
        ElseIf Not IsNumeric(strDate) Then
            ' Zero year, month or day parts are rejected here; a part missing from short input
            ' stays empty and later becomes "00" or an era boundary value.
            If Mid(strDate, 3, 2) = "00" Then
                fnc_Reki_Change = "1"
                Exit Function
            Else
                ln_strWNen = Mid(strDate, 3, 2)
                If Mid(strDate, 5, 2) = "00" Then
                    fnc_Reki_Change = "2"
                    Exit Function
                Else
                    ln_strWTsuki = Mid(strDate, 5, 2)
                    If Mid(strDate, 7, 2) = "00" Then
                        fnc_Reki_Change = "3"
                        Exit Function
                    Else
                        ln_strWHi = Mid(strDate, 7, 2)
                    End If
                End If
            End If

            ' With no match, the loop leaves ln_intGCode at UBound + 1, and the test below turns
            ' that into "0".
            For ln_intGCode = 0 To UBound(ga_strGengo)
                If Left(strDate, 2) = ga_strGengo(ln_intGCode) Then
                    ln_intGuide = ln_intGCode
                    Exit For
                End If
            Next
            If ln_intGCode > UBound(ga_strGengo) Then
                fnc_Reki_Change = "0"
                Exit Function
            End If
            ' Only eras with a successor have a year limit, compared as two-digit text: with range
            ' "310501", the year "32" returns "1".
            If ln_intGuide <> UBound(ga_strGengo) Then
                If ln_strWNen > Left(ga_strHani(ln_intGuide), 2) Then
                    fnc_Reki_Change = "1"
                    Exit Function
                End If
            End If
            ' From here on this holds the Gregorian year: start year + era year - 1, e.g. 1989 +
            ' 31 - 1 = 2019.
            ln_strWareki = CStr(CShort(Left(ga_strSeireki(ln_intGuide), 4)) + CShort(ln_strWNen) - 1)
            If ln_strWTsuki = "" Then ln_strWTsuki = "00"
            If CDbl(ln_strWTsuki) > 12 Then
                fnc_Reki_Change = "2"
                Exit Function
            End If

            ' In an era's first year, an omitted month becomes the start month and an earlier
            ' month returns "2"; the day is handled the same way below when the month is the start
            ' month.
            If ln_strWNen = "01" Then
                If ln_strWTsuki = "00" Then
                    ln_strWTsuki = Mid(ga_strSeireki(ln_intGuide), 5, 2)
                Else
                    If ln_strWTsuki < Mid(ga_strSeireki(ln_intGuide), 5, 2) Then
                        fnc_Reki_Change = "2"
                        Exit Function
                    End If
                End If
            End If

            If ln_intGuide < UBound(ga_strGengo) Then
                ' In an era's last year, an omitted month becomes the month the next era starts
                ' (moved back below when that era starts on the 1st), and later months are rejected.
                If Left(strDate, 4) = ga_strGengo(ln_intGuide) & Left(ga_strHani(ln_intGuide), 2) Then
                    If ln_strWTsuki = "00" Then
                        ln_strWTsuki = Mid(ga_strHani(ln_intGuide), 3, 2)
                        ' Lengthening strDate lets the six-character test below also fill in the
                        ' era's last day.
                        strDate = strDate & ln_strWTsuki
                    ElseIf ln_strWTsuki > Mid(ga_strHani(ln_intGuide), 3, 2) Then
                        fnc_Reki_Change = "2"
                        Exit Function
                    End If
                End If
            End If
            If ln_strWHi = "" Then ln_strWHi = "00"

            If ln_strWNen = "01" Then
                If ln_strWTsuki = Mid(ga_strSeireki(ln_intGuide), 5, 2) Then
                    If ln_strWHi = "00" Then
                        ln_strWHi = Mid(ga_strSeireki(ln_intGuide), 7, 2)
                    Else
                        If ln_strWHi < Mid(ga_strSeireki(ln_intGuide), 7, 2) Then
                            fnc_Reki_Change = "3"
                            Exit Function
                        End If
                    End If
                End If
            End If

            If ln_intGuide < UBound(ga_strGengo) Then
                ' The era ends the day before the next one begins. An omitted day becomes that
                ' day, so "310508" gives "07", or the last day of the month before when the next
                ' era starts on the 1st, and the start day or later is rejected.
                If Left(strDate, 6) = ga_strGengo(ln_intGuide) & Left(ga_strHani(ln_intGuide), 4) Then
                    If ln_strWHi = "00" Then
                        ln_dteEraEnd = DateSerial(ln_strWareki, ln_strWTsuki, CDbl(Mid(ga_strHani(ln_intGuide), 5, 2)) - 1)
                        ' The month is rewritten too, because stepping back from day 1 crosses
                        ' into the previous month.
                        ln_strWTsuki = VB6.Format(ln_dteEraEnd, "MM") : ln_strWHi = VB6.Format(ln_dteEraEnd, "DD")
                    ElseIf ln_strWHi >= Mid(ga_strHani(ln_intGuide), 5, 2) Then
                        fnc_Reki_Change = "3"
                        Exit Function
                    End If
                End If
            End If

            ' Only full dates are checked for existence, so day 31 of month 02 returns "3".
            ' Shorter input keeps "00" placeholders: year 10 of an era from 1989 gives "19980000".
            If Len(strDate) = 8 Then
                If IsDate(ln_strWareki & "/" & ln_strWTsuki & "/" & ln_strWHi) = False Then
                    fnc_Reki_Change = "3"
                    Exit Function
                End If
            End If

            If ln_intFlg = 1 Then
                fnc_Reki_Change = ln_strWareki & "/" & ln_strWTsuki & "/" & ln_strWHi
            Else
                fnc_Reki_Change = ln_strWareki & ln_strWTsuki & ln_strWHi
            End If
        End If
    End Function

    ''' -----------------------------------------------------------------------
    ''' <summary>
    '''     キー制御関数 </summary>
    ''' 
    ''' <param name="IntKeyAscii">(I/O)押されたキーのAscii値</param>
    ''' <param name="StrEnaChr">  (I)  入力を許すキーの文字列</param>
    ''' <param name="MODE">       (I)  MODE=1 入力を許す文字があった場合、その文字を受け入れる
    '''                                MODE&lt;&gt;1 入力を許さない文字があった場合、その文字を拒否する</param>
    ''' 
    ''' <returns>IntKeyAscii：0の場合、消去</returns>
    ''' -----------------------------------------------------------------------
    Public Function fnc_FilterKey(ByRef IntKeyAscii As Short, ByRef StrEnaChr As Object, ByRef MODE As Integer) As Short

        IntKeyAscii = Asc(Chr(IntKeyAscii))

        ' Mode 1 keeps only keys found in StrEnaChr, and any other mode drops them; the editing
        ' codes below pass either way. A dropped key becomes 0 in both the ByRef argument and the
        ' result, e.g. conNUMERIC in mode 1 rejects "a".
        If MODE = 1 Then
            '入力を許すキーの場合、その文字を認める
            Select Case IntKeyAscii
                Case 8 '    BackSpace
                Case 3  'Ctrl+C
                Case 22  'Ctrl+V
                Case 24  'Ctrl+X
                Case Else
                    If InStr(StrEnaChr, Chr(IntKeyAscii)) = 0 Then
                        IntKeyAscii = 0

                    End If
            End Select
        Else
            Select Case IntKeyAscii
                Case 8 '    BackSpace
                Case 3  'Ctrl+C
                Case 22  'Ctrl+V
                Case 24  'Ctrl+X
                Case Else
                    If InStr(StrEnaChr, Chr(IntKeyAscii)) <> 0 Then
                        IntKeyAscii = 0

                    End If
            End Select
        End If

        Return IntKeyAscii

    End Function

    ''' -----------------------------------------------------------------------
    ''' <summary>
    '''     数字項目 NULL値を初期値へ変換する </summary>
    ''' 
    ''' <param name="pvalNum">  (O)  変換する数値項目</param>
    ''' <param name="pdblInit"> (I)  初期値          </param>
    ''' 
    ''' <returns>
    '''     pdlbInit : pblvalNumがNULL、もしくは空白の場合(処理は正常)
    ''' </returns>
    ''' -----------------------------------------------------------------------
    Public Function fnc_NumNvl(ByRef pvalNum As Object, ByRef pdblInit As Double) As Double

        fnc_NumNvl = 0

        ' DBNull is tested first because CStr is not defined for DBNull. CStr lets a number be
        ' compared with "" as text.
        If IsDBNull(pvalNum) = True Then
            fnc_NumNvl = pdblInit
        ElseIf CStr(pvalNum) = "" Then
            fnc_NumNvl = pdblInit
        Else
            ' Other values go through CDbl, so "12.5" converts and non-numeric text raises an
            ' exception.
            fnc_NumNvl = CDbl(pvalNum)
        End If

    End Function

End Module
