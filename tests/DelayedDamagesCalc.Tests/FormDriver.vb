Imports System.Reflection

' Opens the form as Main does and answers its message boxes and file dialogs as a person would:
' each answer queued with Answer is given to the next dialog that opens, and the text of every
' message box is kept in Messages.
Friend NotInheritable Class FormDriver
    Implements IDisposable

    Public ReadOnly Form As New Global.DelayedDamagesCalc.DelayedDamagesCalc
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly m_answers As New Queue(Of Object)
    Private WithEvents m_timer As New Timer With {.Interval = 50}

    Public Sub New()
        Form.Show()
        Form.Activate()
        Application.DoEvents()
        m_timer.Start()
    End Sub

    ' A DialogResult answers a message box; a path answers a file dialog, Nothing cancels it.
    Public Sub Answer(ParamArray answers() As Object)
        For Each a As Object In answers
            m_answers.Enqueue(a)
        Next
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles m_timer.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If dialog Is Form OrElse Not dialog.Visible Then Continue For
            Dim answer As Object = If(m_answers.Count > 0, m_answers.Dequeue(), Nothing)
            If dialog.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(Field(dialog, "msgbox_text")))
                dialog.DialogResult = If(answer, DialogResult.OK)
            Else
                Dim fileDialog As Object = Field(dialog, "owner")
                If answer Is Nothing Then
                    CType(Field(fileDialog, "cancelButton"), Button).PerformClick()
                Else
                    CType(Field(fileDialog, "fileNameComboBox"), ComboBox).Text = CStr(answer)
                    CType(Field(fileDialog, "openSaveButton"), Button).PerformClick()
                End If
            End If
        Next
    End Sub

    Private Shared Function Field(target As Object, name As String) As Object
        Dim t As Type = target.GetType()
        Do
            Dim f As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
            If f IsNot Nothing Then Return f.GetValue(target)
            t = t.BaseType
        Loop
    End Function

    ' Fills a date row: era combo, then year, month and day in the boxes after the era-code box.
    Public Sub EnterDate(comboIndex As Short, eraBox As Short, era As String, year As String, month As String, day As String)
        Form.cbo(comboIndex).Text = era
        Form.txt(eraBox + 1).Text = year
        Form.txt(eraBox + 2).Text = month
        Form.txt(eraBox + 3).Text = day
    End Sub

    ' Enters a due date (弁済期) and presses 追加.
    Public Sub AddDueDate(era As String, year As String, month As String, day As String)
        EnterDate(1, 4, era, year, month, day)
        Form._cmdLineBtn_0.PerformClick()
    End Sub

    ' Chooses 月利 for the interest and 日歩 for the damages, then 1% a month and 3 sen a day.
    Public Sub ChooseMonthlyInterestAndDailyDamages()
        Form._opnBtn1_1.PerformClick()
        Form._opnBtn1_5.PerformClick()
        Form.txt(27).Text = "1"
        Form.txt(28).Text = "3"
    End Sub

    ' Types into a box through the keyboard, as a person does.
    Public Sub Type(box As Short, keys As String)
        Form.Activate()
        Form.txt(box).Focus()
        Application.DoEvents()
        SendKeys.SendWait(keys)
        Application.DoEvents()
    End Sub

    ' Clicks with the real mouse (xdotool) at a point of the screen, button 1 left or 3 right.
    Private Shared Sub ClickAt(p As System.Drawing.Point, button As Integer)
        Process.Start("xdotool", String.Format("mousemove {0} {1} click {2}", p.X, p.Y, button)).WaitForExit()
        For i As Integer = 1 To 20
            Threading.Thread.Sleep(20)
            Application.DoEvents()
        Next
    End Sub

    ' Right-clicks a box and chooses an item of the menu that opens.
    Public Sub MenuChoice(box As Short, item As ToolStripMenuItem)
        ClickAt(Form.txt(box).PointToScreen(New System.Drawing.Point(5, 5)), 3)
        Assert.True(Form.ContextMenuStrip1.Visible)
        ClickAt(Form.ContextMenuStrip1.PointToScreen(item.Bounds.Location + New System.Drawing.Size(10, 5)), 1)
    End Sub

    Public Function Cell(grid As Integer, row As Integer, col As Integer) As String
        Return CStr(If(grid = 0, Form._grd_0, Form._grd_1)(row, col))
    End Function

    ' The colour that the lower grid shows at the top-left corner of a cell.
    Public Function CellColor(row As Integer, col As Integer) As System.Drawing.Color
        Dim grid = Form._grd_1
        Using picture As New System.Drawing.Bitmap(grid.Width, grid.Height)
            grid.DrawToBitmap(picture, New System.Drawing.Rectangle(0, 0, grid.Width, grid.Height))
            Dim x As Integer = Enumerable.Range(0, col).Sum(Function(c) grid.Cols(c).Width)
            Return picture.GetPixel(x + 3, row * grid.Rows.DefaultSize + 3)
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timer.Stop()
        Form.Dispose()
    End Sub

End Class
