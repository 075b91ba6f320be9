<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_permission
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtPersoncode = New System.Windows.Forms.TextBox()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtPersonname = New System.Windows.Forms.TextBox()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Formname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Canopen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Canadd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Canedit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Candelete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Canprint = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Candesign = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 1
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "รหัสพนักงาน"
        '
        'TxtPersoncode
        '
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncode.Location = New System.Drawing.Point(121, 17)
        Me.TxtPersoncode.MaxLength = 15
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(147, 20)
        Me.TxtPersoncode.TabIndex = 1
        '
        'BtnSeek
        '
        Me.BtnSeek.Location = New System.Drawing.Point(274, 15)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 2
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.Text = "..."
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "ชื่อ"
        '
        'TxtPersonname
        '
        Me.TxtPersonname.Location = New System.Drawing.Point(121, 43)
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.ReadOnly = True
        Me.TxtPersonname.Size = New System.Drawing.Size(415, 20)
        Me.TxtPersonname.TabIndex = 3
        Me.TxtPersonname.TabStop = False
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 72)
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.GridControl.Size = New System.Drawing.Size(819, 434)
        Me.GridControl.TabIndex = 4
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Formname, Me.Canopen, Me.Canadd, Me.Canedit, Me.Candelete, Me.Canprint, Me.Candesign})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        '
        'Formname
        '
        Me.Formname.Caption = "หน้าจอ"
        Me.Formname.FieldName = "Formname"
        Me.Formname.Name = "Formname"
        Me.Formname.OptionsColumn.AllowEdit = False
        Me.Formname.OptionsColumn.AllowFocus = False
        Me.Formname.Visible = True
        Me.Formname.VisibleIndex = 0
        Me.Formname.Width = 220
        '
        'Canopen
        '
        Me.Canopen.Caption = "เปิด"
        Me.Canopen.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Canopen.FieldName = "Canopen"
        Me.Canopen.Name = "Canopen"
        Me.Canopen.Visible = True
        Me.Canopen.VisibleIndex = 1
        Me.Canopen.Width = 90
        '
        'Canadd
        '
        Me.Canadd.Caption = "เพิ่ม"
        Me.Canadd.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Canadd.FieldName = "Canadd"
        Me.Canadd.Name = "Canadd"
        Me.Canadd.Visible = True
        Me.Canadd.VisibleIndex = 2
        Me.Canadd.Width = 90
        '
        'Canedit
        '
        Me.Canedit.Caption = "แก้ไข"
        Me.Canedit.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Canedit.FieldName = "Canedit"
        Me.Canedit.Name = "Canedit"
        Me.Canedit.Visible = True
        Me.Canedit.VisibleIndex = 3
        Me.Canedit.Width = 90
        '
        'Candelete
        '
        Me.Candelete.Caption = "ลบ"
        Me.Candelete.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Candelete.FieldName = "Candelete"
        Me.Candelete.Name = "Candelete"
        Me.Candelete.Visible = True
        Me.Candelete.VisibleIndex = 4
        Me.Candelete.Width = 90
        '
        'Canprint
        '
        Me.Canprint.Caption = "พิมพ์"
        Me.Canprint.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Canprint.FieldName = "Canprint"
        Me.Canprint.Name = "Canprint"
        Me.Canprint.Visible = True
        Me.Canprint.VisibleIndex = 5
        Me.Canprint.Width = 90
        '
        'Candesign
        '
        Me.Candesign.Caption = "ออกแบบรายงาน"
        Me.Candesign.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Candesign.FieldName = "Candesign"
        Me.Candesign.Name = "Candesign"
        Me.Candesign.Visible = True
        Me.Candesign.VisibleIndex = 6
        Me.Candesign.Width = 90
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.ValueChecked = "Y"
        Me.RepositoryItemCheckEdit1.ValueUnchecked = "N"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 0
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.TxtPersonname)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.TxtPersoncode)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "สิทธิการใช้งานของพนักงาน"
        '
        'Frm_permission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_permission"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "กำหนดสิทธิการใช้งาน"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtPersoncode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Formname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Canopen As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Canadd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Canedit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Candelete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Canprint As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Candesign As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
End Class
