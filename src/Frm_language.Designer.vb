<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_language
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
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Langtag = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Langname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Langtext = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LangTH = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LangEN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LangOT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripSeparator1, Me.ToolStripExit})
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่หน้าจอเดิม"
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 6)
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(819, 457)
        Me.GridControl.TabIndex = 0
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Langtag, Me.Langname, Me.Langtext, Me.LangTH, Me.LangEN, Me.LangOT})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        '
        'Langtag
        '
        Me.Langtag.Caption = "ประเภท"
        Me.Langtag.FieldName = "Langtag"
        Me.Langtag.Name = "Langtag"
        Me.Langtag.Visible = True
        Me.Langtag.VisibleIndex = 0
        Me.Langtag.Width = 50
        '
        'Langname
        '
        Me.Langname.Caption = "ชื่อ"
        Me.Langname.FieldName = "Langname"
        Me.Langname.Name = "Langname"
        Me.Langname.Visible = True
        Me.Langname.VisibleIndex = 1
        Me.Langname.Width = 130
        '
        'Langtext
        '
        Me.Langtext.Caption = "ข้อความเดิม"
        Me.Langtext.FieldName = "Langtext"
        Me.Langtext.Name = "Langtext"
        Me.Langtext.Visible = True
        Me.Langtext.VisibleIndex = 2
        Me.Langtext.Width = 150
        '
        'LangTH
        '
        Me.LangTH.Caption = "ภาษาไทย"
        Me.LangTH.FieldName = "LangTH"
        Me.LangTH.Name = "LangTH"
        Me.LangTH.Visible = True
        Me.LangTH.VisibleIndex = 3
        Me.LangTH.Width = 160
        '
        'LangEN
        '
        Me.LangEN.Caption = "ภาษาอังกฤษ"
        Me.LangEN.FieldName = "LangEN"
        Me.LangEN.Name = "LangEN"
        Me.LangEN.Visible = True
        Me.LangEN.VisibleIndex = 4
        Me.LangEN.Width = 160
        '
        'LangOT
        '
        Me.LangOT.Caption = "ภาษาอื่น"
        Me.LangOT.FieldName = "LangOT"
        Me.LangOT.Name = "LangOT"
        Me.LangOT.Visible = True
        Me.LangOT.VisibleIndex = 5
        Me.LangOT.Width = 160
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(41, 469)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 2
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItem.Location = New System.Drawing.Point(8, 469)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 1
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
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
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อความบนหน้าจอ"
        '
        'Frm_language
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_language"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "แก้ไขข้อความบนหน้าจอ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Langtag As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Langname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Langtext As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LangTH As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LangEN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LangOT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
End Class
