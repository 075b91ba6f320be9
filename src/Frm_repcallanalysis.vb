' Declares a Windows Forms window: its control fields, its cleanup on close, and a set of text and
' flag fields used elsewhere in the class. The constructor builds the controls through
' InitializeComponent. Dispose releases the component container. The string fields hold
' Thai-language captions and messages. Three "Y" flags default to allowing opening, printing and
' design.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports Stimulsoft.Report
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Management
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repcallanalysis
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, where disposing is True, and only
        ' if the container was created. On a finalizer pass, where disposing is False, these
        ' managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the form's own window handle and child controls are still
        ' released when the container is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the fields WithEvents lets Handles clauses elsewhere in the class bind to their
    ''' events. Assigning a new control to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BtnSeek1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two date editors form a start-and-end pair. The mDatebegin and mDateend captions below
    ''' match them by meaning.
    ''' </summary>
    Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelDes As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtYears As System.Windows.Forms.TextBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' InitializeComponent must run before any control field is read, or those fields are still
    ''' Nothing. Field initializers below run before this body.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' All three permission flags default to "Y", so each action starts out allowed until other
    ''' code changes the value.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Starts empty, so any caption built from it stays blank until it is assigned.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Ends with a space, so text joined after it reads as a continuation of the same message.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัสกลุ่มลูกค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mDatebegin As String = "ตั้งแต่วันที่"
    Dim mDateend As String = "ถึงวันที่"
    Dim mSector As String = "รหัสชนิดข้อมูล"
    Dim mContact As String = "รหัสการติดต่อ"
    Dim mMedia As String = "รหัสสื่อ"
    Dim mProblem As String = "รหัสปัญหา"
    Dim mYearmsg As String = "ประจำปี"
    Dim mRank As String = "( 10 อันดับ)"
    Dim mSubject As String = "เรื่องที่ติดต่อ "
End Class
