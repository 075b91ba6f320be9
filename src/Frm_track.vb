' Holds the designer-side state of a Windows Forms window: WithEvents control fields, DevExpress
' grid columns with their repository editors, per-form permission flags and Thai message texts.
' The constructor runs InitializeComponent before any control field is used. Dispose releases the
' components container and then always hands off to the base form.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_track
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; reassigning a field moves its
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents BtnSeekTrackcode As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtQuotationdoc As System.Windows.Forms.TextBox
    Friend WithEvents TxtTrackcode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Numeric fields use DevExpress CalcEdit rather than TextBox, so they hold a number instead of
    ''' free text.
    ''' </summary>
    Friend WithEvents TxtOpportunities As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboTrackstatus As System.Windows.Forms.ComboBox
    Friend WithEvents TxtOppvalue As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtComments1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtComments2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each grid column is paired with a repository item further down, which supplies the in-cell
    ''' editor for dates and times.
    ''' </summary>
    Friend WithEvents Trackday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpTrackday As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Tracktime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Nextday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpNextday As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RpTracktime As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents TxtLastday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl As System.Windows.Forms.TabControl

    'Form Require - ชื่อตัวแปรราย Form 
    Private mCanopen As String = "Y"
    ''' <summary>
    ''' Permission flags are "Y"/"N" strings, not Booleans, so checks must compare text, and every
    ''' one starts as "Y".
    ''' </summary>
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Message texts are instance fields rather than constants, so they can be replaced per form at
    ''' run time.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mNotDocnoMsg As String = "ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"
    Private mNotDetailMsg As String = "ไม่มีการป้อนรายละเอียดการติดตาม โปรดตรวจสอบ ! "
    Private mNotContactMsg As String = "ไม่มีการป้อนสรุปผลการติดตาม โปรดตรวจสอบ ! "
    Private mNotValueMsg As String = "ไม่มีการป้อนมูลค่า โปรดตรวจสอบ ! "
    Private mNotOpenMsg As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"

    Private mDatacontact As String = "ข้อมูลนี้ถูกนำไปติดตามแล้ว โปรดตรวจสอบ !"
    ''' <summary>
    ''' Starts as "N", unlike the permission flags above.
    ''' </summary>
    Private mChkrundoc As String = "N"
    ''' <summary>
    ''' The only Boolean flag here; it starts as True.
    ''' </summary>
    Private mChkLoop As Boolean = True

    ''' <summary>
    ''' Controls stay Nothing until InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures MyBase.Dispose runs even if disposing the container throws.
        Try
            ' The container is Nothing when no components were ever added, and it is only released
            ' on an explicit dispose, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
