' Declares the controls and starting state of a Windows form that shows log records. The form has
' a toolbar with exit, clear, delete, print and design buttons, and labelled date and combo inputs
' with a seek button. It also holds a DevExpress grid with columns for item, system event,
' reference document, day, time, event data, user, form name and comments. Controls are Friend
' WithEvents fields, so Handles clauses elsewhere in the partial class can attach to them.
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_programlog
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Apphoneext As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Systemevent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Refdoc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Days As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Times As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Eventdata As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LbStytemevent As System.Windows.Forms.Label
    Friend WithEvents LbEndday As System.Windows.Forms.Label
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ComboEventdata As System.Windows.Forms.ComboBox
    Friend WithEvents LbEventdata As System.Windows.Forms.Label
    Friend WithEvents Usercode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ComboSystemevent As System.Windows.Forms.ComboBox
    Friend WithEvents Formname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents Comments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Permission flags are the strings "Y" and "N", not Booleans, and each starts at "Y", so each
    ''' action is allowed until something sets its flag to "N".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Starts at "N", the opposite default to the permission flags above.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False   'สำหรับเช็ค Focus In
    ''' <summary>
    ''' User-facing message texts. mErrorMsg ends with a space, so a reason appended to it stays
    ''' separated.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it creates and wires the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, not on the finalizer path.
        ' The Nothing check covers a form whose designer never created a components container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the flag is, so the form's own handle and child controls are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
