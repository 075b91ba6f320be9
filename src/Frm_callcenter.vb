' Holds the call center form's state: action permission flags kept as "Y" strings, the Thai
' message texts shown to users, a few check flags and an integer ID, with a constructor that only
' builds the designer controls.
Partial Public Class Frm_callcenter
    ''' <summary>
    ''' Each permission flag starts as the string "Y" rather than a Boolean, so every action begins
    ''' permitted.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' This text ends with a space, so a reason appended after it stays separated.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mNotDocnoMsg As String = "ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"
    Private mNotStatusMsg As String = " ไม่มีการป้อนสถานะการติดตาม โปรดตรวจสอบ !."
    Private mNotRemoteMsg As String = "ไม่มีการป้อนสถานะการ Remote  โปรดตรวจสอบ !"

    Private mNotPolicyaddMsg As String = "ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Private mNotPolicyeditMsg As String = "ไม่สามารถแก้ไขข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Private mNotPolicydelMsg As String = "ไม่สามารถลบข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Private mNotPolicyprintMsg As String = "ไม่สามารถพิมพ์ข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !."
    Private mNotOpenMsg As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"

    Private mNotnameMsg As String = "ไม่สามารถบันทึกงานได้เนื่องจากไม่มีการป้อนชื่อ โปรดตรวจสอบ !"
    Private mNotnamepresentMsg As String = "ไม่สามารถบันทึกใบเสนอราคาได้เนื่องจากไม่มีการป้อนชื่อ โปรดตรวจสอบ !"
    Private mNotcontactMsg As String = "ไม่สามารถบันทึกการติดตามได้เนื่องจากไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"

    ''' <summary>
    ''' Unlike the Boolean check flags below, this one is a string and starts as "N".
    ''' </summary>
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = True
    Private mChkPolicy As Boolean = True
    ''' <summary>
    ''' With no initializer, this starts at 0.
    ''' </summary>
    Private mIDs As Integer

    ''' <summary>
    ''' InitializeComponent must run first so the form's controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
