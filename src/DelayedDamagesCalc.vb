' Holds the designer-declared controls and form-level state for a delayed-damages calculation
' screen: two FlexGrid controls, a context menu, a toolbar with four buttons, unit-label
' constants, date and amount arrays, grid drag and selection flags, a rate, and an MSXML DOM
' document. Option Strict Off permits late binding and implicit narrowing conversions throughout
' the class.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports MSXML2
Imports System.Runtime.InteropServices.Marshal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class DelayedDamagesCalc
	Inherits System.Windows.Forms.Form

	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' WithEvents lets Handles clauses bind to each grid's events.
	''' </summary>
	Friend WithEvents _grd_0 As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents _grd_1 As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    '*******************************************************************************
    '***  定数名          : 遅延損害額計算画面で使用する定数                    ***
    '*******************************************************************************
    '[固定文字-000]
    '[固定文字-004]
    '[固定文字-008]
    '[固定文字-009]
    '[固定文字-013]
    '[固定文字-017]
    '[固定文字-025]
    '[固定文字-026]
    '[固定文字-027]
    '[固定文字-028]
    '[固定文字-029]
    '[固定文字-031]
    '[固定文字-033]
    Const m_conLbl033 As String = "銭"
    '[固定文字-034]
    '[固定文字-037]
    '[固定文字-041]
    '[固定文字-042]
    '[固定文字-045]
    '[テキストボックス高さ取得用]
    Const m_conLblHeight As Short = 25
    '[固定文字-单位：円]
    Const m_conLblEn As String = "円"
    '[固定文字-单位：％]
    Const m_conLblParsent As String = "％"
    '[固定文字-单位：年]
    Const m_conLblYY As String = "年"
    '[固定文字-单位：月]
    Const m_conLblMM As String = "月"
    '[固定文字-单位：日]
    Const m_conLblDD As String = "日"
    'フォームタイトル
    '計算対象期間
    Private m_dteSttDate() As DateTime
    ''' <summary>
    ''' Declared without bounds, so the array stays Nothing until code sizes it with ReDim or
    ''' assigns one.
    ''' </summary>
    Private m_dteEndDate() As DateTime
    '債権額,損害金,完済額
    Private m_dblGanKin() As Double
    Private m_dblSonKin() As Double
    Private m_dblBenKin() As Double
    'DragMode
    Private m_flgGrdDragMode As Boolean
    'グリッドマウス選択中？
    Private m_flgSelMode As Boolean
    '利率
    Private m_dblRiritsu As Double

    ''' <summary>
    ''' Dim at class level makes this field Private, and it starts at zero.
    ''' </summary>
    Dim mouseCnt As Integer
    ''' <summary>
    ''' A COM MSXML 6.0 DOM object reached through interop, which is Nothing until assigned.
    ''' </summary>
    Private xmlDoc As DOMDocument60

End Class
