' Partial Windows Forms class for a service card screen that declares its controls: contract begin
' and end date editors, DevExpress grid columns and in-place editors, a comments box and a status
' checkbox. It also holds per-form permission flags, message texts and state fields. The
' constructor builds the controls through InitializeComponent, and Dispose releases the component
' container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, not on the
            ' finalizer path; the Nothing check covers a form whose container was never created.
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
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents LbDayendcontract As System.Windows.Forms.Label
    Friend WithEvents TxtDayendcontract As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbDaybegincontract As System.Windows.Forms.Label
    Friend WithEvents TxtDaybegincontract As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' Repository items are in-place editors that grid columns use for editing cells rather than
    ''' standalone controls.
    ''' </summary>
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Dayservice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Description As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Servicemoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Personcodeservice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Personnameservice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Status As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents LbComments As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RpPersoncodeservice As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ChkStatus As System.Windows.Forms.CheckBox
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents LbPersonname As System.Windows.Forms.Label

    ''' <summary>
    ''' Permission flags are "Y"/"N" strings that all start as "Y", so every action is allowed until
    ''' something sets a flag otherwise.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Thai user-facing texts; mErrorMsg ends with a space so a reason can be appended directly
    ''' after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mNotDocnoMsg As String = "ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"
    Dim mNotStatusMsg As String = " ไม่มีการป้อนสถานะการติดตาม โปรดตรวจสอบ !."
    Dim mNotRemoteMsg As String = "ไม่มีการป้อนสถานะการ Remote  โปรดตรวจสอบ !"
    Dim mNotPolicyaddMsg As String = "ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Dim mNotPolicyeditMsg As String = "ไม่สามารถแก้ไขข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Dim mNotPolicydelMsg As String = "ไม่สามารถลบข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Dim mNotPolicyprintMsg As String = "ไม่สามารถพิมพ์ข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !."
    Dim mNotOpenMsg As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"
    Dim mNotnameMsg As String = "ไม่สามารถบันทึกงานได้เนื่องจากไม่มีการป้อนชื่อ โปรดตรวจสอบ !"
    Dim mNotnamepresentMsg As String = "ไม่สามารถบันทึกใบเสนอราคาได้เนื่องจากไม่มีการป้อนชื่อ โปรดตรวจสอบ !"
    Dim mNotcontactMsg As String = "ไม่สามารถบันทึกการติดตามได้เนื่องจากไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"
    ''' <summary>
    ''' Unlike the permission flags, mChkrundoc starts as "N", while mChkLoop and mChkPolicy start
    ''' True.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = True
    Dim mChkPolicy As Boolean = True
    ''' <summary>
    ''' With no initializer, mIDs starts at 0.
    ''' </summary>
    Dim mIDs As Integer

    ''' <summary>
    ''' InitializeComponent must run here before any code touches the declared controls, which are
    ''' Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
