' Stand-in for Microsoft.VisualBasic.Compatibility (the VB6 compatibility library), which is not
' on this machine and which no package registry serves. It holds only the members that the form
' and its helpers call: the control arrays, Format, the twips/pixels conversions, the font helpers
' and MouseButtonConstants.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Only the left and right buttons are defined in this stub, while the library's
    ''' MouseButtonConstants also has MiddleButton (4).
    ''' </summary>
    Public Enum MouseButtonConstants
        LeftButton = 1
        RightButton = 2
    End Enum

    Public Module Support

        Private m_dpiX As Single
        Private m_dpiY As Single

        ' Formats as VB6 did: a numeric string is formatted as the number it holds, an empty string
        ' stays empty, and a date takes VB6's upper-case year and day tokens (YYYY, DD).
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is String Then
                If Expression = "" Then Return ""
                If Not IsNumeric(Expression) Then Return Expression
                Expression = CDbl(Expression)
            End If
            If TypeOf Expression Is Date Then
                Return CDate(Expression).ToString(Style.Replace("Y", "y").Replace("D", "d"))
            End If
            Return Strings.Format(Expression, Style)
        End Function

        Private Sub ReadScreenDpi()
            If m_dpiX = 0 Then
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    m_dpiX = g.DpiX
                    m_dpiY = g.DpiY
                End Using
            End If
        End Sub

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            ReadScreenDpi()
            Return X * m_dpiX / 1440
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            ReadScreenDpi()
            Return Y * m_dpiY / 1440
        End Function

        Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrentFont.FontFamily.Name, Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet)
        End Function

        Public Function FontChangeName(ByVal CurrentFont As Font, ByVal Name As String) As Font
            Return New Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet)
        End Function

    End Module

    ' A VB6 control array: the controls the designer gives an index with SetIndex, found again by
    ' index or by control. Each array passes on, with the control as sender, the events that the
    ' form handles through it.
    Public MustInherit Class BaseControlArray(Of T As Component)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_items As New SortedList(Of Short, T)

        Protected Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            m_items(Index) = o
            HookUpEvents(o)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return m_items.Keys(m_items.IndexOfValue(o))
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return m_items(Index)
            End Get
        End Property

        Public Function UBound() As Short
            If m_items.Count = 0 Then Return -1
            Return m_items.Keys(m_items.Count - 1)
        End Function

        Protected Overridable Sub HookUpEvents(ByVal o As T)
        End Sub

    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray(Of GroupBox)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)

        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpEvents(ByVal o As Button)
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray(Of ComboBox)

        Public Event SelectedIndexChanged As EventHandler
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpEvents(ByVal o As ComboBox)
            AddHandler o.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedIndexChanged(s, e)
            AddHandler o.KeyPress, Sub(s, e) RaiseEvent KeyPress(s, e)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)

        Public Event CheckedChanged As EventHandler
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpEvents(ByVal o As RadioButton)
            AddHandler o.CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(s, e)
            AddHandler o.KeyPress, Sub(s, e) RaiseEvent KeyPress(s, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)

        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event KeyUp As KeyEventHandler
        Public Event MouseDown As MouseEventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpEvents(ByVal o As TextBox)
            AddHandler o.Enter, Sub(s, e) RaiseEvent Enter(s, e)
            AddHandler o.Leave, Sub(s, e) RaiseEvent Leave(s, e)
            AddHandler o.KeyPress, Sub(s, e) RaiseEvent KeyPress(s, e)
            AddHandler o.KeyUp, Sub(s, e) RaiseEvent KeyUp(s, e)
            AddHandler o.MouseDown, Sub(s, e) RaiseEvent MouseDown(s, e)
        End Sub
    End Class

    Public Class ToolStripMenuItemArray
        Inherits BaseControlArray(Of ToolStripMenuItem)

        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpEvents(ByVal o As ToolStripMenuItem)
            AddHandler o.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

End Namespace
