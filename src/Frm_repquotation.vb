' Declares the controls and state of a report form. The form filters by a date range, three code
' boxes with lookup buttons, a set of radio buttons and four combo boxes, and has a tool strip for
' printing, designing, clearing and closing. The constructor builds the controls, and the fields
' hold string flags and message texts for the rest of the form's code. Dispose releases the
' component container before the base form cleans up.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repquotation
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are WithEvents so that event handlers in the partial class can attach with
    ''' Handles clauses. They stay Nothing until InitializeComponent runs.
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
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DevExpress DateEdit controls, unlike plain text boxes, hold the start and end of the date
    ''' range as date values rather than free text.
    ''' </summary>
    Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelDes As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons that share the same parent container are mutually exclusive, so checking one
    ''' unchecks the others in that container.
    ''' </summary>
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPresalestatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboSaletype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPaystatus As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtCode3 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeek3 As System.Windows.Forms.Button
    Friend WithEvents TxtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeek2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' These flags are strings meant to be compared with "Y" or "N" rather than Booleans, so a
    ''' comparison with one of those letters treats any other value as a mismatch. All three
    ''' permission flags start as "Y".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    Dim mFormtext As String = ""

    ''' <summary>
    ''' Starts as "N", unlike the permission flags above.
    ''' </summary>
    Dim mChkrundoc As String = "N"

    Private mChkLoop As Boolean = False

    ''' <summary>
    ''' The text ends with a space, so anything appended to it stays separated from the prefix.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field above is
    ''' Nothing and touching one would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Both conditions are checked for two reasons. Disposing is False when the call comes from
        ' a finalizer, where other managed objects must not be touched. Components is Nothing when
        ' the designer added nothing that needs a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whichever branch was taken, so the form's handle and child controls
        ' are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
