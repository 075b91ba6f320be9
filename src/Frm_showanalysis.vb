' Declares a Windows form built from four tab pages holding DevExpress chart controls, two
' DevExpress grids with their columns and editors, numbered labels, a toolbar with print and exit
' buttons, and a PowerPacks PrintForm. The constructor creates the controls through
' InitializeComponent. Private fields hold permission flags, Thai message texts and status texts
' for the class to share. Dispose releases the components container first and then lets the base
' form dispose itself.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.DXErrorProvider
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control sits in a WithEvents field, so an event handler declared with Handles follows
    ''' whichever control is currently assigned to that field. The fields stay Nothing until
    ''' InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ChartQStatus As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChartQsale As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ChartQstcode As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartCallsector As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartCallstcode As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ChartCallyear As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartCallmedia As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' PrintForm can render a form's contents to a printer, a print preview or a file.
    ''' </summary>
    Friend WithEvents PrintForm As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ChartARSector As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ChartArsale As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelSum As System.Windows.Forms.Label
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Days As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Docno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalall As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GridControlLead As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewLead As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ChartLeadQuan As DevExpress.XtraCharts.ChartControl
    Friend WithEvents ChartLeadSale As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' The permission flags are strings rather than Booleans, and all three start as "Y". Any check
    ''' against them must compare with that exact string, case included.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"

    ''' <summary>
    ''' mErrorMsg and the three confirmation prompts end with a trailing space, so any text joined
    ''' after them stays separated.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "

    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' The five status texts are kept as fields so that every comparison or display in the class
    ''' uses the same spelling.
    ''' </summary>
    Private mBid As String = "เสนอราคา"
    Private mPending As String = "รออนุมัติ"
    Private mApproval As String = "อนุมัติ"
    Private mNotapproval As String = "ไม่อนุมัติ"
    Private mUnspecified As String = "ไม่ระบุ"

    ''' <summary>
    ''' InitializeComponent must run before anything else in the constructor, because code placed
    ''' ahead of it would find every control field still set to Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form dispose still runs even if disposing the
        ' container throws.
        Try
            ' The container is only touched when disposing is True, because on the finalizer path
            ' other managed objects may already be collected. The Nothing check covers a form
            ' where the container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
