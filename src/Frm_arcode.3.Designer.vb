Partial Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        GridViewLike.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewLike.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        GridViewLike.Appearance.GroupFooter.Options.UseBackColor = True
        GridViewLike.Appearance.GroupFooter.Options.UseBorderColor = True
        GridViewLike.Appearance.GroupFooter.Options.UseForeColor = True
        GridViewLike.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewLike.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewLike.Appearance.GroupPanel.Options.UseBackColor = True
        GridViewLike.Appearance.GroupPanel.Options.UseForeColor = True
        GridViewLike.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewLike.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewLike.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GridViewLike.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        GridViewLike.Appearance.GroupRow.Options.UseBackColor = True
        GridViewLike.Appearance.GroupRow.Options.UseBorderColor = True
        GridViewLike.Appearance.GroupRow.Options.UseFont = True
        GridViewLike.Appearance.GroupRow.Options.UseForeColor = True
        GridViewLike.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewLike.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewLike.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewLike.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        GridViewLike.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewLike.Appearance.HeaderPanel.Options.UseBackColor = True
        GridViewLike.Appearance.HeaderPanel.Options.UseBorderColor = True
        GridViewLike.Appearance.HeaderPanel.Options.UseForeColor = True
        GridViewLike.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewLike.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        GridViewLike.Appearance.HideSelectionRow.Options.UseBackColor = True
        GridViewLike.Appearance.HideSelectionRow.Options.UseForeColor = True
        GridViewLike.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewLike.Appearance.HorzLine.Options.UseBackColor = True
        GridViewLike.Appearance.OddRow.BackColor = System.Drawing.Color.White
        GridViewLike.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        GridViewLike.Appearance.OddRow.Options.UseBackColor = True
        GridViewLike.Appearance.OddRow.Options.UseForeColor = True
        GridViewLike.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewLike.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewLike.Appearance.Preview.Options.UseBackColor = True
        GridViewLike.Appearance.Preview.Options.UseForeColor = True
        GridViewLike.Appearance.Row.BackColor = System.Drawing.Color.White
        GridViewLike.Appearance.Row.ForeColor = System.Drawing.Color.Black
        GridViewLike.Appearance.Row.Options.UseBackColor = True
        GridViewLike.Appearance.Row.Options.UseForeColor = True
        GridViewLike.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        GridViewLike.Appearance.RowSeparator.Options.UseBackColor = True
        GridViewLike.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        GridViewLike.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        GridViewLike.Appearance.SelectedRow.Options.UseBackColor = True
        GridViewLike.Appearance.SelectedRow.Options.UseForeColor = True
        GridViewLike.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewLike.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewLike.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Likecode, Me.Likedes, Me.Likecomments})
        Me.GridViewLike.GridControl = Me.GridControlLike
        Me.GridViewLike.Name = "GridViewLike"
        Me.GridViewLike.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewLike.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewLike.OptionsCustomization.AllowFilter = False
        Me.GridViewLike.OptionsCustomization.AllowGroup = False
        Me.GridViewLike.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewLike.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewLike.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewLike.OptionsView.ShowGroupPanel = False
        Me.GridViewLike.OptionsView.ShowIndicator = False
        Me.GridViewLike.PaintStyleName = "Office2003"
        '
        'Likecode
        '
        Me.Likecode.Caption = "รหัสสิ่งที่ชอบ"
        Me.Likecode.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.Likecode.FieldName = "Likecode"
        Me.Likecode.Name = "Likecode"
        Me.Likecode.Visible = True
        Me.Likecode.VisibleIndex = 0
        Me.Likecode.Width = 132
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'Likedes
        '
        Me.Likedes.Caption = "รายละเอียด"
        Me.Likedes.FieldName = "Likedes"
        Me.Likedes.Name = "Likedes"
        Me.Likedes.Visible = True
        Me.Likedes.VisibleIndex = 1
        Me.Likedes.Width = 336
        '
        'Likecomments
        '
        Me.Likecomments.Caption = "หมายเหตุ"
        Me.Likecomments.FieldName = "Likecomments"
        Me.Likecomments.Name = "Likecomments"
        Me.Likecomments.Visible = True
        Me.Likecomments.VisibleIndex = 2
        Me.Likecomments.Width = 352
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.BtnDeleteitemunlike)
        Me.TabPage4.Controls.Add(Me.BtnAdditemunlike)
        Me.TabPage4.Controls.Add(Me.GridControlUnlike)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(830, 508)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "สิ่งที่ไม่ชอบ"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemunlike
        '
        Me.BtnDeleteitemunlike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemunlike.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemunlike.Location = New System.Drawing.Point(38, 477)
        Me.BtnDeleteitemunlike.Name = "BtnDeleteitemunlike"
        Me.BtnDeleteitemunlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemunlike.TabIndex = 406
        Me.BtnDeleteitemunlike.TabStop = False
        Me.BtnDeleteitemunlike.Text = "-"
        Me.BtnDeleteitemunlike.UseVisualStyleBackColor = True
        '
        'BtnAdditemunlike
        '
        Me.BtnAdditemunlike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemunlike.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemunlike.Location = New System.Drawing.Point(5, 477)
        Me.BtnAdditemunlike.Name = "BtnAdditemunlike"
        Me.BtnAdditemunlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemunlike.TabIndex = 405
        Me.BtnAdditemunlike.TabStop = False
        Me.BtnAdditemunlike.Text = "+"
        Me.BtnAdditemunlike.UseVisualStyleBackColor = True
        '
        'GridControlUnlike
        '
        Me.GridControlUnlike.Location = New System.Drawing.Point(8, 7)
        Me.GridControlUnlike.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlUnlike.MainView = Me.GridViewUnlike
        Me.GridControlUnlike.Name = "GridControlUnlike"
        Me.GridControlUnlike.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit3})
        Me.GridControlUnlike.Size = New System.Drawing.Size(812, 465)
        Me.GridControlUnlike.TabIndex = 404
        Me.GridControlUnlike.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewUnlike})
        '
        'GridViewUnlike
        '
        GridViewUnlike.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewUnlike.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewUnlike.Appearance.ColumnFilterButton.Options.UseBackColor = True
        GridViewUnlike.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        GridViewUnlike.Appearance.ColumnFilterButton.Options.UseForeColor = True
        GridViewUnlike.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewUnlike.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        GridViewUnlike.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewUnlike.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewUnlike.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        GridViewUnlike.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        GridViewUnlike.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        GridViewUnlike.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        GridViewUnlike.Appearance.Empty.Options.UseBackColor = True
        GridViewUnlike.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        GridViewUnlike.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.EvenRow.Options.UseBackColor = True
        GridViewUnlike.Appearance.EvenRow.Options.UseForeColor = True
        GridViewUnlike.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewUnlike.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewUnlike.Appearance.FilterCloseButton.Options.UseBackColor = True
        GridViewUnlike.Appearance.FilterCloseButton.Options.UseBorderColor = True
        GridViewUnlike.Appearance.FilterCloseButton.Options.UseForeColor = True
        GridViewUnlike.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewUnlike.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        GridViewUnlike.Appearance.FilterPanel.Options.UseBackColor = True
        GridViewUnlike.Appearance.FilterPanel.Options.UseForeColor = True
        GridViewUnlike.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        GridViewUnlike.Appearance.FixedLine.Options.UseBackColor = True
        GridViewUnlike.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        GridViewUnlike.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.FocusedCell.Options.UseBackColor = True
        GridViewUnlike.Appearance.FocusedCell.Options.UseForeColor = True
        GridViewUnlike.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        GridViewUnlike.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        GridViewUnlike.Appearance.FocusedRow.Options.UseBackColor = True
        GridViewUnlike.Appearance.FocusedRow.Options.UseForeColor = True
        GridViewUnlike.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewUnlike.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewUnlike.Appearance.FooterPanel.Options.UseBackColor = True
        GridViewUnlike.Appearance.FooterPanel.Options.UseBorderColor = True
        GridViewUnlike.Appearance.FooterPanel.Options.UseForeColor = True
        GridViewUnlike.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewUnlike.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewUnlike.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.GroupButton.Options.UseBackColor = True
        GridViewUnlike.Appearance.GroupButton.Options.UseBorderColor = True
        GridViewUnlike.Appearance.GroupButton.Options.UseForeColor = True
        GridViewUnlike.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewUnlike.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewUnlike.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.GroupFooter.Options.UseBackColor = True
        GridViewUnlike.Appearance.GroupFooter.Options.UseBorderColor = True
        GridViewUnlike.Appearance.GroupFooter.Options.UseForeColor = True
        GridViewUnlike.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewUnlike.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.GroupPanel.Options.UseBackColor = True
        GridViewUnlike.Appearance.GroupPanel.Options.UseForeColor = True
        GridViewUnlike.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewUnlike.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewUnlike.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GridViewUnlike.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.GroupRow.Options.UseBackColor = True
        GridViewUnlike.Appearance.GroupRow.Options.UseBorderColor = True
        GridViewUnlike.Appearance.GroupRow.Options.UseFont = True
        GridViewUnlike.Appearance.GroupRow.Options.UseForeColor = True
        GridViewUnlike.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewUnlike.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewUnlike.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewUnlike.Appearance.HeaderPanel.Options.UseBackColor = True
        GridViewUnlike.Appearance.HeaderPanel.Options.UseBorderColor = True
        GridViewUnlike.Appearance.HeaderPanel.Options.UseForeColor = True
        GridViewUnlike.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewUnlike.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        GridViewUnlike.Appearance.HideSelectionRow.Options.UseBackColor = True
        GridViewUnlike.Appearance.HideSelectionRow.Options.UseForeColor = True
        GridViewUnlike.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewUnlike.Appearance.HorzLine.Options.UseBackColor = True
        GridViewUnlike.Appearance.OddRow.BackColor = System.Drawing.Color.White
        GridViewUnlike.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.OddRow.Options.UseBackColor = True
        GridViewUnlike.Appearance.OddRow.Options.UseForeColor = True
        GridViewUnlike.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewUnlike.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewUnlike.Appearance.Preview.Options.UseBackColor = True
        GridViewUnlike.Appearance.Preview.Options.UseForeColor = True
        GridViewUnlike.Appearance.Row.BackColor = System.Drawing.Color.White
        GridViewUnlike.Appearance.Row.ForeColor = System.Drawing.Color.Black
        GridViewUnlike.Appearance.Row.Options.UseBackColor = True
        GridViewUnlike.Appearance.Row.Options.UseForeColor = True
        GridViewUnlike.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        GridViewUnlike.Appearance.RowSeparator.Options.UseBackColor = True
        GridViewUnlike.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        GridViewUnlike.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        GridViewUnlike.Appearance.SelectedRow.Options.UseBackColor = True
        GridViewUnlike.Appearance.SelectedRow.Options.UseForeColor = True
        GridViewUnlike.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewUnlike.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewUnlike.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Unlikecode, Me.Unlikedes, Me.Unlikecomments})
        Me.GridViewUnlike.GridControl = Me.GridControlUnlike
        Me.GridViewUnlike.Name = "GridViewUnlike"
        Me.GridViewUnlike.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewUnlike.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewUnlike.OptionsCustomization.AllowFilter = False
        Me.GridViewUnlike.OptionsCustomization.AllowGroup = False
        Me.GridViewUnlike.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewUnlike.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewUnlike.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewUnlike.OptionsView.ShowGroupPanel = False
        Me.GridViewUnlike.OptionsView.ShowIndicator = False
        Me.GridViewUnlike.PaintStyleName = "Office2003"
        '
        'Unlikecode
        '
        Me.Unlikecode.Caption = "รหัสสิ่งที่ไม่ชอบ"
        Me.Unlikecode.ColumnEdit = Me.RepositoryItemButtonEdit3
        Me.Unlikecode.FieldName = "Unlikecode"
        Me.Unlikecode.Name = "Unlikecode"
        Me.Unlikecode.Visible = True
        Me.Unlikecode.VisibleIndex = 0
        Me.Unlikecode.Width = 132
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'Unlikedes
        '
        Me.Unlikedes.Caption = "รายละเอียด"
        Me.Unlikedes.FieldName = "Unlikedes"
        Me.Unlikedes.Name = "Unlikedes"
        Me.Unlikedes.Visible = True
        Me.Unlikedes.VisibleIndex = 1
        Me.Unlikedes.Width = 336
        '
        'Unlikecomments
        '
        Me.Unlikecomments.Caption = "หมายเหตุ"
        Me.Unlikecomments.FieldName = "Unlikecomments"
        Me.Unlikecomments.Name = "Unlikecomments"
        Me.Unlikecomments.Visible = True
        Me.Unlikecomments.VisibleIndex = 2
        Me.Unlikecomments.Width = 352
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GridControlComments)
        Me.TabPage5.Controls.Add(Me.BtnAdjustitemcomment)
        Me.TabPage5.Controls.Add(Me.BtnDeleteitemcomment)
        Me.TabPage5.Controls.Add(Me.BtnAdditemcomment)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(830, 508)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "ข้อคิดเห็นเพิ่มเติม"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GridControlComments
        '
        Me.GridControlComments.Location = New System.Drawing.Point(6, 18)
        Me.GridControlComments.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlComments.MainView = Me.GridViewComments
        Me.GridControlComments.Name = "GridControlComments"
        Me.GridControlComments.Size = New System.Drawing.Size(818, 454)
        Me.GridControlComments.TabIndex = 413
        Me.GridControlComments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewComments})
        '
        'GridViewComments
        '
        GridViewComments.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewComments.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewComments.Appearance.ColumnFilterButton.Options.UseBackColor = True
        GridViewComments.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        GridViewComments.Appearance.ColumnFilterButton.Options.UseForeColor = True
        GridViewComments.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewComments.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        GridViewComments.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewComments.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewComments.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        GridViewComments.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        GridViewComments.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        GridViewComments.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        GridViewComments.Appearance.Empty.Options.UseBackColor = True
        GridViewComments.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        GridViewComments.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.EvenRow.Options.UseBackColor = True
        GridViewComments.Appearance.EvenRow.Options.UseForeColor = True
        GridViewComments.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewComments.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewComments.Appearance.FilterCloseButton.Options.UseBackColor = True
        GridViewComments.Appearance.FilterCloseButton.Options.UseBorderColor = True
        GridViewComments.Appearance.FilterCloseButton.Options.UseForeColor = True
        GridViewComments.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewComments.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        GridViewComments.Appearance.FilterPanel.Options.UseBackColor = True
        GridViewComments.Appearance.FilterPanel.Options.UseForeColor = True
        GridViewComments.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        GridViewComments.Appearance.FixedLine.Options.UseBackColor = True
        GridViewComments.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        GridViewComments.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.FocusedCell.Options.UseBackColor = True
        GridViewComments.Appearance.FocusedCell.Options.UseForeColor = True
        GridViewComments.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        GridViewComments.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        GridViewComments.Appearance.FocusedRow.Options.UseBackColor = True
        GridViewComments.Appearance.FocusedRow.Options.UseForeColor = True
        GridViewComments.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewComments.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewComments.Appearance.FooterPanel.Options.UseBackColor = True
        GridViewComments.Appearance.FooterPanel.Options.UseBorderColor = True
        GridViewComments.Appearance.FooterPanel.Options.UseForeColor = True
        GridViewComments.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewComments.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewComments.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.GroupButton.Options.UseBackColor = True
        GridViewComments.Appearance.GroupButton.Options.UseBorderColor = True
        GridViewComments.Appearance.GroupButton.Options.UseForeColor = True
        GridViewComments.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewComments.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewComments.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.GroupFooter.Options.UseBackColor = True
        GridViewComments.Appearance.GroupFooter.Options.UseBorderColor = True
        GridViewComments.Appearance.GroupFooter.Options.UseForeColor = True
        GridViewComments.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewComments.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.GroupPanel.Options.UseBackColor = True
        GridViewComments.Appearance.GroupPanel.Options.UseForeColor = True
        GridViewComments.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewComments.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewComments.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GridViewComments.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.GroupRow.Options.UseBackColor = True
        GridViewComments.Appearance.GroupRow.Options.UseBorderColor = True
        GridViewComments.Appearance.GroupRow.Options.UseFont = True
        GridViewComments.Appearance.GroupRow.Options.UseForeColor = True
        GridViewComments.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewComments.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewComments.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewComments.Appearance.HeaderPanel.Options.UseBackColor = True
        GridViewComments.Appearance.HeaderPanel.Options.UseBorderColor = True
        GridViewComments.Appearance.HeaderPanel.Options.UseForeColor = True
        GridViewComments.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewComments.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        GridViewComments.Appearance.HideSelectionRow.Options.UseBackColor = True
        GridViewComments.Appearance.HideSelectionRow.Options.UseForeColor = True
        GridViewComments.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewComments.Appearance.HorzLine.Options.UseBackColor = True
        GridViewComments.Appearance.OddRow.BackColor = System.Drawing.Color.White
        GridViewComments.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.OddRow.Options.UseBackColor = True
        GridViewComments.Appearance.OddRow.Options.UseForeColor = True
        GridViewComments.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewComments.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewComments.Appearance.Preview.Options.UseBackColor = True
        GridViewComments.Appearance.Preview.Options.UseForeColor = True
        GridViewComments.Appearance.Row.BackColor = System.Drawing.Color.White
        GridViewComments.Appearance.Row.ForeColor = System.Drawing.Color.Black
        GridViewComments.Appearance.Row.Options.UseBackColor = True
        GridViewComments.Appearance.Row.Options.UseForeColor = True
        GridViewComments.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        GridViewComments.Appearance.RowSeparator.Options.UseBackColor = True
        GridViewComments.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        GridViewComments.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        GridViewComments.Appearance.SelectedRow.Options.UseBackColor = True
        GridViewComments.Appearance.SelectedRow.Options.UseForeColor = True
        GridViewComments.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewComments.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewComments.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Arcommentsitem, Me.Arcomments})
        Me.GridViewComments.GridControl = Me.GridControlComments
        Me.GridViewComments.Name = "GridViewComments"
        Me.GridViewComments.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewComments.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewComments.OptionsCustomization.AllowFilter = False
        Me.GridViewComments.OptionsCustomization.AllowGroup = False
        Me.GridViewComments.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewComments.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewComments.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewComments.OptionsView.ShowGroupPanel = False
        Me.GridViewComments.OptionsView.ShowIndicator = False
        Me.GridViewComments.PaintStyleName = "Office2003"
        '
        'Arcommentsitem
        '
        Me.Arcommentsitem.Caption = "ลำดับ"
        Me.Arcommentsitem.FieldName = "Arcommentsitem"
        Me.Arcommentsitem.Name = "Arcommentsitem"
        Me.Arcommentsitem.OptionsColumn.AllowEdit = False
        Me.Arcommentsitem.OptionsColumn.AllowFocus = False
        Me.Arcommentsitem.Visible = True
        Me.Arcommentsitem.VisibleIndex = 0
        Me.Arcommentsitem.Width = 64
        '
        'Arcomments
        '
        Me.Arcomments.Caption = "ข้อคิดเห็นเพิ่มเติม"
        Me.Arcomments.FieldName = "Arcomments"
        Me.Arcomments.Name = "Arcomments"
        Me.Arcomments.Visible = True
        Me.Arcomments.VisibleIndex = 1
        Me.Arcomments.Width = 752
        '
        'BtnAdjustitemcomment
        '
        Me.BtnAdjustitemcomment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjustitemcomment.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjustitemcomment.Location = New System.Drawing.Point(76, 478)
        Me.BtnAdjustitemcomment.Name = "BtnAdjustitemcomment"
        Me.BtnAdjustitemcomment.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjustitemcomment.TabIndex = 412
        Me.BtnAdjustitemcomment.TabStop = False
        Me.BtnAdjustitemcomment.Text = "i"
        Me.BtnAdjustitemcomment.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemcomment
        '
        Me.BtnDeleteitemcomment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemcomment.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemcomment.Location = New System.Drawing.Point(43, 478)
        Me.BtnDeleteitemcomment.Name = "BtnDeleteitemcomment"
        Me.BtnDeleteitemcomment.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemcomment.TabIndex = 411
        Me.BtnDeleteitemcomment.TabStop = False
        Me.BtnDeleteitemcomment.Text = "-"
        Me.BtnDeleteitemcomment.UseVisualStyleBackColor = True
        '
        'BtnAdditemcomment
        '
        Me.BtnAdditemcomment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemcomment.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemcomment.Location = New System.Drawing.Point(10, 478)
        Me.BtnAdditemcomment.Name = "BtnAdditemcomment"
        Me.BtnAdditemcomment.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemcomment.TabIndex = 410
        Me.BtnAdditemcomment.TabStop = False
        Me.BtnAdditemcomment.Text = "+"
        Me.BtnAdditemcomment.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GridControlCallcenterDetail)
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Controls.Add(Me.Label41)
        Me.TabPage6.Controls.Add(Me.GridControlCallcenter)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(830, 508)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "ประวัติการติดต่อ"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GridControlCallcenterDetail
        '
        Me.GridControlCallcenterDetail.Location = New System.Drawing.Point(6, 365)
        Me.GridControlCallcenterDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCallcenterDetail.MainView = Me.GridViewCallcenterDetail
        Me.GridControlCallcenterDetail.Name = "GridControlCallcenterDetail"
        Me.GridControlCallcenterDetail.Size = New System.Drawing.Size(818, 139)
        Me.GridControlCallcenterDetail.TabIndex = 408
        Me.GridControlCallcenterDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCallcenterDetail})
        '
        'GridViewCallcenterDetail
        '
        GridViewCallcenterDetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewCallcenterDetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewCallcenterDetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        GridViewCallcenterDetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewCallcenterDetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        GridViewCallcenterDetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewCallcenterDetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewCallcenterDetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        GridViewCallcenterDetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        GridViewCallcenterDetail.Appearance.Empty.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        GridViewCallcenterDetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.EvenRow.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.EvenRow.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewCallcenterDetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        GridViewCallcenterDetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        GridViewCallcenterDetail.Appearance.FilterPanel.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.FilterPanel.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FixedLine.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        GridViewCallcenterDetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.FocusedCell.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.FocusedCell.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        GridViewCallcenterDetail.Appearance.FocusedRow.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.FocusedRow.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewCallcenterDetail.Appearance.FooterPanel.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.FooterPanel.Options.UseBorderColor = True
        GridViewCallcenterDetail.Appearance.FooterPanel.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewCallcenterDetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewCallcenterDetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.GroupButton.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.GroupButton.Options.UseBorderColor = True
        GridViewCallcenterDetail.Appearance.GroupButton.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewCallcenterDetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewCallcenterDetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.GroupFooter.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.GroupFooter.Options.UseBorderColor = True
        GridViewCallcenterDetail.Appearance.GroupFooter.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewCallcenterDetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.GroupPanel.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.GroupPanel.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewCallcenterDetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        GridViewCallcenterDetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        GridViewCallcenterDetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.GroupRow.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.GroupRow.Options.UseBorderColor = True
        GridViewCallcenterDetail.Appearance.GroupRow.Options.UseFont = True
        GridViewCallcenterDetail.Appearance.GroupRow.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewCallcenterDetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenterDetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewCallcenterDetail.Appearance.HeaderPanel.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        GridViewCallcenterDetail.Appearance.HeaderPanel.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewCallcenterDetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        GridViewCallcenterDetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewCallcenterDetail.Appearance.HorzLine.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        GridViewCallcenterDetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.OddRow.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.OddRow.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewCallcenterDetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewCallcenterDetail.Appearance.Preview.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.Preview.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.Row.BackColor = System.Drawing.Color.White
        GridViewCallcenterDetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        GridViewCallcenterDetail.Appearance.Row.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.Row.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        GridViewCallcenterDetail.Appearance.RowSeparator.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        GridViewCallcenterDetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        GridViewCallcenterDetail.Appearance.SelectedRow.Options.UseBackColor = True
        GridViewCallcenterDetail.Appearance.SelectedRow.Options.UseForeColor = True
        GridViewCallcenterDetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        GridViewCallcenterDetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCallcenterDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CallItem, Me.Calldes})
        Me.GridViewCallcenterDetail.GridControl = Me.GridControlCallcenterDetail
        Me.GridViewCallcenterDetail.Name = "GridViewCallcenterDetail"
        Me.GridViewCallcenterDetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCallcenterDetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCallcenterDetail.OptionsCustomization.AllowFilter = False
        Me.GridViewCallcenterDetail.OptionsCustomization.AllowGroup = False
        Me.GridViewCallcenterDetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewCallcenterDetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCallcenterDetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCallcenterDetail.OptionsView.ShowGroupPanel = False
        Me.GridViewCallcenterDetail.OptionsView.ShowIndicator = False
        Me.GridViewCallcenterDetail.PaintStyleName = "Office2003"
        '
        'CallItem
        '
        Me.CallItem.Caption = "No."
        Me.CallItem.FieldName = "CallItem"
        Me.CallItem.Name = "CallItem"
        Me.CallItem.OptionsColumn.AllowEdit = False
        Me.CallItem.OptionsColumn.AllowFocus = False
        Me.CallItem.Width = 42
        '
        'Calldes
        '
        Me.Calldes.Caption = "รายละเอียด"
        Me.Calldes.FieldName = "Calldes"
        Me.Calldes.Name = "Calldes"
        Me.Calldes.OptionsColumn.AllowEdit = False
        Me.Calldes.OptionsColumn.AllowFocus = False
        Me.Calldes.Visible = True
        Me.Calldes.VisibleIndex = 0
        Me.Calldes.Width = 774
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label42.Location = New System.Drawing.Point(8, 346)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(106, 13)
        Me.Label42.TabIndex = 407
        Me.Label42.Text = "รายละเอียดการติดต่อ"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 6)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(83, 13)
        Me.Label41.TabIndex = 406
        Me.Label41.Text = "ประวัติการติดต่อ"
        '
        'GridControlCallcenter
        '
        Me.GridControlCallcenter.Location = New System.Drawing.Point(6, 23)
        Me.GridControlCallcenter.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCallcenter.MainView = Me.GridViewCallcenter
        Me.GridControlCallcenter.Name = "GridControlCallcenter"
        Me.GridControlCallcenter.Size = New System.Drawing.Size(818, 317)
        Me.GridControlCallcenter.TabIndex = 22
        Me.GridControlCallcenter.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCallcenter})
        '
        'GridViewCallcenter
        '
        GridViewCallcenter.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenter.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewCallcenter.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenter.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        GridViewCallcenter.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewCallcenter.Appearance.ColumnFilterButton.Options.UseBackColor = True
        GridViewCallcenter.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        GridViewCallcenter.Appearance.ColumnFilterButton.Options.UseForeColor = True
        GridViewCallcenter.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewCallcenter.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        GridViewCallcenter.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        GridViewCallcenter.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        GridViewCallcenter.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewCallcenter.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        GridViewCallcenter.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        GridViewCallcenter.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        GridViewCallcenter.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        GridViewCallcenter.Appearance.Empty.Options.UseBackColor = True
        GridViewCallcenter.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        GridViewCallcenter.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        GridViewCallcenter.Appearance.EvenRow.Options.UseBackColor = True
        GridViewCallcenter.Appearance.EvenRow.Options.UseForeColor = True
        GridViewCallcenter.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenter.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        GridViewCallcenter.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        GridViewCallcenter.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        GridViewCallcenter.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.[Vertical]
        GridViewCallcenter.Appearance.FilterCloseButton.Options.UseBackColor = True
        GridViewCallcenter.Appearance.FilterCloseButton.Options.UseBorderColor = True
        GridViewCallcenter.Appearance.FilterCloseButton.Options.UseForeColor = True
        GridViewCallcenter.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        GridViewCallcenter.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        GridViewCallcenter.Appearance.FilterPanel.Options.UseBackColor = True
        GridViewCallcenter.Appearance.FilterPanel.Options.UseForeColor = True
        GridViewCallcenter.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        GridViewCallcenter.Appearance.FixedLine.Options.UseBackColor = True
        GridViewCallcenter.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        GridViewCallcenter.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        GridViewCallcenter.Appearance.FocusedCell.Options.UseBackColor = True
        GridViewCallcenter.Appearance.FocusedCell.Options.UseForeColor = True
        GridViewCallcenter.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        GridViewCallcenter.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        GridViewCallcenter.Appearance.FocusedRow.Options.UseBackColor = True
        GridViewCallcenter.Appearance.FocusedRow.Options.UseForeColor = True
    End Sub

End Class
