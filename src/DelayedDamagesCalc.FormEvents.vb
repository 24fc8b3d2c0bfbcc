' Handles the form's closing, mouse and focus events for the two FlexGrid controls, the toolbar
' buttons, and cleanup of numeric text boxes. The grids share one rule: a click places the current
' row on a data row chosen by the handler and clears the other grid's row, so at most one grid
' shows a current row. Press and release toggle m_flgGrdDragMode, which MouseMove reads. Closing
' depends on bFinished being True when the user tries to close.
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic
Partial Friend Class DelayedDamagesCalc
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナ生成コード"

#End Region

	''' <summary>
	''' The close goes ahead only when bFinished is True. Otherwise it is cancelled, so the form
	''' stays open until that flag is set.
	''' </summary>
	Private Sub DelayedDamagesCalc_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		On Error GoTo Form_QueryUnload_Err

        If bFinished = True Then
            eventArgs.Cancel = False
        Else
            eventArgs.Cancel = True
            Exit Sub
        End If

		Exit Sub
Form_QueryUnload_Err: 
		MsgBox("[Form_QueryUnload]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)
		' On error the close is allowed, so a failure here cannot keep the user stuck in the form.
		eventArgs.Cancel = False
	End Sub

	''' <summary>
	''' Sets the drag flag on press. MouseUp clears it, and so does an error in any of the three
	''' mouse handlers.
	''' </summary>
	Private Sub grd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _grd_1.MouseDown, _grd_0.MouseDown
		On Error GoTo grd_MouseDown_Err

		''grd_MouseDownが実行されているのかの判定用フラグを立てる
		m_flgGrdDragMode = True
		Exit Sub
grd_MouseDown_Err: 
		m_flgGrdDragMode = False
	End Sub

    Private Sub grd_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _grd_1.MouseMove, _grd_0.MouseMove
        ''grd_MouseDownが実行されているのかの判定
        On Error GoTo grd_MouseMove_Err
        If m_flgGrdDragMode = True Then

        End If
        Exit Sub
grd_MouseMove_Err:
        m_flgGrdDragMode = False
    End Sub

    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _grd_1.MouseUp, _grd_0.MouseUp
        ''grd_MouseDownフラグを下ろす
        On Error GoTo grd_MouseUp_Err
        m_flgGrdDragMode = False
        Exit Sub
grd_MouseUp_Err:
        m_flgGrdDragMode = False
    End Sub

    Private Sub grd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _grd_0.LostFocus, _grd_1.LostFocus
        ' sender is an untyped Object, so this is a late-bound call. Row -1 leaves the grid with
        ' no current row after focus moves away.
        sender.Row = -1
    End Sub

    Private Sub grd_BeforeMouseDown(ByVal sender As Object, ByVal e As BeforeMouseDownEventArgs) Handles _grd_0.BeforeMouseDown, _grd_1.BeforeMouseDown
        ''セル選択不可
        On Error GoTo grd_BeforeMouseDown_Err

        ' Cancel is set True first, so if an error jumps to the handler, the default click
        ' handling stays cancelled. It is reset to False only after the row and column are placed.
        e.Cancel = True
        Dim varmaxrow As Integer
        Dim varHitInfo As C1.Win.C1FlexGrid.HitTestInfo

        If sender Is _grd_0 Then
            varmaxrow = _grd_0.Rows.Count - 1
            varHitInfo = sender.HitTest(e.X, e.Y)

            ' Redraw is off while Row and Col change and back on at the end. An error in between
            ' skips the reset.
            _grd_0.Redraw = False
            ' Row -1 from the hit test selects the last row. For example, with Rows.Count 5,
            ' varmaxrow is 4. A header hit (row 0) selects row 1, or row 0 when the grid holds
            ' only the header row.
            If varHitInfo.Row = -1 Then
                sender.Row = varmaxrow
            ElseIf varHitInfo.Row = 0 Then
                If varmaxrow = 0 Then
                    sender.Row = 0
                Else
                    sender.Row = 1
                End If
            Else
                sender.Row = varHitInfo.Row
            End If
            sender.Col = varHitInfo.Column
            ' Clears the other grid's current row so the selection exists in one grid only.
            _grd_1.Row = - 1
            _grd_0.Redraw = True
        Else
            varmaxrow = _grd_1.Rows.Count - 1
            varHitInfo = sender.HitTest(e.X, e.Y)

            ' Same placement as above, with the two grids' roles swapped.
            _grd_1.Redraw = False
            If varHitInfo.Row = -1 Then
                sender.Row = varmaxrow
            ElseIf varHitInfo.Row = 0 Then
                If varmaxrow = 0 Then
                    sender.Row = 0
                Else
                    sender.Row = 1
                End If
            Else
                sender.Row = varHitInfo.Row
            End If
            sender.Col = varHitInfo.Column
            _grd_0.Row = - 1
            _grd_1.Redraw = True
        End If
        e.Cancel = False
        Exit Sub
grd_BeforeMouseDown_Err:
        MsgBox("[BeforeMouseDown]でシステムエラ－が発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)
    End Sub

	''' <summary>
	''' Called without an event binding. On tab 0 focus goes to txt(0). On any other tab it goes to
	''' txt(12) when that box is enabled, else to txt(16).
	''' </summary>
	Private Sub stb_TabPage_Enter()
		On Error GoTo stb_GotFocus_Err

		If stb.SelectedIndex = 0 Then
			txt(0).Focus()
		Else
			If txt(12).Enabled = True Then
				txt(12).Focus()
            Else
                txt(16).Focus()
			End If
		End If
		Exit Sub

		
stb_GotFocus_Err: 
		MsgBox("[stb_GotFocus]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)
	End Sub

    ''' <summary>
    ''' Each toolbar button only forwards to its matching subcmdButton_Click routine.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click

        Call subcmdButton_Click_03()

    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click

        Call subcmdButton_Click_05()

    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click

        Call subcmdButton_Click_07()

    End Sub

    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click

        Call subcmdButton_Click_11()

    End Sub

    ''' <summary>
    ''' For each listed box, a value IsNumeric rejects is replaced by 0 (implicitly the text "0"),
    ''' then the text is converted to narrow characters with locale 0. For example, "abc" becomes
    ''' "0". The numeric test runs before the width conversion.
    ''' </summary>
    Private Sub sub_Ichi_Check()
        If IsNumeric(_txt_1.Text) = False Then _txt_1.Text = 0
        _txt_1.Text = StrConv(_txt_1.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_2.Text) = False Then _txt_2.Text = 0
        _txt_2.Text = StrConv(_txt_2.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_3.Text) = False Then _txt_3.Text = 0
        _txt_3.Text = StrConv(_txt_3.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_5.Text) = False Then _txt_5.Text = 0
        _txt_5.Text = StrConv(_txt_5.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_9.Text) = False Then _txt_9.Text = 0
        _txt_9.Text = StrConv(_txt_9.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_10.Text) = False Then _txt_10.Text = 0
        _txt_10.Text = StrConv(_txt_10.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_11.Text) = False Then _txt_11.Text = 0
        _txt_11.Text = StrConv(_txt_11.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_25.Text) = False Then _txt_25.Text = 0
        _txt_25.Text = StrConv(_txt_25.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_26.Text) = False Then _txt_26.Text = 0
        _txt_26.Text = StrConv(_txt_26.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_27.Text) = False Then _txt_27.Text = 0
        _txt_27.Text = StrConv(_txt_27.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_28.Text) = False Then _txt_28.Text = 0
        _txt_28.Text = StrConv(_txt_28.Text, VB.VbStrConv.Narrow, 0)
    End Sub

    ''' <summary>
    ''' Applies the same rule to a smaller set of boxes. _txt_27 and _txt_28 are also normalized by
    ''' sub_Ichi_Check.
    ''' </summary>
    Private Sub sub_Rui_Check()
        If IsNumeric(_txt_23.Text) = False Then _txt_23.Text = 0
        _txt_23.Text = StrConv(_txt_23.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_24.Text) = False Then _txt_24.Text = 0
        _txt_24.Text = StrConv(_txt_24.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_27.Text) = False Then _txt_27.Text = 0
        _txt_27.Text = StrConv(_txt_27.Text, VB.VbStrConv.Narrow, 0)
        If IsNumeric(_txt_28.Text) = False Then _txt_28.Text = 0
        _txt_28.Text = StrConv(_txt_28.Text, VB.VbStrConv.Narrow, 0)
    End Sub

End Class
