' Partial Windows Forms class that declares this form's controls: two DevExpress DateEdit boxes, a
' group box of nine radio buttons, text boxes, a tab page with a picture and labels, and a toolbar
' button. It also holds private Y/N string flags and Thai user messages. The constructor runs
' InitializeComponent, and Dispose releases the components container before the base form cleans
' up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repappointanalysis
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtYears As System.Windows.Forms.TextBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' Flags are kept as the text "Y" or "N" rather than Boolean; these three start as "Y", while
    ''' mChkrundoc starts as "N".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"

    Private mFormtext As String = ""
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = False

    '-----------ข้อความ-------------'
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' The Thai texts warn that no document number or no product item was entered, that data was
    ''' not found, or that it is duplicated, each asking the user to check; mErrorMsg above ends
    ''' with "because" and a space so a cause can follow it.
    ''' </summary>
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose (disposing is True), and only if the
        ' container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's disposal runs in every case, whatever the flag.
        MyBase.Dispose(disposing)
    End Sub
End Class
