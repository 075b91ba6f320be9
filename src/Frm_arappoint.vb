' Declares the designer half of a Windows Forms form: the disposal override, the control fields,
' and a set of per-instance flags and message texts. The constructor only calls
' InitializeComponent. Disposal releases the component container before handing off to the base
' Form. The flag and message fields start at fixed defaults on every new instance.
Imports Microsoft.VisualBasic.FileIO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arappoint
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws,
        ' so the form's own resources are still released.
        Try
            ' When disposing is False (the finalizer path), managed components are left alone. The
            ' Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form then releases its window handle and child controls. It receives the
            ' same disposing value.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses. Assigning a new
    ''' object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents BtnArcode As System.Windows.Forms.Button
    Friend WithEvents TxtAraddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAraddr1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtArcode As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents TxtArfax As System.Windows.Forms.TextBox
    Friend WithEvents TxtArpostcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtArmobile As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtel As System.Windows.Forms.TextBox
    Friend WithEvents TxtArmail As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtArsectordes As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekArsector As System.Windows.Forms.Button
    Friend WithEvents BtnSeekArlevel As System.Windows.Forms.Button
    Friend WithEvents TxtAppointcode As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtAppointdes As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtArweb As System.Windows.Forms.TextBox
    Friend WithEvents ComboAppointstatus As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArprovince As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents BtnLink As System.Windows.Forms.Button
    Friend WithEvents ComboAppointlevel As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboTimes As System.Windows.Forms.ComboBox
    Friend WithEvents BtnTask As System.Windows.Forms.Button
    Friend WithEvents BtnSeekArcontact As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtArcontactname As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtArcontacttitle As System.Windows.Forms.TextBox
    Friend WithEvents BtnSendmail As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' These permission-style flags are Strings rather than Booleans, and each starts as "Y". Any
    ''' test of them must therefore compare text, with matching case.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Starts empty. Nothing in this part assigns it a value.
    ''' </summary>
    Dim mFormtext As String = ""

    ''' <summary>
    ''' Message texts are instance fields with Thai literals, so each form instance holds its own
    ''' copy, and a change to one field affects only that instance.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mNotDocnoMsg As String = "ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"
    Dim mNotPolicyaddMsg As String = "ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Dim mNotPolicyeditMsg As String = "ไม่สามารถแก้ไขข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Dim mNotPolicydelMsg As String = "ไม่สามารถลบข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Dim mNotPolicyprintMsg As String = "ไม่สามารถพิมพ์ข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !."
    Dim mNotOpenMsg As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"
    Dim mNotnameMsg As String = "ไม่สามารถบันทึกงานได้เนื่องจากไม่มีการป้อนชื่อ โปรดตรวจสอบ !"
    Dim mNotnamepresentMsg As String = "ไม่สามารถบันทึกใบเสนอราคาได้เนื่องจากไม่มีการป้อนชื่อ โปรดตรวจสอบ !"
    Dim mNotcontactMsg As String = "ไม่สามารถบันทึกการติดตามได้เนื่องจากไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"

    ''' <summary>
    ''' Unlike the flags above, this String flag defaults to "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"

    ''' <summary>
    ''' These two Boolean flags both start as True on every new instance.
    ''' </summary>
    Dim mChkLoop As Boolean = True
    Dim mChkPolicy As Boolean = True

    ''' <summary>
    ''' The public parameterless constructor only builds the controls through InitializeComponent.
    ''' No flag or message field is changed here, so all of them keep the defaults above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
