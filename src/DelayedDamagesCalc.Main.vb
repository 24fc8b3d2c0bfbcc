' Starts the late-payment damages calculator form and runs its startup, button and calculation
' flow. Loading binds the two designer grids into grd, reads the history table, then sets up
' headers, tabs, grids and window position. A failed read or a load error sets bFinished and
' closes the form. Button clicks dispatch by control index, and the full-row calculation picks
' batch or cumulative mode from the selected stb tab.
Option Strict Off
Option Explicit On

#Disable Warning BC42105 ' 関数はすべてのコード パスに値を返しません
Partial Friend Class DelayedDamagesCalc
    Inherits System.Windows.Forms.Form

    '*********************************************************************************
    '   内容：起動処理
    '*********************************************************************************
    Public Overloads Shared Sub Main()
        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.DoEvents()
        ' Run blocks on the message loop until this form closes, so Main returns only when the
        ' application ends.
        System.Windows.Forms.Application.Run(New DelayedDamagesCalc)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' CS_NOCLOSE is the Win32 class style that disables the window's Close command, so the
            ' title-bar close button cannot dismiss the form.
            Const CS_NOCLOSE As Integer = &H200

            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

    Private Const m_conFormCaption As String = "遅延損害金計算"

    '*********************************************************************************
    '   処理内容：フォームのアクティブ時処理
    '*********************************************************************************
    Private Sub DelayedDamagesCalc_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Each activation clears the finished flag that the load error path and a failed history
        ' read set to True.
        bFinished = False
    End Sub

    '*********************************************************************************
    '   処理内容：フォームロード完了時処理
    '*********************************************************************************
    Private Sub DelayedDamagesCalc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Errors raised in subForm_Load, or in routines it calls that have no handler of their
        ' own, land in Form_Load_Err.
        On Error GoTo Form_Load_Err
        ' The designer grids are copied into the grd array first because the button handlers reach
        ' them only through grd(0) and grd(1).
        grd(0) = _grd_0
        grd(1) = _grd_1
        subForm_Load()

        Exit Sub

Form_Load_Err:
        MsgBox("[Form_Load]でシステムエラーが発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)
        bFinished = True
        Me.Close()
    End Sub

    '*********************************************************************************
    '   処理内容：ロード処理
    '*********************************************************************************
    Private Sub subForm_Load()

        Dim WK_FORMCNTL As New FormControl

        WK_FORMCNTL.sub_SetMousePointer(True)
        '----履歴票データテーブル読込み----'
        If fnc_RekiHyo_Read() = False Then
            ' If the history table cannot be read, the form closes and End stops the whole
            ' application, so none of the setup below runs.
            bFinished = True
            Me.Close()
            End
        End If

        'フォームのアクティブコントロール設定（アクティブコントロールを設定していないタブがダブルクリックされた時の問題の対処）
        WK_FORMCNTL.SettingControlStyle(Me, 0, -3, 0)       '2004/10/28
        'ファイルヘッダー情報系設定
        sub_Form_Init()

        ' ----- タブコントロール基本設定処理 -----
        Call sub_tab_Init(0)

        ' ----- ｸﾞﾘｯﾄﾞ初期表示設定処理 -----
        Call sub_grd_Init()

        WK_FORMCNTL.Func_Form_Position(Me)
        WK_FORMCNTL.sub_SetMousePointer(False)

        Exit Sub

    End Sub

    '*********************************************************************************
    '   処理内容：各種ボタンのクリック動作処理
    '*********************************************************************************
    Private Sub cmdButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdButton.Click
        Dim Index As Short = cmdButton.GetIndex(eventSender)

        On Error GoTo cmdButton_Err

        ' stb_Enter is detached while the chosen action runs and re-attached on both the normal
        ' and the error exit, so it does not fire during the called routines.
        RemoveHandler stb.Enter, AddressOf stb_Enter

        Select Case Index

            '.txt形式で出力
            Case 3
                Call subcmdButton_Click_03()

                '全行計算
            Case 5
                Call subcmdButton_Click_05()


            '集計表印刷
            Case 7
                Call subcmdButton_Click_07()


            '再計算
            Case 11

                Call subcmdButton_Click_11()

            ' Buttons 4 and 6, like any unlisted index, do nothing.
            Case 4

            Case 6

        End Select

        AddHandler stb.Enter, AddressOf stb_Enter

        Exit Sub

cmdButton_Err:

        ' The full-row calculation hides grd(1) while it works, so the error path shows it again.
        grd(1).Visible = True
        MsgBox("[cmdButton_Click]でシステムエラ－が発生しました", MsgBoxStyle.OkOnly, m_conFormCaption)

        AddHandler stb.Enter, AddressOf stb_Enter

    End Sub

    '*********************************************************************************
    '   処理内容：.txt形式で出力
    '*********************************************************************************
    Private Sub subcmdButton_Click_03()

        ' *****************************************
        ' 規定の書式でレポートを開く for 遅延損害金計算書
        '　　[ひな形出力]
        ' *****************************************
        Call prtPFRpt_OpenReport()

        grd(0).Row = -1
        grd(1).Row = -1

    End Sub

    '*********************************************************************************
    '   処理内容：全行計算
    '*********************************************************************************
    Private Sub subcmdButton_Click_05()

        '一括計算モードの場合
        If stb.SelectedIndex = 0 Then

            '********************************************************
            '　　　　　グリッドの随時検算
            '********************************************************
            If fnc_Check_Ichiritu() = False Then
                ' When the grid check fails, _fra_0 is re-enabled and the routine exits before
                ' grd(1) is hidden, so the grid stays visible.
                _fra_0.Enabled = True
                Exit Sub
            End If

            grd(1).Visible = False

            '【一括】全行計算処理
            '** 一括計算 **
            Call sub_IchirituExec()


            '累積計算モードの場合
        Else

            '** 累積（全行）計算 **
            Call sub_RuisekiExec()

        End If

        ' Shown after either mode, though only the batch branch hid it.
        grd(1).Visible = True

    End Sub

End Class
