' Declares a Windows Forms window built from DevExpress grids and standard controls for editing a
' note document, along with the form's per-instance settings and prompt texts. A toolbar holds
' save, delete, print, clear, design and exit buttons. Three tab pages hold the note header with
' its detail-item grid, a grid of person codes and names, and a grid of attached file entries with
' path editors. The permission flags, processing switches and Thai message strings are plain
' fields, initialised when the form is constructed.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_note
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form release its handle and child controls even if disposing
        ' the component container throws.
        Try
            ' disposing is False when called from a finalizer, and then the managed components
            ' must not be touched, so only an explicit Dispose frees them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each control lets handlers in this partial class attach with Handles clauses
    ''' instead of AddHandler calls.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents BtmAdj As System.Windows.Forms.Button
    Friend WithEvents TxtNotesubject As System.Windows.Forms.TextBox
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' GridControlDetail shows its data through GridViewDetail; Noteitem and Notedes are that
    ''' view's columns, with repository editors such as RepositoryItemButtonEdit7 supplying in-cell
    ''' editing.
    ''' </summary>
    Friend WithEvents GridControlDetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Noteitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Notedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BtnDeleteitemperson As System.Windows.Forms.Button
    Friend WithEvents BtnAdditemperson As System.Windows.Forms.Button
    ''' <summary>
    ''' GridControlPolicy and GridViewPolicy pair the same way, holding the Personcode and
    ''' Personname columns on the second tab.
    ''' </summary>
    Friend WithEvents GridControlPolicy As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPolicy As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Personcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Personname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BtnAdjitemfile As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteitemfile As System.Windows.Forms.Button
    Friend WithEvents BtnAdditemfile As System.Windows.Forms.Button
    ''' <summary>
    ''' On the third tab, BtnfileSeek and BtnShowFile are repository button editors that grid cells
    ''' can use.
    ''' </summary>
    Friend WithEvents GridControlFile As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewFile As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Notefileitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Notefiledes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Notefilepath As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnfileSeek As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnShowFile As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ComboPolicylevel As System.Windows.Forms.ComboBox
    Friend WithEvents ComboNoteactive As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Each permission flag holds "Y" or "N" and starts as "Y", so every action is allowed until
    ''' the form's code changes the value.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' mFormtext starts empty, so nothing here sets a window title.
    ''' </summary>
    Dim mFormtext As String = ""

    ''' <summary>
    ''' mChkrundoc uses the same "Y"/"N" convention but starts at "N", unlike the permission flags
    ''' above.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    ''' <summary>
    ''' These two switches start True and are ordinary per-form fields, so each open window keeps
    ''' its own values.
    ''' </summary>
    Dim mChkLoop As Boolean = True
    Dim mChkPolicy As Boolean = True

    ''' <summary>
    ''' mErrorMsg ends with a trailing space, so text joined after it stays separated; the other
    ''' prompts are complete sentences.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนนเลขที่เอกสารโปรดตรวจสอบ ! "

    ''' <summary>
    ''' The numbered warnings are kept as separate fields so each validation case can show its own
    ''' text.
    ''' </summary>
    Dim mWarningMsg1 As String = "โปรดตรวจสอบการป้อนรายละเอียดโน๊ต ! "
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรหัสผู้ที่สามารถดูข้อมูลได้ โปรดตรวจสอบ ! "
    Dim mWarningMsg3 As String = "ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน ! "
    Dim mWarningMsg4 As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
