' Partial Windows Form class that holds the designer-managed component container and its disposal,
' the picture, tooltip and print-form controls, string permission flags, and fixed Thai message
' texts; construction only runs the designer initialisation.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient.MySqlConnection
Imports System.Diagnostics
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_calendar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose itself even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not during finalization,
            ' and is skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PrintForm As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm

    ''' <summary>
    ''' Each flag starts as "Y" and is a String rather than a Boolean.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' These texts are fixed when the form instance is created.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนรหัสระดับลูกค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ช้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' The WithEvents controls stay Nothing until InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
