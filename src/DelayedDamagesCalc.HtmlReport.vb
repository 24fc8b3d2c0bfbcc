' Builds an XML report of the damages calculation shown on this form and turns it into an HTML
' file at a path the user picks. The document is built in memory in the xmlDoc field, from the
' input controls and the result grids. Which inputs are read depends on the selected page of stb:
' page 0 reads the due-date grid grd(0) and the rate option buttons. Any other page reads each
' row's rate codes from grd(1). After the save dialog, the XML is written next to the target,
' Style_Songaikin.xsl is copied beside it, XslCompiledTransform writes the HTML, and both helper
' files are deleted.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Xml.Xsl
Imports VB = Microsoft.VisualBasic
Partial Friend Class DelayedDamagesCalc
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows one confirmation, builds the document, then asks for a target path, so a cancelled
    ''' save dialog still leaves the built document in xmlDoc.
    ''' </summary>
    Private Sub prtPFRpt_OpenReport()

        ' bs is a scratch string, reassigned for each formatted value before it is written to a
        ' node. mark holds the unit suffix, "%" or "銭", for the rate text being built.
        Dim bs As String
        Dim mark As String
        ' Any runtime error from here on jumps to PRINTERR, including errors in building, saving,
        ' copying or transforming. The handler only shows a message, so the helper .xml and
        ' stylesheet are deleted only on the success path.
        On Error GoTo PRINTERR

        'DOMドキュメントの作成
        xmlDoc = New MSXML2.DOMDocument60()

        'PI(XML宣言行)の追加、XMLスタイルシートの関連付け

        Dim xNode(7) As MSXML2.IXMLDOMNode          'ノードのオブジェクト
        ' xNode works as a stack indexed by depth: 1 is DOC, 2 is BODY, 3 is a child of BODY, and
        ' so on. Assigning an index replaces the current parent at that depth. xAttr is reused for
        ' each attribute.
        Dim xAttr As MSXML2.IXMLDOMAttribute        '属性のオブジェクト

        'DOMドキュメント、ルート要素
        Const ELM_DOC = "DOC"

        ' ELM_STYLESHEET is the name of the element under BODY whose URI attribute names the
        ' stylesheet.
        Const ELM_STYLESHEET = "STYLESHEET"

        Dim save_xml As New SaveFileDialog

        ' Answering No leaves before any document content or file is produced.
        If MsgBox("HTMLファイルに登録します。よろしいですか？", MsgBoxStyle.YesNo, m_conFormCaption) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The xml-stylesheet instruction uses a relative href. A viewer resolves it against the
        ' folder of the saved XML, and that is the folder the stylesheet is copied into later.
        xmlDoc.appendChild(xmlDoc.createProcessingInstruction("xml", "version=""1.0"""))
        xmlDoc.appendChild(xmlDoc.createProcessingInstruction("xml-stylesheet", "type=""text/xsl"" href=""Style_Songaikin.xsl"""))

        'ドキュメント要素 DocTemplate の追加、バージョン属性 ：１．０
        xNode(1) = xmlDoc.appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, ELM_DOC, ""))
        ' setNamedItem returns the attribute node now attached, so its value can be set through
        ' xAttr on the next line.
        xAttr = xNode(1).attributes.setNamedItem(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ATTRIBUTE, "VERSION", ""))
        xAttr.nodeValue = "1.0"

        'ヘッダー要素 Header の追加
        xNode(2) = xNode(1).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "BODY", ""))
        ' BODY, with ID DOCBODY, is the parent of STYLESHEET, TITLE and MAINTXT.
        xAttr = xNode(2).attributes.setNamedItem(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ATTRIBUTE, "ID", ""))
        xAttr.nodeValue = "DOCBODY"

        '参照するスタイルシートを指定
        xNode(3) = xNode(2).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, ELM_STYLESHEET, ""))
        ' The URI attribute repeats the stylesheet file name used in the processing instruction
        ' and in the copy step.
        xAttr = xNode(3).attributes.setNamedItem(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ATTRIBUTE, "URI", ""))
        xAttr.nodeValue = "Style_Songaikin.xsl"

        'ヘッダー部分
        If stb.SelectedIndex = 0 Then
            ' Page 0 is written with tab text 一律入力. Its rate units come from the option buttons
            ' and apply to every result row.
            xNode(3) = xNode(2).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "TITLE", ""))
            xNode(3).Text() = "休眠担保抹消供託に係わる損害金等の計算"
            '本文
            xNode(3) = xNode(2).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "MAINTXT", ""))
            xNode(4) = xNode(3).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "タブ", ""))
            xNode(4).Text() = "一律入力"
            '入力した事項
            xNode(4) = xNode(3).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "入力した事項", ""))
            '提供年月日
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "提供年月日", ""))
            ' Combo text, then year, month and day, each padded to two digits with Val. For
            ' example, "5", "4" and "1" give "05年04月01日" after the combo text; non-numeric text
            ' gives "00".
            bs = _cbo_2.Text & VB.Format(Val(_txt_9.Text), "00") & "年" & VB.Format(Val(_txt_10.Text), "00") & "月" & VB.Format(Val(_txt_11.Text), "00") & "日"
            xNode(5).Text() = bs
            '貸付年月日
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "借入年月日", ""))
            ' Same pattern as the offer date, using the loan-date controls.
            bs = _cbo_0.Text & VB.Format(Val(_txt_1.Text), "00") & "年" & VB.Format(Val(_txt_2.Text), "00") & "月" & VB.Format(Val(_txt_3.Text), "00") & "日"
            xNode(5).Text() = bs
            '弁済期
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "弁済期", ""))

            ' Starts at row 1, so row 0 of grd(0) never appears in the report. Each row after that
            ' becomes a 期 element labelled 弁済期1, 弁済期2, and so on, holding column 0 of that row.
            For idx As Integer = 1 To grd(0).Rows.Count - 1
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期", ""))
                xNode(7) = xNode(6).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "行", ""))
                xNode(7).Text() = "弁済期" & CStr(idx)
                xNode(7) = xNode(6).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "時期", ""))
                xNode(7).Text() = grd(0).Item(idx, 0)
            Next idx

            '債権額
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "債権額", ""))
            ' The claim amount is copied as typed, without number formatting.
            xNode(5).Text() = _txt_25.Text
            '利率
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利率", ""))
            ' Year or month rates take "%" and a daily rate takes "銭". For example, the year
            ' button with _txt_27 "3.5" gives "年3.50%", and the day button with "0.05" gives
            ' "日0.05銭".
            If _opnBtn1_0.Checked = True Then
                xNode(5).Text() = "年"
                mark = "%"
            ElseIf _opnBtn1_1.Checked = True Then
                xNode(5).Text() = "月"
                mark = "%"
            ElseIf _opnBtn1_2.Checked = True Then
                xNode(5).Text() = "日"
                mark = "銭"
            End If
            ' Appends the number with two decimals to the unit word just written. The Text
            ' property is read back to do this.
            xNode(5).Text() = xNode(5).Text() & VB.Format(Val(_txt_27.Text), "0.00") & mark
            '損害金
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金", ""))
            ' Same scheme as the interest rate, using the damages buttons and _txt_28.
            If _opnBtn1_3.Checked = True Then
                xNode(5).Text() = "年"
                mark = "%"
            ElseIf _opnBtn1_4.Checked = True Then
                xNode(5).Text() = "月"
                mark = "%"
            ElseIf _opnBtn1_5.Checked = True Then
                xNode(5).Text() = "日"
                mark = "銭"
            End If
            xNode(5).Text() = xNode(5).Text() & VB.Format(Val(_txt_28.Text), "0.00") & mark
            '弁済額
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "弁済額", ""))
            xNode(5).Text() = _txt_26.Text

            '計算の結果
            xNode(4) = xNode(3).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "計算の結果", ""))
            '期間_利息
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期間_利息", ""))
            ' Years and days come from the result labels. For example, "2" and "45" give "2年45日".
            xNode(5).Text() = _lbl_out_0.Text & "年" & _lbl_out_1.Text & "日"
            '期間_損害金
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期間_損害金", ""))
            xNode(5).Text() = _lbl_out_2.Text & "年" & _lbl_out_3.Text & "日"
            '債権額
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "債権額", ""))
            ' Removes every backslash, so "\1,234" becomes "1,234" and only the grouped number is
            ' written. The other result labels and the money grid cells are treated the same way.
            bs = Replace(_lbl_out_4.Text, "\", "")
            xNode(5).Text() = bs
            '利息
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利息", ""))
            bs = Replace(_lbl_out_5.Text, "\", "")
            xNode(5).Text() = bs
            '損害金
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金", ""))
            bs = Replace(_lbl_out_6.Text, "\", "")
            xNode(5).Text() = bs
            '供託金
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "供託金", ""))
            bs = Replace(_lbl_out_7.Text, "\", "")
            xNode(5).Text() = bs

            '結果
            xNode(4) = xNode(3).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "結果", ""))

            '弁済額の合計計算用
            Dim suppliedAmount As Double = 0
            Dim interestSum As Double = 0
            Dim incurredSum As Double = 0

            ' Row 0 of grd(1) is skipped here as well. Each further row becomes one 行 element,
            ' numbered in 回 by its row index.
            For idx As Integer = 1 To grd(1).Rows.Count - 1
                xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "行", ""))
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "回", ""))
                xNode(6).Text() = CStr(idx)
                '期間開始
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期間開始", ""))
                xNode(6).Text() = grd(1).Item(idx, 0)
                '期間終了
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期間終了", ""))
                xNode(6).Text() = grd(1).Item(idx, 1)
                '債権額
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "債権額", ""))
                bs = Replace(grd(1).Item(idx, 2), "\", "")
                xNode(6).Text() = bs
                '利率
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利率", ""))
                If _opnBtn1_0.Checked = True Then
                    xNode(6).Text() = "年"
                    mark = "%"
                ElseIf _opnBtn1_1.Checked = True Then
                    xNode(6).Text() = "月"
                    mark = "%"
                ElseIf _opnBtn1_2.Checked = True Then
                    xNode(6).Text() = "日"
                    mark = "銭"
                End If
                ' The column 3 value is written as the grid holds it. Only the unit comes from the
                ' form-wide buttons.
                xNode(6).Text() = xNode(6).Text() & grd(1).Item(idx, 3) & mark
                '損害金利率
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金利率", ""))
                If _opnBtn1_3.Checked = True Then
                    xNode(6).Text() = "年"
                    mark = "%"
                ElseIf _opnBtn1_4.Checked = True Then
                    xNode(6).Text() = "月"
                    mark = "%"
                ElseIf _opnBtn1_5.Checked = True Then
                    xNode(6).Text() = "日"
                    mark = "銭"
                End If
                xNode(6).Text() = xNode(6).Text() & grd(1).Item(idx, 4) & mark
                '弁済額
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "弁済額", ""))
                bs = Replace(grd(1).Item(idx, 5), "\", "")
                xNode(6).Text() = bs
                ' Empty cells are skipped. The unstripped cell value is added through late-bound
                ' conversion, so a value that cannot become a Double raises an error that lands in
                ' PRINTERR.
                If grd(1).Item(idx, 5) <> "" Then
                    suppliedAmount = suppliedAmount + grd(1).Item(idx, 5)
                End If
                '年数
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "年数", ""))
                xNode(6).Text() = grd(1).Item(idx, 6)
                '日数
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "日数", ""))
                xNode(6).Text() = grd(1).Item(idx, 7)
                '利息
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利息", ""))
                bs = Replace(grd(1).Item(idx, 8), "\", "")
                xNode(6).Text() = bs
                If grd(1).Item(idx, 8) <> "" Then
                    interestSum = interestSum + grd(1).Item(idx, 8)
                End If
                '損害金
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金", ""))
                bs = Replace(grd(1).Item(idx, 9), "\", "")
                xNode(6).Text() = bs
                If grd(1).Item(idx, 9) <> "" Then
                    incurredSum = incurredSum + grd(1).Item(idx, 9)
                End If
            Next idx

            '合計
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "合計", ""))
            '弁済額
            xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "弁済額", ""))
            ' Gives group separators and two decimals, e.g. 1234567.5 becomes "1,234,567.50".
            ' Interest and damages below use four decimals, e.g. 12.3 becomes "12.3000".
            xNode(6).Text() = VB.Format(suppliedAmount, "##,###,###,##0.00")
            '利息
            xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利息", ""))
            xNode(6).Text() = VB.Format(interestSum, "##,###,###,##0.0000")
            '損害金
            xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金", ""))
            xNode(6).Text() = VB.Format(incurredSum, "##,###,###,##0.0000")

            'stb.TabPages[1]を選択している場合
        Else
            ' Any other page is written with tab text 累積入力. It has no loan date, no due-date grid
            ' and no input rates; each row carries its own rate codes in columns 10 and 11.
            xNode(3) = xNode(2).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "TITLE", ""))
            xNode(3).Text() = "休眠担保抹消供託に係わる損害金等の計算"
            '本文
            xNode(3) = xNode(2).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "MAINTXT", ""))
            xNode(4) = xNode(3).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "タブ", ""))
            xNode(4).Text() = "累積入力"
            '入力した事項
            xNode(4) = xNode(3).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "入力した事項", ""))
            '提供年月日
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "提供年月日", ""))
            ' Same date pattern as page 0, using this page's combo and text boxes.
            bs = _cbo_5.Text & VB.Format(Val(_txt_22.Text), "00") & "年" & VB.Format(Val(_txt_23.Text), "00") & "月" & VB.Format(Val(_txt_24.Text), "00") & "日"
            xNode(5).Text() = bs
            '債権額
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "債権額", ""))
            xNode(5).Text() = _txt_25.Text
            '計算の結果
            xNode(4) = xNode(3).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "計算の結果", ""))
            '期間_利息
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期間_利息", ""))
            ' The result section reads the same labels as page 0.
            xNode(5).Text() = _lbl_out_0.Text & "年" & _lbl_out_1.Text & "日"
            '期間_損害金
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期間_損害金", ""))
            xNode(5).Text() = _lbl_out_2.Text & "年" & _lbl_out_3.Text & "日"
            '債権額
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "債権額", ""))
            bs = Replace(_lbl_out_4.Text, "\", "")
            xNode(5).Text() = bs
            '利息
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利息", ""))
            bs = Replace(_lbl_out_5.Text, "\", "")
            xNode(5).Text() = bs
            '損害金
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金", ""))
            bs = Replace(_lbl_out_6.Text, "\", "")
            xNode(5).Text() = bs
            '供託金
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "供託金", ""))
            bs = Replace(_lbl_out_7.Text, "\", "")
            xNode(5).Text() = bs


            '結果
            xNode(4) = xNode(3).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "結果", ""))

            '弁済額の合計
            Dim suppliedAmount As Double = 0
            Dim interestSum As Double = 0
            Dim incurredDamagesSum As Double = 0

            ' Reads the same result grid as page 0. The row layout differs only in 回 and the two
            ' rate elements.
            For idx As Integer = 1 To grd(1).Rows.Count - 1
                xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "行", ""))
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "回", ""))

                ' 回 is filled only when column 0 has text, but its value is still the row index.
                ' For example, if rows 1 and 3 are filled and row 2 is blank, 回 reads 1, empty, 3.
                If idx > 0 And grd(1).Item(idx, 0).Equals("") = False Then
                    xNode(6).Text() = idx
                End If

                '期間開始
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期間開始", ""))
                xNode(6).Text() = grd(1).Item(idx, 0)
                '期間終了
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "期間終了", ""))
                xNode(6).Text() = grd(1).Item(idx, 1)
                '債権額
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "債権額", ""))
                bs = Replace(grd(1).Item(idx, 2), "\", "")
                xNode(6).Text() = bs
                '利率
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利率", ""))
                ' Column 10 holds code 0, 1 or 2 for a year, month or day rate. For example, code
                ' 1 with column 3 "0.5" gives "月0.5%". An empty code leaves 利率 empty.
                If grd(1).Item(idx, 10).Equals("") = False Then

                    If grd(1).Item(idx, 10) = 0 Then
                        xNode(6).Text() = "年"
                        mark = "%"
                    ElseIf grd(1).Item(idx, 10) = 1 Then
                        xNode(6).Text() = "月"
                        mark = "%"
                    ElseIf grd(1).Item(idx, 10) = 2 Then
                        xNode(6).Text() = "日"
                        mark = "銭"
                    End If
                    xNode(6).Text() = xNode(6).Text() & grd(1).Item(idx, 3) & mark
                End If
                '損害金利率
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金利率", ""))
                If grd(1).Item(idx, 11).Equals("") = False Then
                    ' Damages codes are 3, 4 and 5, matching the numbering of the damages buttons
                    ' _opnBtn1_3 to _opnBtn1_5. The number comes from column 4.
                    If grd(1).Item(idx, 11) = 3 Then
                        xNode(6).Text() = "年"
                        mark = "%"
                    ElseIf grd(1).Item(idx, 11) = 4 Then
                        xNode(6).Text() = "月"
                        mark = "%"
                    ElseIf grd(1).Item(idx, 11) = 5 Then
                        xNode(6).Text() = "日"
                        mark = "銭"
                    End If
                    xNode(6).Text() = xNode(6).Text() & grd(1).Item(idx, 4) & mark
                End If
                '弁済額
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "弁済額", ""))
                bs = Replace(grd(1).Item(idx, 5), "\", "")
                xNode(6).Text() = bs
                ' Totals are summed the same way as page 0, over the raw cells that are not empty.
                If grd(1).Item(idx, 5) <> "" Then
                    suppliedAmount = suppliedAmount + grd(1).Item(idx, 5)
                End If
                '年数
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "年数", ""))
                xNode(6).Text() = grd(1).Item(idx, 6)
                '日数
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "日数", ""))
                xNode(6).Text() = grd(1).Item(idx, 7)
                '利息
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利息", ""))
                bs = Replace(grd(1).Item(idx, 8), "\", "")
                xNode(6).Text() = bs
                If grd(1).Item(idx, 8) <> "" Then
                    interestSum = interestSum + grd(1).Item(idx, 8)
                End If
                '損害金
                xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金", ""))
                bs = Replace(grd(1).Item(idx, 9), "\", "")
                xNode(6).Text() = bs
                If grd(1).Item(idx, 9) <> "" Then
                    incurredDamagesSum = incurredDamagesSum + grd(1).Item(idx, 9)
                End If
            Next idx

            '合計
            xNode(5) = xNode(4).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "合計", ""))
            '弁済額
            xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "弁済額", ""))
            ' Same total formats as page 0.
            xNode(6).Text() = VB.Format(suppliedAmount, "##,###,###,##0.00")
            '利息
            xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "利息", ""))
            xNode(6).Text() = VB.Format(interestSum, "##,###,###,##0.0000")
            '損害金
            xNode(6) = xNode(5).appendChild(xmlDoc.createNode(MSXML2.DOMNodeType.NODE_ELEMENT, "損害金", ""))
            xNode(6).Text() = VB.Format(incurredDamagesSum, "##,###,###,##0.0000")
        End If


        ' The default name carries the current date and time. The backslash makes the underscore
        ' literal, so the pattern yields yyyyMMdd, "_", then HHmmss.
        save_xml.FileName = "ChienCalc_" & DateTime.Now.ToString("yyyyMMdd\_HHmmss") & ".html"
        ' The default folder is a subfolder of the user's Documents folder. It is created below if
        ' missing, before the dialog opens.
        save_xml.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\遅延損害金計算"
        save_xml.Filter = "HTMLファイル(*.html)|*.html|すべてのファイル(*.*)|*.*"
        save_xml.FilterIndex = 1
        save_xml.Title = "保存先のファイルを選択してください"
        save_xml.RestoreDirectory = True
        ' Choosing an existing HTML file asks before replacing it. The transform later overwrites
        ' it without asking again.
        save_xml.OverwritePrompt = True
        save_xml.CheckPathExists = True

        If Not System.IO.Directory.Exists(save_xml.InitialDirectory) Then
            System.IO.Directory.CreateDirectory(save_xml.InitialDirectory)
        End If

        ' The XML, the stylesheet copy and the HTML all depend on the path chosen here.
        If save_xml.ShowDialog() = DialogResult.OK Then
            ' The XML goes next to the target, with ".xml" appended. For example, "r.html" becomes
            ' "r.html.xml".
            Dim saveUri As String = save_xml.FileName & ".xml"
            'XMLに保存する
            xmlDoc.save(saveUri)


            ' Splits the path on the separator and rejoins every part but the last to get the
            ' folder. For example, "C:\a\b\r.html" gives "C:\a\b", then
            ' "C:\a\b\Style_Songaikin.xsl".
            Dim Strs As String() = Split(save_xml.FileName, Path.DirectorySeparatorChar)
            Dim Sp As String = Strs(0)
            Dim i As Integer

            For i = 1 To UBound(Strs) - 1
                Sp = Sp & "\" & Strs(i)
            Next

            Sp = Sp & "\" & "Style_Songaikin.xsl"

            '読み取り専用属性を解除する
            If File.Exists(Sp) Then
                ' File.Copy with overwrite fails on a read-only target, so the read-only flag is
                ' cleared on any file already at Sp.
                Dim fFileAttributes As FileAttributes = File.GetAttributes(Sp)

                ' Masks out only the ReadOnly bit and keeps the other attributes.
                fFileAttributes = (fFileAttributes And Not FileAttributes.ReadOnly)

                File.SetAttributes(Sp, fFileAttributes)
            End If

            'スタイルシートを出力先にxslをコピー
            File.Copy(My.Application.Info.DirectoryPath & "\Style_Songaikin.xsl", Sp, True)

            'transformObjにXSLを読み込む
            Dim transformObj As New XslCompiledTransform()
            ' The stylesheet is compiled from the copied file beside the output, not from the
            ' application folder.
            transformObj.Load(Sp)

            'HTMLに変換する
            transformObj.Transform(saveUri, save_xml.FileName)

            ' Runs only after the transform succeeds. The helper XML is removed, leaving just the
            ' HTML.
            If File.Exists(saveUri) Then
                File.Delete(saveUri)
            End If

            ' A Style_Songaikin.xsl already in the target folder has been replaced by the copy
            ' above, and is removed here along with it.
            If File.Exists(Sp) Then
                File.Delete(Sp)
            End If

            MsgBox("登録が完了しました。", , m_conFormCaption)


        Else
            ' Cancelling the dialog writes no file.
            MsgBox("登録をキャンセルしました", , m_conFormCaption)
        End If

        ' Keeps the normal path from falling through into the error handler below.
        Exit Sub

        'エラーが生じたとき

PRINTERR:
        ' Every error gets this one generic message. The cause and any partly written files are
        ' not reported.
        MsgBox("処理が正常に行われませんでした。", , m_conFormCaption)
        Exit Sub

    End Sub

End Class
