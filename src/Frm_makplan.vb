' Windows Forms designer partial of a form with text boxes, DevExpress date and calculator editors
' and a combo box. The constructor builds these controls, and Dispose releases the designer's
' component container. The class also holds permission and check flags, a DataSet slot, and Thai
' prompt and warning texts.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_makplan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers such as the "Y" flags run before this body, so they are already set when
    ''' InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' Components are released only on explicit disposal, and components stays Nothing if
            ' the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtPlantaget2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPlantaget1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtPlanbudget As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtPlancomment As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a DevExpress repository item, an editor definition rather than a standalone control.
    ''' </summary>
    Friend WithEvents BtnMakplanfiledes As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ComboPolicylevel As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The flags are "Y"/"N" strings, not Booleans, and start as "Y", so every action starts out
    ''' permitted.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Unlike the permission flags, this flag defaults to "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = True
    Dim mChkPolicy As Boolean = True
    Dim myDs As DataSet

#Region "Message"
    ''' <summary>
    ''' mErrorMsg and mWarningMsg4 end in "because", so the reason text goes after them.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนนเลขที่เอกสารโปรดตรวจสอบ ! "
    Dim mWarningMsg1 As String = "โปรดตรวจสอบการป้อนรายละเอียดแผนการตลาด ! "
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรหัสผู้ที่สามารถดูข้อมูลได้ โปรดตรวจสอบ ! "
    Dim mWarningMsg3 As String = "ไม่สามารถเพิ่มข้อมูลนี้ได้ โปรดตรวจสอบสิทธิ์การใช้งาน ! "
    Dim mWarningMsg4 As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"
    Dim mNotFoundMsg As String = "ไม่พบช้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"
#End Region

End Class
