' Declares the controls and shared state of a Windows Forms form. The form has a
' save/delete/print/clear/design/exit toolbar, code and description boxes, begin/end range boxes
' with seek buttons, a DevExpress detail grid with add/remove buttons, and filter combos. The
' constructor builds the controls before any handler can use these fields. Dispose frees the
' component container and then the base form.
Imports System.Windows
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_directmail
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to these controls, and reassigning a
    ''' field moves those handlers to the new control.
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
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDirectmaildes As System.Windows.Forms.TextBox
    Friend WithEvents TxtDirectmailcode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' GridViewDetail is the view that displays the grid's rows; Arcode, Artitle and Arname are its
    ''' columns.
    ''' </summary>
    Friend WithEvents GridControlDetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Arcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Artitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekend As System.Windows.Forms.Button
    Friend WithEvents TxtEnd As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekbegin As System.Windows.Forms.Button
    Friend WithEvents TxtBegin As System.Windows.Forms.TextBox
    Friend WithEvents Arname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckProvince As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A button-edit repository item is an in-cell grid editor that shows a button inside the cell.
    ''' </summary>
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnSeekArcode As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboArmailprovince As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCondition As System.Windows.Forms.Label

    ''' <summary>
    ''' The access flags are held as "Y"/"N" strings and all start at "Y", so every action is
    ''' allowed until something sets a flag otherwise.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Unlike the access flags, this string flag starts at "N".
    ''' </summary>
    Private mChkrundoc As String = "N" 'สถานะรัน AotuCodding
    ''' <summary>
    ''' Both Boolean switches start True.
    ''' </summary>
    Private mChkLoop As Boolean = True 'สถานะวน Loop
    Private mChkPolicy As Boolean = True 'สถานะการปัดเศษ

    ''' <summary>
    ''' Each message string ends with a space or punctuation, so any text appended after it stays
    ''' visually separated.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก " 'ข้อความแจ้งผลการทำงาน
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? " 'ข้อความยืนยันการบันทึก
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? " 'ข้อความยืนยันการแก้ไข
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? " 'ข้อความยืนยันการลบ
    Private mWarningMsg As String = "ไม่มีการป้อนนเลขที่เอกสารโปรดตรวจสอบ ! "
    Private mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !" 'ข้อความแจ้งไม่พบข้อมูล
    Private mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !" 'ข้อความแจ้งข้อมูลซ้ำ

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents fields point at real controls before
    ''' any event handler touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Dispose still runs if disposing the container throws.
        Try
            ' The container is Nothing when no components were added. When disposing is False the
            ' call comes from the finalizer, where other managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form releases its window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
