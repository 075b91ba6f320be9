Partial Class Frm_arcode
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.GridViewQuotation.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewQuotation.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.Row.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.Row.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewQuotation.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewQuotation.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewQuotation.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewQuotation.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewQuotation.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.Totalall, Me.Presalestatus, Me.Paystatus})
        Me.GridViewQuotation.GridControl = Me.GridControlQuotation
        Me.GridViewQuotation.Name = "GridViewQuotation"
        Me.GridViewQuotation.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewQuotation.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewQuotation.OptionsCustomization.AllowGroup = False
        Me.GridViewQuotation.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewQuotation.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewQuotation.OptionsView.ShowGroupPanel = False
        Me.GridViewQuotation.PaintStyleName = "Office2003"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "เลขที่เอกสาร"
        Me.GridColumn8.FieldName = "Docno"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowFocus = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 0
        Me.GridColumn8.Width = 81
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "วันที่บันทึก"
        Me.GridColumn9.FieldName = "Days"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowFocus = False
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 1
        Me.GridColumn9.Width = 83
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "รหัสลูกค้า"
        Me.GridColumn10.FieldName = "Arcode"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowFocus = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 2
        Me.GridColumn10.Width = 78
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "ชื่อลูกค้า"
        Me.GridColumn11.FieldName = "Arname"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.AllowFocus = False
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 3
        Me.GridColumn11.Width = 249
        '
        'Totalall
        '
        Me.Totalall.Caption = "รวมทั้งสิ้น"
        Me.Totalall.DisplayFormat.FormatString = "n2"
        Me.Totalall.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalall.FieldName = "Totalall"
        Me.Totalall.Name = "Totalall"
        Me.Totalall.OptionsColumn.AllowEdit = False
        Me.Totalall.OptionsColumn.AllowFocus = False
        Me.Totalall.Visible = True
        Me.Totalall.VisibleIndex = 4
        Me.Totalall.Width = 105
        '
        'Presalestatus
        '
        Me.Presalestatus.Caption = "สถานะ"
        Me.Presalestatus.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.Presalestatus.FieldName = "Presalestatus"
        Me.Presalestatus.Name = "Presalestatus"
        Me.Presalestatus.OptionsColumn.AllowEdit = False
        Me.Presalestatus.OptionsColumn.AllowFocus = False
        Me.Presalestatus.Visible = True
        Me.Presalestatus.VisibleIndex = 5
        Me.Presalestatus.Width = 112
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'Paystatus
        '
        Me.Paystatus.Caption = "การชำระเงิน"
        Me.Paystatus.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.Paystatus.FieldName = "Paystatus"
        Me.Paystatus.Name = "Paystatus"
        Me.Paystatus.OptionsColumn.AllowEdit = False
        Me.Paystatus.OptionsColumn.AllowFocus = False
        Me.Paystatus.Visible = True
        Me.Paystatus.VisibleIndex = 6
        Me.Paystatus.Width = 93
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'GridControlQuotationDetail
        '
        Me.GridControlQuotationDetail.Location = New System.Drawing.Point(6, 365)
        Me.GridControlQuotationDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlQuotationDetail.MainView = Me.GridViewQuotationDetail
        Me.GridControlQuotationDetail.Name = "GridControlQuotationDetail"
        Me.GridControlQuotationDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BtnStcode, Me.BtnQuan, Me.BtnPrice, Me.BtnSumprice, Me.BtnReduceitempercent, Me.BtnRedceItem, Me.BtnAmount})
        Me.GridControlQuotationDetail.Size = New System.Drawing.Size(818, 139)
        Me.GridControlQuotationDetail.TabIndex = 30
        Me.GridControlQuotationDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewQuotationDetail})
        '
        'GridViewQuotationDetail
        '
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewQuotationDetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewQuotationDetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotationDetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewQuotationDetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewQuotationDetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewQuotationDetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewQuotationDetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotationDetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewQuotationDetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewQuotationDetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewQuotationDetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewQuotationDetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewQuotationDetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewQuotationDetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotationDetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewQuotationDetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewQuotationDetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewQuotationDetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewQuotationDetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotationDetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewQuotationDetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewQuotationDetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewQuotationDetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewQuotationDetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewQuotationDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Stcode, Me.Stdes, Me.Commission, Me.Stcount, Me.SN, Me.Quan, Me.Price, Me.Sumprice, Me.Reduceitempercent, Me.ReduceItem, Me.Amount})
        Me.GridViewQuotationDetail.GridControl = Me.GridControlQuotationDetail
        Me.GridViewQuotationDetail.Name = "GridViewQuotationDetail"
        Me.GridViewQuotationDetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewQuotationDetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewQuotationDetail.OptionsCustomization.AllowFilter = False
        Me.GridViewQuotationDetail.OptionsCustomization.AllowGroup = False
        Me.GridViewQuotationDetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewQuotationDetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewQuotationDetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewQuotationDetail.OptionsView.ShowGroupPanel = False
        Me.GridViewQuotationDetail.OptionsView.ShowIndicator = False
        Me.GridViewQuotationDetail.PaintStyleName = "Office2003"
        '
        'Item
        '
        Me.Item.Caption = "ลำดับ"
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.OptionsColumn.AllowFocus = False
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 36
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัสสินค้า"
        Me.Stcode.ColumnEdit = Me.BtnStcode
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.OptionsColumn.AllowEdit = False
        Me.Stcode.OptionsColumn.AllowFocus = False
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 1
        Me.Stcode.Width = 73
        '
        'BtnStcode
        '
        Me.BtnStcode.AutoHeight = False
        Me.BtnStcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.BtnStcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BtnStcode.Name = "BtnStcode"
        '
        'Stdes
        '
        Me.Stdes.Caption = "รายละเอียด"
        Me.Stdes.FieldName = "Stdes"
        Me.Stdes.Name = "Stdes"
        Me.Stdes.OptionsColumn.AllowEdit = False
        Me.Stdes.OptionsColumn.AllowFocus = False
        Me.Stdes.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stdes.OptionsFilter.AllowFilter = False
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 2
        Me.Stdes.Width = 173
        '
        'Commission
        '
        Me.Commission.Caption = "คิดCommission"
        Me.Commission.FieldName = "Commission"
        Me.Commission.Name = "Commission"
        Me.Commission.OptionsColumn.AllowEdit = False
        Me.Commission.OptionsColumn.AllowFocus = False
        '
        'Stcount
        '
        Me.Stcount.Caption = "หน่วยนับ"
        Me.Stcount.FieldName = "Stcount"
        Me.Stcount.Name = "Stcount"
        Me.Stcount.OptionsColumn.AllowEdit = False
        Me.Stcount.OptionsColumn.AllowFocus = False
        Me.Stcount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stcount.OptionsFilter.AllowFilter = False
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 3
        Me.Stcount.Width = 55
        '
        'SN
        '
        Me.SN.Caption = "หมายเลขSN"
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.OptionsColumn.AllowEdit = False
        Me.SN.OptionsColumn.AllowFocus = False
        Me.SN.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.SN.OptionsFilter.AllowFilter = False
        Me.SN.Visible = True
        Me.SN.VisibleIndex = 4
        Me.SN.Width = 89
        '
        'Quan
        '
        Me.Quan.Caption = "จำนวน"
        Me.Quan.ColumnEdit = Me.BtnQuan
        Me.Quan.DisplayFormat.FormatString = "n2"
        Me.Quan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Quan.FieldName = "Quan"
        Me.Quan.Name = "Quan"
        Me.Quan.OptionsColumn.AllowEdit = False
        Me.Quan.OptionsColumn.AllowFocus = False
        Me.Quan.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Quan.OptionsFilter.AllowFilter = False
        Me.Quan.Visible = True
        Me.Quan.VisibleIndex = 5
        Me.Quan.Width = 50
        '
        'BtnQuan
        '
        Me.BtnQuan.AutoHeight = False
        Me.BtnQuan.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnQuan.Name = "BtnQuan"
        '
        'Price
        '
        Me.Price.Caption = "ราคาขาย/@"
        Me.Price.ColumnEdit = Me.BtnPrice
        Me.Price.DisplayFormat.FormatString = "n2"
        Me.Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Price.FieldName = "Price"
        Me.Price.Name = "Price"
        Me.Price.OptionsColumn.AllowEdit = False
        Me.Price.OptionsColumn.AllowFocus = False
        Me.Price.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Price.OptionsFilter.AllowFilter = False
        Me.Price.Visible = True
        Me.Price.VisibleIndex = 6
        Me.Price.Width = 64
        '
        'BtnPrice
        '
        Me.BtnPrice.AutoHeight = False
        Me.BtnPrice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnPrice.Name = "BtnPrice"
        '
        'Sumprice
        '
        Me.Sumprice.Caption = "รวมขาย"
        Me.Sumprice.ColumnEdit = Me.BtnSumprice
        Me.Sumprice.DisplayFormat.FormatString = "n2"
        Me.Sumprice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Sumprice.FieldName = "Sumprice"
        Me.Sumprice.Name = "Sumprice"
        Me.Sumprice.OptionsColumn.AllowEdit = False
        Me.Sumprice.OptionsColumn.AllowFocus = False
        Me.Sumprice.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Sumprice.OptionsFilter.AllowFilter = False
        Me.Sumprice.Visible = True
        Me.Sumprice.VisibleIndex = 7
        Me.Sumprice.Width = 64
        '
        'BtnSumprice
        '
        Me.BtnSumprice.AutoHeight = False
        Me.BtnSumprice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnSumprice.Name = "BtnSumprice"
        '
        'Reduceitempercent
        '
        Me.Reduceitempercent.Caption = "ส่วนลด%"
        Me.Reduceitempercent.ColumnEdit = Me.BtnReduceitempercent
        Me.Reduceitempercent.DisplayFormat.FormatString = "n2"
        Me.Reduceitempercent.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Reduceitempercent.FieldName = "Reduceitempercent"
        Me.Reduceitempercent.Name = "Reduceitempercent"
        Me.Reduceitempercent.OptionsColumn.AllowEdit = False
        Me.Reduceitempercent.OptionsColumn.AllowFocus = False
        Me.Reduceitempercent.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Reduceitempercent.OptionsFilter.AllowFilter = False
        Me.Reduceitempercent.Visible = True
        Me.Reduceitempercent.VisibleIndex = 8
        Me.Reduceitempercent.Width = 62
        '
        'BtnReduceitempercent
        '
        Me.BtnReduceitempercent.AutoHeight = False
        Me.BtnReduceitempercent.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnReduceitempercent.Name = "BtnReduceitempercent"
        '
        'ReduceItem
        '
        Me.ReduceItem.Caption = "ส่วนลดเป็นเงิน"
        Me.ReduceItem.ColumnEdit = Me.BtnRedceItem
        Me.ReduceItem.DisplayFormat.FormatString = "n2"
        Me.ReduceItem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ReduceItem.FieldName = "ReduceItem"
        Me.ReduceItem.Name = "ReduceItem"
        Me.ReduceItem.OptionsColumn.AllowEdit = False
        Me.ReduceItem.OptionsColumn.AllowFocus = False
        Me.ReduceItem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ReduceItem.OptionsFilter.AllowFilter = False
        Me.ReduceItem.Visible = True
        Me.ReduceItem.VisibleIndex = 9
        Me.ReduceItem.Width = 76
        '
        'BtnRedceItem
        '
        Me.BtnRedceItem.AutoHeight = False
        Me.BtnRedceItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnRedceItem.Name = "BtnRedceItem"
        '
        'Amount
        '
        Me.Amount.Caption = "รวมเป็นเงิน"
        Me.Amount.ColumnEdit = Me.BtnAmount
        Me.Amount.DisplayFormat.FormatString = "n2"
        Me.Amount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount.FieldName = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.OptionsColumn.AllowEdit = False
        Me.Amount.OptionsColumn.AllowFocus = False
        Me.Amount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Amount.OptionsFilter.AllowFilter = False
        Me.Amount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Amount.Visible = True
        Me.Amount.VisibleIndex = 10
        Me.Amount.Width = 63
        '
        'BtnAmount
        '
        Me.BtnAmount.AutoHeight = False
        Me.BtnAmount.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnAmount.Name = "BtnAmount"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label47)
        Me.TabPage9.Controls.Add(Me.Label48)
        Me.TabPage9.Controls.Add(Me.GridControlTask)
        Me.TabPage9.Controls.Add(Me.GridControlTaskDetail)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(830, 508)
        Me.TabPage9.TabIndex = 10
        Me.TabPage9.Text = "ประวัติงาน"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label47.Location = New System.Drawing.Point(8, 346)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(79, 13)
        Me.Label47.TabIndex = 409
        Me.Label47.Text = "รายละเอียดงาน"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label48.Location = New System.Drawing.Point(8, 6)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(56, 13)
        Me.Label48.TabIndex = 408
        Me.Label48.Text = "ประวัติงาน"
        '
        'GridControlTask
        '
        Me.GridControlTask.Location = New System.Drawing.Point(6, 23)
        Me.GridControlTask.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlTask.MainView = Me.GridViewTask
        Me.GridControlTask.Name = "GridControlTask"
        Me.GridControlTask.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1, Me.RepositoryItemTextEdit3})
        Me.GridControlTask.Size = New System.Drawing.Size(818, 317)
        Me.GridControlTask.TabIndex = 31
        Me.GridControlTask.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTask})
        '
        'GridViewTask
        '
        Me.GridViewTask.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTask.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTask.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewTask.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewTask.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewTask.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTask.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewTask.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTask.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTask.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewTask.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewTask.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewTask.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewTask.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewTask.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewTask.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewTask.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewTask.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTask.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTask.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewTask.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewTask.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewTask.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewTask.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewTask.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewTask.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewTask.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewTask.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewTask.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewTask.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewTask.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewTask.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewTask.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewTask.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewTask.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewTask.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTask.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTask.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewTask.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewTask.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewTask.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTask.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTask.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewTask.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewTask.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewTask.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTask.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTask.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewTask.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewTask.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewTask.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewTask.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewTask.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewTask.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTask.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTask.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewTask.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewTask.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewTask.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewTask.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewTask.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTask.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTask.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewTask.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTask.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewTask.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewTask.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewTask.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewTask.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTask.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewTask.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewTask.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewTask.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewTask.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewTask.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewTask.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewTask.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewTask.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTask.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewTask.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewTask.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewTask.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewTask.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewTask.Appearance.Row.Options.UseBackColor = True
        Me.GridViewTask.Appearance.Row.Options.UseForeColor = True
        Me.GridViewTask.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewTask.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewTask.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewTask.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewTask.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewTask.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewTask.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewTask.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewTask.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19})
        Me.GridViewTask.GridControl = Me.GridControlTask
        Me.GridViewTask.Name = "GridViewTask"
        Me.GridViewTask.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewTask.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTask.OptionsCustomization.AllowGroup = False
        Me.GridViewTask.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewTask.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewTask.OptionsView.ShowGroupPanel = False
        Me.GridViewTask.PaintStyleName = "Office2003"
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "เลขที่เอกสาร"
        Me.GridColumn12.FieldName = "Docno"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.OptionsColumn.AllowFocus = False
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 0
        Me.GridColumn12.Width = 82
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "วันที่บันทึก"
        Me.GridColumn13.FieldName = "Days"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.AllowFocus = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 1
        Me.GridColumn13.Width = 67
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "รหัสลูกค้า"
        Me.GridColumn14.FieldName = "Arcode"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.AllowFocus = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 2
        Me.GridColumn14.Width = 68
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "ชื่อ"
        Me.GridColumn15.FieldName = "Arname"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.AllowFocus = False
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 3
        Me.GridColumn15.Width = 142
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "รายละเอียดงาน"
        Me.GridColumn16.FieldName = "Taskdes"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.OptionsColumn.AllowFocus = False
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 5
        Me.GridColumn16.Width = 147
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "หัวข้องาน"
        Me.GridColumn17.FieldName = "Tasksubject"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.AllowEdit = False
        Me.GridColumn17.OptionsColumn.AllowFocus = False
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 4
        Me.GridColumn17.Width = 141
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "สถานะ"
        Me.GridColumn18.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.GridColumn18.FieldName = "Taskstatus"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.OptionsColumn.AllowEdit = False
        Me.GridColumn18.OptionsColumn.AllowFocus = False
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 6
        Me.GridColumn18.Width = 95
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "%สำเร็จ"
        Me.GridColumn19.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GridColumn19.FieldName = "Percentcomplete"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.OptionsColumn.AllowEdit = False
        Me.GridColumn19.OptionsColumn.AllowFocus = False
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 7
        Me.GridColumn19.Width = 59
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'GridControlTaskDetail
        '
        Me.GridControlTaskDetail.Location = New System.Drawing.Point(6, 365)
        Me.GridControlTaskDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlTaskDetail.MainView = Me.GridViewTaskDetail
        Me.GridControlTaskDetail.Name = "GridControlTaskDetail"
        Me.GridControlTaskDetail.Size = New System.Drawing.Size(818, 139)
        Me.GridControlTaskDetail.TabIndex = 30
        Me.GridControlTaskDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTaskDetail})
        '
        'GridViewTaskDetail
        '
        Me.GridViewTaskDetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskDetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewTaskDetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskDetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewTaskDetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewTaskDetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskDetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewTaskDetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewTaskDetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewTaskDetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewTaskDetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskDetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewTaskDetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewTaskDetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewTaskDetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewTaskDetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskDetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewTaskDetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewTaskDetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewTaskDetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewTaskDetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskDetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
