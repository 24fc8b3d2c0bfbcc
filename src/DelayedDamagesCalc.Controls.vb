' Declares the form's control fields, a two-slot grid array and a completion flag, and builds and
' tears down the form. The constructor switches the current thread to a customized Japanese
' culture and only then creates the controls, so the change outlasts the form and applies to
' everything else running on that thread. The dispose override releases the component container,
' when there is one, before handing off to the base form.
Partial Friend Class DelayedDamagesCalc
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' A class-level Dim is private to the form; the flag starts False for every new instance.
	''' </summary>
	Dim bFinished As Boolean = False
	
	''' <summary>
	''' The upper bound 1 gives indices 0 and 1, so the array holds two grids; both slots start as
	''' Nothing and must be assigned before any grid member is used.
	''' </summary>
	Dim grd(1) As C1.Win.C1FlexGrid.C1FlexGrid

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		' Amounts are written as "\" & number and read back with CDbl, and dates are turned to text
		' with CStr and read as yyyy/MM/dd: both hold under the Japanese culture with "\" as its
		' currency symbol.
		Dim culture As New System.Globalization.CultureInfo("ja-JP")
		' The culture comes straight from its constructor, so its NumberFormat is writable; one
		' taken from CultureInfo.GetCultureInfo is read-only and would throw on this assignment.
		culture.NumberFormat.CurrencySymbol = "\"
		' Only CurrentCulture changes, so number and date formatting and parsing follow the new
		' culture while resource lookup through CurrentUICulture stays as it was.
		System.Threading.Thread.CurrentThread.CurrentCulture = culture
		InitializeComponent()
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False when the call comes from the finalizer, where other managed objects
		' may already be gone, so only the base call runs then.
		If Disposing Then
			' The check skips the container when it was never created, avoiding a null reference
			' during teardown.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs on both paths, so the base form always releases its own window handle and child
		' controls, whether or not the container was disposed.
		MyBase.Dispose(Disposing)
	End Sub
	''' <summary>
	''' WithEvents lets methods with Handles clauses bind to these fields; assigning a new control
	''' to a field moves those handlers onto it.
	''' </summary>
	Public WithEvents _opnBtn1_5 As System.Windows.Forms.RadioButton
	Public WithEvents _opnBtn1_4 As System.Windows.Forms.RadioButton
	Public WithEvents _opnBtn1_3 As System.Windows.Forms.RadioButton
	Public WithEvents _txt_28 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_32 As System.Windows.Forms.Label
	Public WithEvents _lbl_31 As System.Windows.Forms.Label
	Public WithEvents _fra_4 As System.Windows.Forms.GroupBox
	Public WithEvents _opnBtn1_2 As System.Windows.Forms.RadioButton
	Public WithEvents _opnBtn1_1 As System.Windows.Forms.RadioButton
	Public WithEvents _opnBtn1_0 As System.Windows.Forms.RadioButton
	Public WithEvents _txt_27 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_29 As System.Windows.Forms.Label
	Public WithEvents _lbl_30 As System.Windows.Forms.Label
	Public WithEvents _fra_3 As System.Windows.Forms.GroupBox
	Public WithEvents _txt_25 As System.Windows.Forms.TextBox
	Public WithEvents _txt_26 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_27 As System.Windows.Forms.Label
	Public WithEvents _lbl_28 As System.Windows.Forms.Label
	Public WithEvents _fra_2 As System.Windows.Forms.GroupBox
	Public WithEvents _cmdLineBtn_3 As System.Windows.Forms.Button
	Public WithEvents _cbo_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cbo_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cbo_0 As System.Windows.Forms.ComboBox
	Public WithEvents _txt_8 As System.Windows.Forms.TextBox
	Public WithEvents _txt_11 As System.Windows.Forms.TextBox
	Public WithEvents _txt_10 As System.Windows.Forms.TextBox
	Public WithEvents _txt_9 As System.Windows.Forms.TextBox
	Public WithEvents _txt_4 As System.Windows.Forms.TextBox
	Public WithEvents _txt_7 As System.Windows.Forms.TextBox
	Public WithEvents _txt_6 As System.Windows.Forms.TextBox
	Public WithEvents _txt_5 As System.Windows.Forms.TextBox
	Public WithEvents _txt_0 As System.Windows.Forms.TextBox
	Public WithEvents _txt_3 As System.Windows.Forms.TextBox
	Public WithEvents _txt_2 As System.Windows.Forms.TextBox
	Public WithEvents _txt_1 As System.Windows.Forms.TextBox
	Public WithEvents _cmdLineBtn_1 As System.Windows.Forms.Button
	Public WithEvents _cmdLineBtn_0 As System.Windows.Forms.Button
	Public WithEvents _lbl_cnt_0 As System.Windows.Forms.Label
	Public WithEvents _lbl_10 As System.Windows.Forms.Label
	Public WithEvents _lbl_0 As System.Windows.Forms.Label
	Public WithEvents _lbl_11 As System.Windows.Forms.Label
	Public WithEvents _lbl_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_5 As System.Windows.Forms.Label
	Public WithEvents _lbl_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_6 As System.Windows.Forms.Label
	Public WithEvents _lbl_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_7 As System.Windows.Forms.Label
	Public WithEvents _lbl_8 As System.Windows.Forms.Label
	Public WithEvents _lbl_12 As System.Windows.Forms.Label
	Public WithEvents _lbl_9 As System.Windows.Forms.Label
	Public WithEvents _fra_0 As System.Windows.Forms.GroupBox
	Public WithEvents _stb_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents _cbo_5 As System.Windows.Forms.ComboBox
	Public WithEvents _txt_21 As System.Windows.Forms.TextBox
	Public WithEvents _txt_24 As System.Windows.Forms.TextBox
	Public WithEvents _txt_23 As System.Windows.Forms.TextBox
	Public WithEvents _txt_22 As System.Windows.Forms.TextBox
	Public WithEvents _cbo_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cbo_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmdLineBtn_2 As System.Windows.Forms.Button
	Public WithEvents _txt_20 As System.Windows.Forms.TextBox
	Public WithEvents _txt_17 As System.Windows.Forms.TextBox
	Public WithEvents _txt_18 As System.Windows.Forms.TextBox
	Public WithEvents _txt_19 As System.Windows.Forms.TextBox
	Public WithEvents _txt_16 As System.Windows.Forms.TextBox
	Public WithEvents _txt_15 As System.Windows.Forms.TextBox
	Public WithEvents _txt_14 As System.Windows.Forms.TextBox
	Public WithEvents _txt_13 As System.Windows.Forms.TextBox
	Public WithEvents _txt_12 As System.Windows.Forms.TextBox
	Public WithEvents lbl_zan As System.Windows.Forms.Label
	Public WithEvents _lbl_21 As System.Windows.Forms.Label
	Public WithEvents _lbl_23 As System.Windows.Forms.Label
	Public WithEvents _lbl_24 As System.Windows.Forms.Label
	Public WithEvents _lbl_22 As System.Windows.Forms.Label
	Public WithEvents _lbl_18 As System.Windows.Forms.Label
	Public WithEvents _lbl_26 As System.Windows.Forms.Label
	Public WithEvents _lbl_25 As System.Windows.Forms.Label
	Public WithEvents _lbl_20 As System.Windows.Forms.Label
End Class
