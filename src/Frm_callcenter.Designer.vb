<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents BtmAdj As System.Windows.Forms.Button
    Friend WithEvents TxtArsectorcode As System.Windows.Forms.TextBox
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridControlDetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CallItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Calldes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents BtnSeekCallcenter As System.Windows.Forms.Button
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BtnDeleteitemperson As System.Windows.Forms.Button
    Friend WithEvents BtnAdditemperson As System.Windows.Forms.Button
    Friend WithEvents GridControlPolicy As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPolicy As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Personcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Personname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents BtnAdjitemfile As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteitemfile As System.Windows.Forms.Button
    Friend WithEvents BtnAdditemfile As System.Windows.Forms.Button
    Friend WithEvents GridControlFile As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewFile As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Attnfileitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Attnfiledes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Attnfilepath As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ComboUrgent As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPolicylevel As System.Windows.Forms.ComboBox
    Friend WithEvents RepositoryItemButtonEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtTimes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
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
    Friend WithEvents TxtArlevelcode As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtArleveldes As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekMedia As System.Windows.Forms.Button
    Friend WithEvents TxtMediacode As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtMediades As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekContact As System.Windows.Forms.Button
    Friend WithEvents TxtContactcode As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtContactdes As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekProblem As System.Windows.Forms.Button
    Friend WithEvents TxtProblemcode As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtProblemdes As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekPerson As System.Windows.Forms.Button
    Friend WithEvents TxtPersoncodecontact As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtPersonnamecontact As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtArweb As System.Windows.Forms.TextBox
    Friend WithEvents ComboContactdepartment As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArprovince As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents BtnLink As System.Windows.Forms.Button
    Friend WithEvents BtnSeekArcontact As System.Windows.Forms.Button
    Friend WithEvents BtnShowCallhistory As System.Windows.Forms.Button
    Friend WithEvents BtnTask As System.Windows.Forms.Button
    Friend WithEvents BtnSendmail As System.Windows.Forms.Button
    Friend WithEvents BtnQuotation As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboCallstatus As System.Windows.Forms.ComboBox
    Friend WithEvents ComboRemote As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents BtnTrack As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
End Class
