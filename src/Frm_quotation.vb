' Declares a Windows Forms quotation window built with DevExpress editors and standard controls,
' with its layout and event wiring split across partial class declarations. Beside the controls it
' holds string permission flags that all default to "Y", a set of Thai user prompts for
' confirming, warning about and refusing data actions, and flags for document numbering, grid and
' policy handling. The constructor's only step is InitializeComponent, which sets up the controls.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_quotation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone; components stays Nothing if the designer never created the container.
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
    ''' Declaring controls WithEvents lets handler methods bind to their events through Handles
    ''' clauses, and Friend access lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents BtnSendmail As System.Windows.Forms.Button
    Friend WithEvents TxtArmail As System.Windows.Forms.TextBox
    Friend WithEvents TxtRemain As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtSalecode As System.Windows.Forms.TextBox
    Friend WithEvents TxtCondition2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtSaleteam As System.Windows.Forms.TextBox
    Friend WithEvents TxtSendday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtAraddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtArsectordes As System.Windows.Forms.TextBox
    Friend WithEvents ComboPolicylevel As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

#Region " Member Variable "

    '---------------------------------------------
    '-- Master Form Member Variable
    '--------------------------------------------- 
    Private mCanopen As String = "Y"
    ''' <summary>
    ''' Permissions are kept as "Y"/"N" strings rather than Booleans, and every action starts out
    ''' allowed until something sets it otherwise.
    ''' </summary>
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    '
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' The error prefix above and the open-failure message both end in a Thai word meaning
    ''' "because", so a reason is expected to be appended to them.
    ''' </summary>
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mNotDocnoMsg As String = "ไม่มีเลขที่เอกสาร โปรดตรวจสอบ !"
    Private mNotPolicyaddMsg As String = "ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Private mNotPolicyeditMsg As String = "ไม่สามารถแก้ไขข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Private mNotPolicydelMsg As String = "ไม่สามารถลบข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !"
    Private mNotPolicyprintMsg As String = "ไม่สามารถพิมพ์ข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน !."
    Private mNotOpenMsg As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"

    '---------------------------------------------
    '-- Run Document
    '---------------------------------------------
    Private mChkrundoc As String = "N"

    '---------------------------------------------
    '-- Grid Form Member Variable
    '---------------------------------------------
    Private mChkLoop As Boolean = True
    '---------------------------------------------
    '-- Policy Form Member Variable
    '---------------------------------------------
    Private mChkPolicy As Boolean = True
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, since every WithEvents control field is Nothing until it
    ''' has created the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
