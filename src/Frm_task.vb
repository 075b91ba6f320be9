' Holds the designer-managed part of a Windows Forms dialog for a task record. The record has a
' code, subject, description, department, status, reference document, dates and completion
' percent, plus a contact's name, address, phone, mail and web fields. Controls are declared as
' Friend WithEvents fields, so event handlers can attach with Handles clauses and other code in
' the assembly can read them. The class also holds per-form permission flags, message texts and
' check flags that the rest of the form shares as state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_task
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and lays out every control, so each control field stays Nothing
    ''' until this call returns, and no control may be touched before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws, so the form's own resources are still released.
        Try
            ' Components are disposed only on an explicit Dispose (disposing = True) and when a
            ' container exists; a form with no non-visual components leaves components as Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtArcontacttitle As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtArcontactname As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekArlevel As System.Windows.Forms.Button
    Friend WithEvents TxtTaskcode As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtTaskdes As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtArweb As System.Windows.Forms.TextBox
    Friend WithEvents ComboTaskdepartment As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArprovince As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents ComboRefdoctype As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both dates use DevExpress DateEdit editors rather than plain text boxes, so their values
    ''' come back as dates instead of free text.
    ''' </summary>
    Friend WithEvents TxtDateline As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtDateupdate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BtnSeekRefdoc As System.Windows.Forms.Button
    Friend WithEvents TxtRefdoc As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtTasksubject As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboTaskstatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DevExpress CalcEdit holds the completion percent as a numeric value.
    ''' </summary>
    Friend WithEvents TxtPercentcomplete As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents BtnLink As System.Windows.Forms.Button
    Friend WithEvents BtnSeekArcontact As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents BtnSendmail As System.Windows.Forms.Button

#Region "Local Variable"
    ''' <summary>
    ''' Permission flags are strings holding "Y" instead of Booleans, so any check on them has to
    ''' compare text, and every one starts out as granted.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    ''' <summary>
    ''' The form caption text starts empty.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' These Thai message texts are the prompts, warnings and permission refusals shown to the
    ''' user; mErrorMsg ends with a space so that a cause can be appended to it.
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
    ''' <summary>
    ''' mChkrundoc is a "Y"/"N"-style string flag that starts as "N", unlike the two Boolean flags
    ''' below.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    ''' <summary>
    ''' Both Boolean check flags start as True when the form is constructed.
    ''' </summary>
    Dim mChkLoop As Boolean = True
    Dim mChkPolicy As Boolean = True
#End Region

End Class
