' Frm_reptask is a Windows Forms form whose constructor builds its controls through
' InitializeComponent and whose Dispose override releases the designer's component container
' before the base form cleans up. The controls declared here include a tool strip with exit,
' design, clear and print buttons, a tab page, a group of radio buttons, two DevExpress date
' editors and several combo boxes. Below the designer region sit per-form settings, which are
' "Y"/"N" string flags and a Boolean, along with preset message texts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_reptask
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base Form constructor runs before InitializeComponent, so the form exists before the
		' controls are created and attached to it.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call, so the component container is
		' released only then and not during finalization.
		If Disposing Then
			' components stays Nothing when the designer added no container-owned components, so
			' this guard avoids a null call.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs whatever the value of Disposing, so the form's own resources are
		' always released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
	Friend WithEvents BtnSeek1 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
	Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
	''' <summary>
	''' Txtdaybegin and Txtdayend are DevExpress DateEdit editors rather than standard WinForms
	''' controls, so their date handling comes from that library.
	''' </summary>
	Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
	Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
	Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
	Friend WithEvents ComboTaskstatus As System.Windows.Forms.ComboBox
	Friend WithEvents LabelDes As System.Windows.Forms.Label
	Friend WithEvents ComboArprovince As System.Windows.Forms.ComboBox
	Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
	Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
	Friend WithEvents ComboTaskdepartment As System.Windows.Forms.ComboBox
	Friend WithEvents ComboUrgent As System.Windows.Forms.ComboBox
	Friend WithEvents TabControl As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
#End Region
	''' <summary>
	''' These flags hold the strings "Y" or "N" instead of Booleans, so any test on them must
	''' compare against exactly those strings.
	''' </summary>
	Dim mCanopen As String = "Y"
	Dim mCanprint As String = "Y"
	Dim mCandesign As String = "Y"
	Dim mFormtext As String = ""
	Dim mChkrundoc As String = "N"
	Dim mChkLoop As Boolean = False
	''' <summary>
	''' mErrorMsg ends with a space, so text joined after it stays separated from it.
	''' </summary>
	Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
	Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
	Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
	Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
	Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
End Class
