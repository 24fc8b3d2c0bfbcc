' Sizes and places forms in twips converted to pixels, switches the wait cursor, and restyles a
' container's controls. SettingControlStyle first colours the container and, recursively, the
' controls under it other than buttons, text boxes, combo boxes and one grid type, through
' SetBgBackColor. It then walks every descendant from GetAllControls and applies the per-type
' setter that mode selects. Combo boxes become owner-drawn through ComboBox_DrawItem, which reads
' the padding fields this instance last stored, so every combo box styled by the same instance
' shares those fields.
Imports Microsoft.VisualBasic.Compatibility

Class FormControl

    'コントロール位置初期化
    Public Sub sub_FrameSet(ByRef Yobimoto_form As Object)

        With Yobimoto_form
            ' Sizes are twips converted to pixels. The form must have a lbl_Fra member.
            .Width = VB6.TwipsToPixelsX(conFORM_WIDTH)
            .Height = VB6.TwipsToPixelsY(10100)

        End With

        With Yobimoto_form.lbl_Fra
            .Top = VB6.TwipsToPixelsY(470)
            .Left = VB6.TwipsToPixelsX(conFRA_OUT_LEFT)
            ' Height is measured from the label's own top, so its bottom edge sits at 9600 twips.
            .Height = VB6.TwipsToPixelsY(9600) - .Top
            .Width = VB6.TwipsToPixelsX(15190)
        End With
    End Sub

    Public Function Func_Form_Position(ByRef op_frmMe As System.Windows.Forms.Form)
        With op_frmMe
            ' conFORM_WIDTH by 10400 twips at the origin.
            .Width = VB6.TwipsToPixelsX(conFORM_WIDTH)
            .Height = VB6.TwipsToPixelsY(10400)
            .Top = 0
            .Left = 0
        End With
    End Function

    'マウスポインタ制御
    Public Sub sub_SetMousePointer(ByRef bolMode As Boolean)

        If bolMode = True Then
            'マウスポインタを砂時計に
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Else
            'マウスポインタを元に戻す
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    'コントロール表示文字サイズ・背景色を設定
    Private Const m_conCmbStrXPadding As Integer = -3 'コンボボックスの文字表示位置の補正値
    Private Const m_conCmbStrYPadding As Integer = 0 'コンボボックスの文字表示位置の補正値
    Private ReadOnly m_roDefaultBgColor As Color = Color.FromArgb(225, 240, 250) '無効状態の背景色
    ''' <summary>
    ''' Written on each combo box pass of SettingControlStyle and read at draw time, so a later call
    ''' with other paddings also moves the text of combo boxes styled earlier.
    ''' </summary>
    Private m_CmbStrXPadding As Integer 'コンボボックスの文字表示位置のX補正値
    Private m_CmbStrYPadding As Integer 'コンボボックスの文字表示位置のY補正値

    ''' -----------------------------------------------------------------------
    ''' <summary>
    ''' コントロール表示を設定する</summary>
    ''' <param name="container">表示設定するコントロールを含むフォーム上のコンポーネント</param>
    ''' <param name="mode">表示設定するコントロール種
    ''' <para>0:標準コントロール表示設定</para>
    ''' <para>1:ComboBoxのみ表示設定（未指定時）</para>
    ''' <para>2:Buttonのみ表示設定</para>
    ''' <para>3:DataGridViewのみ表示設定</para>
    ''' <para>4:TabControlのみ表示設定</para></param>
    ''' <param name="CmbStrXPadding">ComboBox文字のX軸補正値</param>
    ''' <param name="CmbStrYPadding">ComboBox文字のY軸補正値</param>
    ''' -----------------------------------------------------------------------
    Public Sub SettingControlStyle(ByVal container As Control, Optional ByVal mode As Integer = 0, Optional ByVal CmbStrXPadding As Integer = m_conCmbStrXPadding, Optional ByVal CmbStrYPadding As Integer = m_conCmbStrYPadding)
        '背景色を対象コントロールの中で一番大きなコントロールに合わせる
        Call SetBgBackColor(container)
        'コントロール表示設定
        For Each ctls As Control In GetAllControls(container)
            ' Mode 0 styles every listed type and each other mode only one type; a mode outside
            ' these values styles nothing.
            If TypeOf ctls Is ComboBox And (mode = 0 Or mode = 1) Then
                'ComboBox配置位置の補正値の指定がある場合、補正値を設定する
                m_CmbStrXPadding = CmbStrXPadding
                m_CmbStrYPadding = CmbStrYPadding
                Call SettingComboBox(DirectCast(ctls, ComboBox))
            ElseIf TypeOf ctls Is Button And (mode = 0 Or mode = 2) Then
                Call SettingButton(DirectCast(ctls, Button))
            ElseIf TypeOf ctls Is DataGridView And (mode = 0 Or mode = 3) Then
                Call SettingDataGridView(DirectCast(ctls, DataGridView))
            ElseIf TypeOf ctls Is TabControl And (mode = 0 Or mode = 4) Then
            End If
        Next ctls
    End Sub

    ''' -----------------------------------------------------------------------
    ''' <summary>
    ''' コントロール階層表を取得する</summary>
    ''' <param name="container">コントロールのあるコンテナ</param>
    ''' -----------------------------------------------------------------------
    Private Function GetAllControls(ByVal container As Control) As Control()
        ' Depth-first preorder: each control is followed at once by all its descendants, and the
        ' container itself is not included.
        Dim controlList As ArrayList = New ArrayList
        For Each ctl As Control In container.Controls
            'このコントロールをコレクションに含める
            controlList.Add(ctl)
            'このコントロールの子コントロールすべてを取得
            controlList.AddRange(GetAllControls(ctl))
        Next
        Return DirectCast(controlList.ToArray(GetType(System.Windows.Forms.Control)), Control())
    End Function

    ''' -----------------------------------------------------------------------
    ''' <summary>
    ''' コントロールStye設定</summary>
    ''' <param name="obj">設定するオブジェクト</param>
    ''' -----------------------------------------------------------------------
    Public Sub SettingComboBox(ByVal obj As ComboBox)
        ' Simple-style combo boxes are left alone; the others are owner-drawn with a fixed item
        ' height and painted by ComboBox_DrawItem.
        If obj.DropDownStyle <> ComboBoxStyle.Simple Then
            obj.BackColor = Color.Empty
            obj.DrawMode = DrawMode.OwnerDrawFixed
            AddHandler obj.DrawItem, AddressOf ComboBox_DrawItem
        End If
    End Sub
    Public Sub SettingButton(ByVal obj As Button)
        obj.UseVisualStyleBackColor = True
    End Sub
    Public Sub SettingDataGridView(ByVal obj As DataGridView)
        obj.BorderStyle = BorderStyle.None
        ' Turning header visual styles off lets the grid's own header cell styles show.
        obj.EnableHeadersVisualStyles = False
    End Sub
    Public Sub SettingTabPage(ByVal obj As TabControl)
        obj.DrawMode = TabDrawMode.Normal
    End Sub
    Private Sub ComboBox_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' Index is negative when there is no item to draw, so nothing is painted.
        If e.Index < 0 Then
            Exit Sub
        End If
        Dim cmb = DirectCast(sender, ComboBox)
        Dim sb As SolidBrush = New SolidBrush(e.ForeColor)

        e.DrawBackground()
        If cmb.Enabled = False Then
            '使用不可の場合
            'コンボボックスが使用不可の色で塗りつぶし
            Dim b As SolidBrush = New SolidBrush(Color.FromArgb(240, 240, 240))
            Dim irect As Rectangle = New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)
            e.Graphics.FillRectangle(b, irect)
            b.Dispose()
            'アイテム名もグレーに変更
            sb.Dispose()
            sb = DirectCast(Brushes.Gray, SolidBrush)
        End If

        '文字列の描画
        e.Graphics.DrawString(cmb.Items(e.Index).ToString, e.Font, sb, e.Bounds.X + m_CmbStrXPadding, e.Bounds.Y + m_CmbStrYPadding)
        ' Brushes.Gray is a shared system brush and must not be disposed, so only the brush
        ' created in this method is released.
        If cmb.Enabled Then sb.Dispose()
        e.DrawFocusRectangle()
    End Sub

    ''' -----------------------------------------------------------------------
    ''' <summary> 
    ''' 背景色を設定する</summary>
    ''' <param name="ParentsCtrl">背景色を設定するコントロールの親コントロール</param>
    ''' -----------------------------------------------------------------------
    Public Sub SetBgBackColor(ByRef ParentsCtrl As Control)

        Dim callCtrl As Control = Nothing

        '親コントロールの背景色を標準に設定
        ParentsCtrl.BackColor = m_roDefaultBgColor

        ' Each visited control gets the colour only as a parent. Recursion stops at buttons, text
        ' boxes and combo boxes, so their own BackColor is left as it is. The grid type matched by
        ' its full name is neither coloured nor descended into, and matching by name needs no
        ' reference to that grid's assembly.
        For Each callCtrl In ParentsCtrl.Controls
            Dim callCtrlType As Type = callCtrl.GetType()
            If callCtrlType.FullName = "C1.Win.C1FlexGrid.C1FlexGrid" Then
                '処理を行わない
            ElseIf TypeOf callCtrl Is Button Or TypeOf callCtrl Is TextBox Or TypeOf callCtrl Is ComboBox Then
                'ButtonもしくはTextBoxもしくはComboBoxの場合
                '再帰処理を行わない
            Else
                If ParentsCtrl.Controls.Count > 0 Then
                    'コントロール数が０の場合は処理を行わない
                    'ParentsCtrl 内の callCtrl オブジェクト用の背景色設定処理を再帰的に呼び出す
                    Call SetBgBackColor(callCtrl)
                End If
            End If
        Next
    End Sub
End Class
