' Declares the controls and starting state of a Windows Forms report screen that imports the MySQL
' client. The screen has a toolbar with print, clear, design and exit buttons, two date pickers,
' two numeric calculator fields, several text boxes, lookup buttons, a group of radio buttons and
' a tab page with labels and a picture. The fields hold permission flags, message texts and four
' status captions for other members to read. The constructor builds the controls, and Dispose
' releases the designer's component container.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repsaleanalysis
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bound with Handles clauses follow these fields, so assigning a new
    ''' control to a field moves the handlers to that control.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BtnSeek1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' DevExpress DateEdit controls hold the selected date in EditValue, which can be Nothing when
    ''' the field is empty, so readers must check it before converting.
    ''' </summary>
    Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelDes As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons inside the same parent container are mutually exclusive, so checking one clears
    ''' the others in that container.
    ''' </summary>
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtYears As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnSeek2 As System.Windows.Forms.Button
    Friend WithEvents TxtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' DevExpress CalcEdit controls return a Decimal from their Value property and also offer a
    ''' drop-down calculator.
    ''' </summary>
    Friend WithEvents TxtEndsale As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtBeginsale As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' These flags are the strings "Y" or "N" rather than Booleans, and all three start at "Y".
    ''' </summary>
    Private mCanopen As String = "Y"            '// ตัวแปรบอกว่าผู้ใช้กลุ่มนี้สามารถเปิดหน้านี้ได้หรือไม่
    Private mCanprint As String = "Y"           '// ตัวแปรบอกว่าผู้ใช้กลุ่มนี้สามารถสั่งพิมพ์ใน Grid ของหน้านี้ได้หรือไม่
    Private mCandesign As String = "Y"          '// ตัวแปรบอกว่าผู้ใช้กลุ่มนี้สามารถออกแบบรายงานของหน้านี้ได้หรือไม่

    Private mFormtext As String = ""            '// ตัวแปรบอกชื่อฟอร์ม
    Private mChkrundoc As String = "N"          '// ตัวแปรบอกว่ามีการรันเลขที่เอกสารเป็น auto หรือไม่

    Private mChkLoop As Boolean = False

    ''' <summary>
    ''' mErrorMsg ends with a space so that a reason can be appended directly after it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' These four captions are plain fields rather than constants, so any code in the class can
    ''' read or replace them.
    ''' </summary>
    Private Status1 As String = "เสนอราคา"
    Private Status2 As String = "รออนุมัติ"
    Private Status3 As String = "อนุมัติ "
    Private Status4 As String = "ไม่อนุมัติ"

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every WithEvents control field is
    ''' Nothing and any access to one would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is only disposed on an explicit Dispose call and only when it exists. The
        ' base call still runs in every case, so the form's window handle and child controls are
        ' released.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
