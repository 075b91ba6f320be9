Partial Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'NOTE: ขั้นตอนต่อไปนี้จำเป็นสำหรับ Windows Form Designer
    'สามารถแก้ไขโดยใช้ Windows Form Designer  
    'ห้ามแก้ไขโดยใช้ตัวแก้ไขแบบโค้ด
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arcode))
        GridViewTaskDetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        GridViewTaskDetail.Appearance.HeaderPanel.Options.UseBackColor = True
        GridViewTaskDetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        GridViewTaskDetail.Appearance.HeaderPanel.Options.UseForeColor = True
        GridViewTaskDetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewTaskDetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        GridViewTaskDetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        GridViewTaskDetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        GridViewTaskDetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewTaskDetail.Appearance.HorzLine.Options.UseBackColor = True
        GridViewTaskDetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        GridViewTaskDetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        GridViewTaskDetail.Appearance.OddRow.Options.UseBackColor = True
        GridViewTaskDetail.Appearance.OddRow.Options.UseForeColor = True
        GridViewTaskDetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewTaskDetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewTaskDetail.Appearance.Preview.Options.UseBackColor = True
        GridViewTaskDetail.Appearance.Preview.Options.UseForeColor = True
        GridViewTaskDetail.Appearance.Row.BackColor = System.Drawing.Color.White
        GridViewTaskDetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        GridViewTaskDetail.Appearance.Row.Options.UseBackColor = True
        GridViewTaskDetail.Appearance.Row.Options.UseForeColor = True
        GridViewTaskDetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        GridViewTaskDetail.Appearance.RowSeparator.Options.UseBackColor = True
        GridViewTaskDetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        GridViewTaskDetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        GridViewTaskDetail.Appearance.SelectedRow.Options.UseBackColor = True
        GridViewTaskDetail.Appearance.SelectedRow.Options.UseForeColor = True
        GridViewTaskDetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewTaskDetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewTaskDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Taskitem, Me.Taskdes})
        Me.GridViewTaskDetail.GridControl = Me.GridControlTaskDetail
        Me.GridViewTaskDetail.Name = "GridViewTaskDetail"
        Me.GridViewTaskDetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewTaskDetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTaskDetail.OptionsCustomization.AllowFilter = False
        Me.GridViewTaskDetail.OptionsCustomization.AllowGroup = False
        Me.GridViewTaskDetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewTaskDetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewTaskDetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewTaskDetail.OptionsView.ShowGroupPanel = False
        Me.GridViewTaskDetail.OptionsView.ShowIndicator = False
        Me.GridViewTaskDetail.PaintStyleName = "Office2003"
        '
        'Taskitem
        '
        Me.Taskitem.Caption = "No."
        Me.Taskitem.FieldName = "Taskitem"
        Me.Taskitem.Name = "Taskitem"
        Me.Taskitem.OptionsColumn.AllowEdit = False
        Me.Taskitem.OptionsColumn.AllowFocus = False
        Me.Taskitem.Visible = True
        Me.Taskitem.VisibleIndex = 0
        Me.Taskitem.Width = 53
        '
        'Taskdes
        '
        Me.Taskdes.Caption = "รายละเอียด"
        Me.Taskdes.FieldName = "Taskdes"
        Me.Taskdes.Name = "Taskdes"
        Me.Taskdes.OptionsColumn.AllowEdit = False
        Me.Taskdes.OptionsColumn.AllowFocus = False
        Me.Taskdes.Visible = True
        Me.Taskdes.VisibleIndex = 1
        Me.Taskdes.Width = 763
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.BtnAdjustitemdoc)
        Me.TabPage10.Controls.Add(Me.BtnDeleteitemdoc)
        Me.TabPage10.Controls.Add(Me.BtnAdditemdoc)
        Me.TabPage10.Controls.Add(Me.GridControlDoclink)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(830, 508)
        Me.TabPage10.TabIndex = 5
        Me.TabPage10.Text = "เอกสารแนบ"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'BtnAdjustitemdoc
        '
        Me.BtnAdjustitemdoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjustitemdoc.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjustitemdoc.Location = New System.Drawing.Point(75, 477)
        Me.BtnAdjustitemdoc.Name = "BtnAdjustitemdoc"
        Me.BtnAdjustitemdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjustitemdoc.TabIndex = 408
        Me.BtnAdjustitemdoc.TabStop = False
        Me.BtnAdjustitemdoc.Text = "i"
        Me.BtnAdjustitemdoc.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemdoc
        '
        Me.BtnDeleteitemdoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemdoc.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemdoc.Location = New System.Drawing.Point(42, 477)
        Me.BtnDeleteitemdoc.Name = "BtnDeleteitemdoc"
        Me.BtnDeleteitemdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemdoc.TabIndex = 407
        Me.BtnDeleteitemdoc.TabStop = False
        Me.BtnDeleteitemdoc.Text = "-"
        Me.BtnDeleteitemdoc.UseVisualStyleBackColor = True
        '
        'BtnAdditemdoc
        '
        Me.BtnAdditemdoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemdoc.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemdoc.Location = New System.Drawing.Point(9, 477)
        Me.BtnAdditemdoc.Name = "BtnAdditemdoc"
        Me.BtnAdditemdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemdoc.TabIndex = 406
        Me.BtnAdditemdoc.TabStop = False
        Me.BtnAdditemdoc.Text = "+"
        Me.BtnAdditemdoc.UseVisualStyleBackColor = True
        '
        'GridControlDoclink
        '
        Me.GridControlDoclink.Location = New System.Drawing.Point(7, 8)
        Me.GridControlDoclink.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDoclink.MainView = Me.GridViewDoclink
        Me.GridControlDoclink.Name = "GridControlDoclink"
        Me.GridControlDoclink.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit4, Me.RepositoryItemButtonEdit5})
        Me.GridControlDoclink.Size = New System.Drawing.Size(817, 464)
        Me.GridControlDoclink.TabIndex = 17
        Me.GridControlDoclink.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDoclink})
        '
        'GridViewDoclink
        '
        Me.GridViewDoclink.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewDoclink.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewDoclink.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDoclink.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewDoclink.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewDoclink.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewDoclink.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewDoclink.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewDoclink.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDoclink.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDoclink.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.Row.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.Row.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewDoclink.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewDoclink.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewDoclink.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Ardoclinkitem, Me.Doclinkdes, Me.Doclinkfilepath})
        Me.GridViewDoclink.GridControl = Me.GridControlDoclink
        Me.GridViewDoclink.Name = "GridViewDoclink"
        Me.GridViewDoclink.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewDoclink.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewDoclink.OptionsCustomization.AllowFilter = False
        Me.GridViewDoclink.OptionsCustomization.AllowGroup = False
        Me.GridViewDoclink.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewDoclink.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewDoclink.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewDoclink.OptionsView.ShowGroupPanel = False
        Me.GridViewDoclink.OptionsView.ShowIndicator = False
        Me.GridViewDoclink.PaintStyleName = "Office2003"
        '
        'Ardoclinkitem
        '
        Me.Ardoclinkitem.Caption = "ลำดับ"
        Me.Ardoclinkitem.FieldName = "Ardoclinkitem"
        Me.Ardoclinkitem.Name = "Ardoclinkitem"
        Me.Ardoclinkitem.OptionsColumn.AllowEdit = False
        Me.Ardoclinkitem.OptionsColumn.AllowFocus = False
        Me.Ardoclinkitem.Visible = True
        Me.Ardoclinkitem.VisibleIndex = 0
        Me.Ardoclinkitem.Width = 48
        '
        'Doclinkdes
        '
        Me.Doclinkdes.Caption = "รายละเอียดเอกสาร / เปิดเอกสาร"
        Me.Doclinkdes.ColumnEdit = Me.RepositoryItemButtonEdit4
        Me.Doclinkdes.FieldName = "Doclinkdes"
        Me.Doclinkdes.Name = "Doclinkdes"
        Me.Doclinkdes.Visible = True
        Me.Doclinkdes.VisibleIndex = 1
        Me.Doclinkdes.Width = 356
        '
        'RepositoryItemButtonEdit4
        '
        Me.RepositoryItemButtonEdit4.AutoHeight = False
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        '
        'Doclinkfilepath
        '
        Me.Doclinkfilepath.Caption = "ที่เก็บแฟ้มเอกสาร"
        Me.Doclinkfilepath.ColumnEdit = Me.RepositoryItemButtonEdit5
        Me.Doclinkfilepath.FieldName = "Doclinkfilepath"
        Me.Doclinkfilepath.Name = "Doclinkfilepath"
        Me.Doclinkfilepath.Visible = True
        Me.Doclinkfilepath.VisibleIndex = 2
        Me.Doclinkfilepath.Width = 406
        '
        'RepositoryItemButtonEdit5
        '
        Me.RepositoryItemButtonEdit5.AutoHeight = False
        Me.RepositoryItemButtonEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit5.Name = "RepositoryItemButtonEdit5"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.GridControlPolicy)
        Me.TabPage11.Controls.Add(Me.BtnDeleteitempolicy)
        Me.TabPage11.Controls.Add(Me.BtnAdditempolicy)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(830, 508)
        Me.TabPage11.TabIndex = 6
        Me.TabPage11.Text = "ผู้ที่สามารถเข้าถึงข้อมูลได้"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'GridControlPolicy
        '
        Me.GridControlPolicy.Location = New System.Drawing.Point(9, 8)
        Me.GridControlPolicy.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPolicy.MainView = Me.GridViewPolicy
        Me.GridControlPolicy.Name = "GridControlPolicy"
        Me.GridControlPolicy.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit6})
        Me.GridControlPolicy.Size = New System.Drawing.Size(815, 464)
        Me.GridControlPolicy.TabIndex = 410
        Me.GridControlPolicy.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPolicy})
        '
        'GridViewPolicy
        '
        Me.GridViewPolicy.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPolicy.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPolicy.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewPolicy.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPolicy.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewPolicy.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPolicy.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPolicy.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewPolicy.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewPolicy.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewPolicy.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPolicy.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPolicy.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewPolicy.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPolicy.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewPolicy.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewPolicy.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewPolicy.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewPolicy.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPolicy.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPolicy.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPolicy.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewPolicy.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPolicy.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPolicy.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewPolicy.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPolicy.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPolicy.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewPolicy.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPolicy.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPolicy.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPolicy.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewPolicy.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewPolicy.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewPolicy.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPolicy.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPolicy.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPolicy.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewPolicy.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPolicy.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPolicy.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPolicy.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewPolicy.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPolicy.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPolicy.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewPolicy.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewPolicy.Appearance.Row.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.Row.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewPolicy.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewPolicy.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPolicy.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewPolicy.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewPolicy.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPolicy.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewPolicy.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Personcode, Me.Personname})
        Me.GridViewPolicy.GridControl = Me.GridControlPolicy
        Me.GridViewPolicy.Name = "GridViewPolicy"
        Me.GridViewPolicy.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewPolicy.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewPolicy.OptionsCustomization.AllowFilter = False
        Me.GridViewPolicy.OptionsCustomization.AllowGroup = False
        Me.GridViewPolicy.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewPolicy.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewPolicy.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewPolicy.OptionsView.ShowGroupPanel = False
        Me.GridViewPolicy.OptionsView.ShowIndicator = False
        Me.GridViewPolicy.PaintStyleName = "Office2003"
        '
        'Personcode
        '
        Me.Personcode.Caption = "รหัสพนักงาน"
        Me.Personcode.ColumnEdit = Me.RepositoryItemButtonEdit6
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.Visible = True
        Me.Personcode.VisibleIndex = 0
        Me.Personcode.Width = 166
        '
        'RepositoryItemButtonEdit6
        '
        Me.RepositoryItemButtonEdit6.AutoHeight = False
        Me.RepositoryItemButtonEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit6.Name = "RepositoryItemButtonEdit6"
        '
        'Personname
        '
        Me.Personname.Caption = "ชื่อพนักงาน"
        Me.Personname.FieldName = "Personname"
        Me.Personname.Name = "Personname"
        Me.Personname.Visible = True
        Me.Personname.VisibleIndex = 1
        Me.Personname.Width = 647
        '
        'BtnDeleteitempolicy
        '
        Me.BtnDeleteitempolicy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitempolicy.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitempolicy.Location = New System.Drawing.Point(41, 476)
        Me.BtnDeleteitempolicy.Name = "BtnDeleteitempolicy"
        Me.BtnDeleteitempolicy.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitempolicy.TabIndex = 409
        Me.BtnDeleteitempolicy.TabStop = False
        Me.BtnDeleteitempolicy.Text = "-"
        Me.BtnDeleteitempolicy.UseVisualStyleBackColor = True
        '
        'BtnAdditempolicy
        '
        Me.BtnAdditempolicy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditempolicy.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditempolicy.Location = New System.Drawing.Point(8, 476)
        Me.BtnAdditempolicy.Name = "BtnAdditempolicy"
        Me.BtnAdditempolicy.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditempolicy.TabIndex = 408
        Me.BtnAdditempolicy.TabStop = False
        Me.BtnAdditempolicy.Text = "+"
        Me.BtnAdditempolicy.UseVisualStyleBackColor = True
        '
        'Frm_arcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_arcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกประวัติลูกค้า"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtHistorylinkID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.TxtChkitem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlLike, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewLike, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.GridControlUnlike, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewUnlike, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.GridControlComments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewComments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.GridControlCallcenterDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCallcenterDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCallcenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCallcenter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.GridControlArappointDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewArappointDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlArappoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewArappoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.GridControlQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlQuotationDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewQuotationDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnStcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnQuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnSumprice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnReduceitempercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnRedceItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAmount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.GridControlTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlTaskDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTaskDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        CType(Me.GridControlDoclink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDoclink, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
