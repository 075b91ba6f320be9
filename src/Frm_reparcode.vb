' Declares the designer-managed half of a Windows Forms report-filter form: a toolbar, a begin/end
' code range with seek buttons, a group of radio buttons, three combo boxes, a tab page and a
' picture box. Alongside the controls it holds string permission flags and Thai message and
' caption texts as per-instance defaults. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the other half of this partial class bind directly to
    ''' these toolbar buttons.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The begin-code label, text box and seek button form a set that the end-code set below
    ''' mirrors, so together they give a code range.
    ''' </summary>
    Friend WithEvents BtnSeekBegin As System.Windows.Forms.Button
    Friend WithEvents TxtCodebegin As System.Windows.Forms.TextBox
    Friend WithEvents LabelBegin As System.Windows.Forms.Label
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Nineteen radio buttons, numbered one to nineteen, are declared here in descending order;
    ''' their order in this list is not their order on screen.
    ''' </summary>
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents LabelEnd As System.Windows.Forms.Label
    Friend WithEvents TxtCodeend As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekEnd As System.Windows.Forms.Button
    ''' <summary>
    ''' Three combo boxes, one each for customer type, province and month.
    ''' </summary>
    Friend WithEvents ComboArtype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArprovince As System.Windows.Forms.ComboBox
    Friend WithEvents ComboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The permission flags are strings defaulting to "Y", not Booleans, so any check must compare
    ''' against that exact text.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' The form caption text starts empty for each new instance.
    ''' </summary>
    Dim mFormtext As String = ""

    ''' <summary>
    ''' The error prefix ends with a space so a reason can be joined straight onto it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Thai captions for the range and filter choices, kept in fields rather than set on the
    ''' controls.
    ''' </summary>
    Private mBegin As String = "ตั้งแต่รหัส"
    Private mEnd As String = "ถึงรหัส"
    Private mArtype As String = "ประเภทลูกค้า"
    Private mArlevel As String = "ระดับลูกค้า"
    Private mProvince As String = "จังหวัด"
    Private mArgroup As String = "กลุ่มลูกค้า"
    Private mBusiness As String = "ลักษณะธุรกิจ"
    Private mDatatype As String = "ชนิดข้อมูล"
    Private mLike As String = "สิ่งที่ชอบ"
    Private mUnlike As String = "สิ่งที่ไม่ชอบ"

    Private mMonth As String = "ประจำเดือน"
    Private mSex As String = "เพศ"
    Private mMarry As String = "สถานะภาพการสมรส"
    Private mEducation As String = "ระดับการศึกษา"
    Private mIncome As String = "รายได้ต่อเดือน"
    Private mNationnality As String = "สัญชาติ"
    Private mOrigin As String = "เชื้อชาติ"
    Private mRelegation As String = "ศาสนา"
    Private mOccupation As String = "อาชีพ"
    Private mHobby As String = "งานอดิเรก"

    ''' <summary>
    ''' InitializeComponent must run before any other code touches the controls, because it is what
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container exists only when the designer added components to it, so it is disposed
        ' only when present and only on an explicit dispose.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed on both the explicit and the finalizer path.
        MyBase.Dispose(disposing)
    End Sub

End Class
