' A Windows Forms form that keeps per-action permission flags, fixed Thai user messages and status
' labels as private fields, and releases its component container when disposed.
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private mCanopen As String = "Y"
    ''' <summary>
    ''' Each permission flag is a string that starts as "Y", so every action counts as permitted
    ''' until something assigns another value.
    ''' </summary>
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""

    ''' <summary>
    ''' This text ends with "because" and a trailing space, so a reason can follow it directly.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "

    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private mNotDocnoMsg As String = "ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"

    Private mNotPolicyMsg As String = "ไม่มีการป้อนรหัสผู้ที่สามารถดูข้อมูลได้ โปรดตรวจสอบ ! "
    Private mNotPolicyeditMsg As String = "ไม่สามารถแก้ไขข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Private mNotPolicydelMsg As String = "ไม่สามารถลบข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Private mNotPolicyprintMsg As String = "ไม่สามารถพิมพ์ข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !."

    Private mNotOpenMsg As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"
    Private mNotNamecontactMsg As String = " ไม่มีการป้อนชื่อผู้ติดต่อโปรดตรวจสอบ "

    Private mDupeditMsg As String = "ข้อมูลซ้ำต้องการแก้ไขข้อมูลนี้หรือไม่ ?"

    ''' <summary>
    ''' Status labels are shown to users in Thai as plain text.
    ''' </summary>
    Private mNostart As String = "ยังไม่เริ่ม"
    Private mDoing As String = "กำลังทำ"
    Private mWait As String = "รอ"
    Private mSuccess As String = "งานเสร็จ"
    Private mCancel As String = "ยกเลิก"
    Private mBid As String = "เสนอราคา"
    Private mPending As String = "รออนุมัติ"
    Private mApproval As String = "อนุมัติ"
    Private mNotApproval As String = "ไม่อนุมัติ"
    Private mFullyPaid As String = "ชำระครบ"
    Private mUnfunded As String = "ยังไม่ชำระ"
    Private mSomePaid As String = "ชำระบางส่วน"

    Private mChkLoop As Boolean = True
    Private mChkrundoc As String = "N"

    ''' <summary>
    ''' InitializeComponent must run first so that the controls exist before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form still disposes even if releasing the
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose call, and only when the
            ' container was actually created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
