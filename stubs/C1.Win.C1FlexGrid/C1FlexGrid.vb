' Stand-in for the ComponentOne grid C1.Win.C1FlexGrid.C1FlexGrid, which no package registry
' serves. A small working grid with only the members that the form calls: it holds the cells and
' their styles, draws them with the header row of column captions, keeps the current row and
' column (the current row is shown selected) and raises BeforeMouseDown before its own selection.
' The designer's other settings are kept as they are given.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1FlexGrid

    Public Enum TextAlignEnum
        LeftCenter
        CenterBottom
        RightBottom
    End Enum

    Public Enum AllowDraggingEnum
        None
    End Enum

    Public Enum AllowResizingEnum
        None
    End Enum

    Public Enum AllowSortingEnum
        None
    End Enum

    Public Enum ColumnPickerSearchMode
        StartWith
    End Enum

    Public Enum FocusRectEnum
        None
    End Enum

    Public Enum SelectionModeEnum
        Row
    End Enum

    Public Class CellStyle
        Public Property BackColor As Color = Color.Empty
        Public Property TextAlign As TextAlignEnum = TextAlignEnum.LeftCenter
    End Class

    Public Class CellStyleCollection
        Public ReadOnly Property Fixed As New CellStyle
    End Class

    Public Class ColumnPickerInfo
        Public Property SearchMode As ColumnPickerSearchMode
        Public Property ShowColumnMenuItem As Boolean
        Public Property ShowToolButton As Boolean
    End Class

    Public Class Column
        Public Property Caption As String = ""
        Public Property Width As Integer = 64
        Public Property TextAlign As TextAlignEnum = TextAlignEnum.LeftCenter
    End Class

    Public Class ColumnCollection
        Private ReadOnly m_grid As C1FlexGrid
        Private ReadOnly m_cols As New List(Of Column)

        Friend Sub New(ByVal grid As C1FlexGrid)
            m_grid = grid
        End Sub

        Public Property Fixed As Integer

        Public Property Count As Integer
            Get
                Return m_cols.Count
            End Get
            Set(ByVal value As Integer)
                Do While m_cols.Count < value
                    m_cols.Add(New Column)
                Loop
                If m_cols.Count > value Then m_cols.RemoveRange(value, m_cols.Count - value)
                m_grid.Changed()
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                Return m_cols(index)
            End Get
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly m_grid As C1FlexGrid
        ' Each row holds its cell values and cell styles, keyed by column.
        Friend ReadOnly Cells As New List(Of Dictionary(Of Integer, Object))
        Friend ReadOnly Styles As New List(Of Dictionary(Of Integer, CellStyle))

        Friend Sub New(ByVal grid As C1FlexGrid)
            m_grid = grid
        End Sub

        Public Property Fixed As Integer
        Public Property DefaultSize As Integer = 18

        Public Property Count As Integer
            Get
                Return Cells.Count
            End Get
            Set(ByVal value As Integer)
                Do While Cells.Count < value
                    Cells.Add(New Dictionary(Of Integer, Object))
                    Styles.Add(New Dictionary(Of Integer, CellStyle))
                Loop
                If Cells.Count > value Then
                    Cells.RemoveRange(value, Cells.Count - value)
                    Styles.RemoveRange(value, Styles.Count - value)
                End If
                m_grid.Changed()
            End Set
        End Property
    End Class

    Public Class CellRange
        ' A new style for the range; SetCellStyle applies it.
        Public ReadOnly Property StyleNew As CellStyle
            Get
                ' Each read gives a new style that is tied to no cells, so changing it shows
                ' nothing until it is passed to SetCellStyle; in the real grid StyleNew creates
                ' the style and assigns it to the range's cells at once.
                Return New CellStyle
            End Get
        End Property
    End Class

    Public Class HitTestInfo
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Friend Sub New(ByVal row As Integer, ByVal column As Integer)
            Me.Row = row
            Me.Column = column
        End Sub
    End Class

    Public Class BeforeMouseDownEventArgs
        Inherits EventArgs

        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public Property Cancel As Boolean

        Public Sub New(ByVal x As Integer, ByVal y As Integer)
            Me.X = x
            Me.Y = y
        End Sub
    End Class

    Public Class C1FlexGrid
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private m_row As Integer = -1
        Private m_col As Integer = -1
        Private m_redraw As Boolean = True

        Public Event BeforeMouseDown(ByVal sender As Object, ByVal e As BeforeMouseDownEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.Window
            AutoScroll = True
            Rows = New RowCollection(Me)
            Cols = New ColumnCollection(Me)
            ' Rows start at zero here, and Rows.Fixed and Cols.Fixed at zero; the real grid starts
            ' with 50 rows and 10 columns, one of each fixed.
            Cols.Count = 10
        End Sub

        Public ReadOnly Property Rows As RowCollection
        Public ReadOnly Property Cols As ColumnCollection
        Public ReadOnly Property Styles As New CellStyleCollection
        Public ReadOnly Property ColumnPickerInfo As New ColumnPickerInfo
        Public Property AllowDragging As AllowDraggingEnum
        ''' <summary>
        ''' Only stored: this stub has no cell editor, and the default here is False, where the real
        ''' grid defaults to True.
        ''' </summary>
        Public Property AllowEditing As Boolean
        Public Property AllowResizing As AllowResizingEnum
        Public Property AllowSorting As AllowSortingEnum
        Public Property BorderStyle As Util.BaseControls.BorderStyleEnum
        ''' <summary>
        ''' ColumnInfo and StyleInfo are only kept as strings here; in the real grid setting them
        ''' applies the column and style settings they describe.
        ''' </summary>
        Public Property ColumnInfo As String
        Public Property FocusRect As FocusRectEnum
        Public Property SelectionMode As SelectionModeEnum
        Public Property StyleInfo As String
        Public Property UseCompatibleTextRendering As Boolean

        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Dim value As Object = Nothing
                ' A column index past Cols.Count gives Nothing here, and the setter stores at any
                ' column index, where the real grid rejects a column index out of range.
                Rows.Cells(row).TryGetValue(col, value)
                Return value
            End Get
            Set(ByVal value As Object)
                Rows.Cells(row)(col) = value
                Changed()
            End Set
        End Property

        ' The current row and column; -1 for none.
        Public Property Row As Integer
            Get
                Return m_row
            End Get
            Set(ByVal value As Integer)
                m_row = value
                Changed()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return m_col
            End Get
            Set(ByVal value As Integer)
                m_col = value
                Changed()
            End Set
        End Property

        Public Property Redraw As Boolean
            Get
                Return m_redraw
            End Get
            Set(ByVal value As Boolean)
                m_redraw = value
                Changed()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Function GetCellRange(ByVal row As Integer, ByVal col As Integer) As CellRange
            ' The row and column are ignored and the range holds no cells, unlike the real grid,
            ' whose range covers the given cell.
            Return New CellRange
        End Function

        Public Sub SetCellStyle(ByVal row As Integer, ByVal col As Integer, ByVal style As CellStyle)
            Rows.Styles(row)(col) = style
            Changed()
        End Sub

        ' The cell under a point of the control; Row (or Column) is -1 past the last row (column).
        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As HitTestInfo
            x -= AutoScrollPosition.X
            y -= AutoScrollPosition.Y
            Dim hitRow As Integer = y \ Rows.DefaultSize
            If y < 0 OrElse hitRow >= Rows.Count Then hitRow = -1
            Dim hitCol As Integer = -1
            Dim left As Integer = 0
            For c As Integer = 0 To Cols.Count - 1
                If x >= left AndAlso x < left + Cols(c).Width Then hitCol = c
                left += Cols(c).Width
            Next
            Return New HitTestInfo(hitRow, hitCol)
        End Function

        Friend Sub Changed()
            If Rows Is Nothing OrElse Cols Is Nothing Then Return
            Dim width As Integer = 0
            For c As Integer = 0 To Cols.Count - 1
                width += Cols(c).Width
            Next
            AutoScrollMinSize = New Size(width, Rows.Count * Rows.DefaultSize)
            If m_redraw Then Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim args As New BeforeMouseDownEventArgs(e.X, e.Y)
            RaiseEvent BeforeMouseDown(Me, args)
            If Not args.Cancel Then
                Dim hit As HitTestInfo = HitTest(e.X, e.Y)
                If hit.Row >= Rows.Fixed Then Row = hit.Row
                If hit.Column >= 0 Then Col = hit.Column
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Not m_redraw Then Return
            Dim g As Graphics = e.Graphics
            Dim h As Integer = Rows.DefaultSize
            For r As Integer = 0 To Rows.Count - 1
                Dim left As Integer = AutoScrollPosition.X
                Dim top As Integer = AutoScrollPosition.Y + r * h
                For c As Integer = 0 To Cols.Count - 1
                    Dim column As Column = Cols(c)
                    Dim cell As New Rectangle(left, top, column.Width, h)
                    left += column.Width
                    If column.Width <= 0 OrElse Not cell.IntersectsWith(e.ClipRectangle) Then Continue For
                    Dim text As String
                    Dim align As TextAlignEnum
                    Dim back As Color = BackColor
                    Dim fore As Color = ForeColor
                    If r < Rows.Fixed Then
                        text = column.Caption
                        align = Styles.Fixed.TextAlign
                        back = SystemColors.Control
                    Else
                        text = CStr(Item(r, c))
                        align = column.TextAlign
                        Dim style As CellStyle = Nothing
                        If Rows.Styles(r).TryGetValue(c, style) AndAlso Not style.BackColor.IsEmpty Then back = style.BackColor
                        If r = m_row Then
                            back = SystemColors.Highlight
                            fore = SystemColors.HighlightText
                        End If
                    End If
                    Using brush As New SolidBrush(back)
                        g.FillRectangle(brush, cell)
                    End Using
                    g.DrawRectangle(SystemPens.ControlDark, cell.X, cell.Y, cell.Width - 1, cell.Height - 1)
                    TextRenderer.DrawText(g, text, Font, cell, fore, TextFlags(align))
                Next
            Next
            If BorderStyle = Util.BaseControls.BorderStyleEnum.FixedSingle Then
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.WindowFrame, ButtonBorderStyle.Solid)
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Shared Function TextFlags(ByVal align As TextAlignEnum) As TextFormatFlags
            Dim flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
            Select Case align
                Case TextAlignEnum.CenterBottom
                    Return flags Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.Bottom
                Case TextAlignEnum.RightBottom
                    Return flags Or TextFormatFlags.Right Or TextFormatFlags.Bottom
                Case Else
                    Return flags Or TextFormatFlags.VerticalCenter
            End Select
        End Function

    End Class

End Namespace

Namespace C1.Win.C1FlexGrid.Util.BaseControls

    Public Enum BorderStyleEnum
        FixedSingle
    End Enum

End Namespace
