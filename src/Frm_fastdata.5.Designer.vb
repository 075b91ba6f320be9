Partial Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_fastdata))
        '
        'GridViewMessage
        '
        Me.GridViewMessage.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewMessage.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewMessage.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewMessage.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewMessage.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewMessage.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessage.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessage.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.Row.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.Row.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewMessage.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewMessage.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewMessage.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.MessageDocno, Me.Beginday, Me.Endday, Me.Messagesubject})
        Me.GridViewMessage.GridControl = Me.GridControlMessage
        Me.GridViewMessage.Name = "GridViewMessage"
        Me.GridViewMessage.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewMessage.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewMessage.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewMessage.OptionsCustomization.AllowGroup = False
        Me.GridViewMessage.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewMessage.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewMessage.OptionsView.ShowGroupPanel = False
        Me.GridViewMessage.PaintStyleName = "Office2003"
        '
        'MessageDocno
        '
        Me.MessageDocno.Caption = "เลขที่เอกสาร"
        Me.MessageDocno.FieldName = "Docno"
        Me.MessageDocno.Name = "MessageDocno"
        Me.MessageDocno.OptionsColumn.AllowEdit = False
        Me.MessageDocno.OptionsColumn.AllowFocus = False
        Me.MessageDocno.Visible = True
        Me.MessageDocno.VisibleIndex = 0
        Me.MessageDocno.Width = 119
        '
        'Beginday
        '
        Me.Beginday.Caption = "วันที่เริ่มแสดง"
        Me.Beginday.FieldName = "Beginday"
        Me.Beginday.Name = "Beginday"
        Me.Beginday.OptionsColumn.AllowEdit = False
        Me.Beginday.OptionsColumn.AllowFocus = False
        Me.Beginday.Visible = True
        Me.Beginday.VisibleIndex = 1
        Me.Beginday.Width = 100
        '
        'Endday
        '
        Me.Endday.Caption = "วันที่สิ้นสุด"
        Me.Endday.FieldName = "Endday"
        Me.Endday.Name = "Endday"
        Me.Endday.OptionsColumn.AllowEdit = False
        Me.Endday.OptionsColumn.AllowFocus = False
        Me.Endday.Visible = True
        Me.Endday.VisibleIndex = 2
        Me.Endday.Width = 100
        '
        'Messagesubject
        '
        Me.Messagesubject.Caption = "หัวข้อ"
        Me.Messagesubject.FieldName = "Messagesubject"
        Me.Messagesubject.Name = "Messagesubject"
        Me.Messagesubject.OptionsColumn.AllowEdit = False
        Me.Messagesubject.OptionsColumn.AllowFocus = False
        Me.Messagesubject.Visible = True
        Me.Messagesubject.VisibleIndex = 3
        Me.Messagesubject.Width = 482
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(8, 61)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 13)
        Me.Label30.TabIndex = 45
        Me.Label30.Text = "ข่าวสาร องค์กร"
        '
        'GridControlMessageDetail
        '
        Me.GridControlMessageDetail.Location = New System.Drawing.Point(8, 315)
        Me.GridControlMessageDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlMessageDetail.MainView = Me.GridViewMessagedetail
        Me.GridControlMessageDetail.Name = "GridControlMessageDetail"
        Me.GridControlMessageDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit5, Me.RepositoryItemCalcEdit4})
        Me.GridControlMessageDetail.Size = New System.Drawing.Size(818, 190)
        Me.GridControlMessageDetail.TabIndex = 44
        Me.GridControlMessageDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewMessagedetail})
        '
        'GridViewMessagedetail
        '
        Me.GridViewMessagedetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessagedetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewMessagedetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessagedetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewMessagedetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewMessagedetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessagedetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewMessagedetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewMessagedetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewMessagedetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessagedetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessagedetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewMessagedetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewMessagedetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewMessagedetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewMessagedetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewMessagedetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewMessagedetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessagedetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewMessagedetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessagedetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewMessagedetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewMessagedetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessagedetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewMessagedetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessagedetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewMessagedetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewMessagedetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewMessagedetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewMessagedetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn11, Me.GridColumn12, Me.GridColumn13})
        Me.GridViewMessagedetail.GridControl = Me.GridControlMessageDetail
        Me.GridViewMessagedetail.Name = "GridViewMessagedetail"
        Me.GridViewMessagedetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewMessagedetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewMessagedetail.OptionsCustomization.AllowFilter = False
        Me.GridViewMessagedetail.OptionsCustomization.AllowGroup = False
        Me.GridViewMessagedetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewMessagedetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewMessagedetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewMessagedetail.OptionsView.ShowGroupPanel = False
        Me.GridViewMessagedetail.OptionsView.ShowIndicator = False
        Me.GridViewMessagedetail.PaintStyleName = "Office2003"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "No."
        Me.GridColumn11.FieldName = "Messageitem"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.AllowFocus = False
        Me.GridColumn11.Width = 53
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "รายละเอียด"
        Me.GridColumn12.FieldName = "Messagedes"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.OptionsColumn.AllowFocus = False
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 0
        Me.GridColumn12.Width = 763
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Docno"
        Me.GridColumn13.FieldName = "Docno"
        Me.GridColumn13.Name = "GridColumn13"
        '
        'RepositoryItemButtonEdit5
        '
        Me.RepositoryItemButtonEdit5.AutoHeight = False
        Me.RepositoryItemButtonEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit5.Name = "RepositoryItemButtonEdit5"
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'BtnSeekMessage
        '
        Me.BtnSeekMessage.Image = CType(resources.GetObject("BtnSeekMessage.Image"), System.Drawing.Image)
        Me.BtnSeekMessage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekMessage.Location = New System.Drawing.Point(753, 11)
        Me.BtnSeekMessage.Name = "BtnSeekMessage"
        Me.BtnSeekMessage.Size = New System.Drawing.Size(75, 48)
        Me.BtnSeekMessage.TabIndex = 42
        Me.BtnSeekMessage.Text = "ค้น (F7)"
        Me.BtnSeekMessage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekMessage.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TxtSeekMessage)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.TxtSeekmessageday)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(737, 52)
        Me.GroupBox6.TabIndex = 41
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "เงื่อนไข"
        '
        'TxtSeekMessage
        '
        Me.TxtSeekMessage.Location = New System.Drawing.Point(306, 19)
        Me.TxtSeekMessage.Name = "TxtSeekMessage"
        Me.TxtSeekMessage.Size = New System.Drawing.Size(425, 20)
        Me.TxtSeekMessage.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(181, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(119, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "รายละเอียดที่ต้องการค้น"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 13)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "วันที่"
        '
        'TxtSeekmessageday
        '
        Me.TxtSeekmessageday.EditValue = Nothing
        Me.TxtSeekmessageday.Location = New System.Drawing.Point(40, 19)
        Me.TxtSeekmessageday.Name = "TxtSeekmessageday"
        Me.TxtSeekmessageday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtSeekmessageday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtSeekmessageday.Size = New System.Drawing.Size(135, 20)
        Me.TxtSeekmessageday.TabIndex = 0
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        ' The tab images of the ImageStream are not in the source (the .resx has none), so the
        ' list is empty and its keys are named only when it holds them.
        If Me.ImageList.Images.Count > 0 Then
        Me.ImageList.Images.SetKeyName(0, "agt_family.png")
        Me.ImageList.Images.SetKeyName(1, "advanced.png")
        Me.ImageList.Images.SetKeyName(2, "editpaste.png")
        Me.ImageList.Images.SetKeyName(3, "access.png")
        Me.ImageList.Images.SetKeyName(4, "1day.png")
        Me.ImageList.Images.SetKeyName(5, "konqsidebar_news.png")
        End If
        '
        'Frm_fastdata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_fastdata"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Fast Data Links"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridControlArcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewArcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.GridControlTaskdetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTaskdetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaskendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaskendday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaskbeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaskbeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.GridControlNoteDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewNoteDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TxtNoteendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNoteendday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNotebeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNotebeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.GridControlCallcenterdetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCallcenterdetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.TxtCallendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCallendday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCallbeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCallbeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCallcenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCallcenter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.GridControlAppointdetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAppointdetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlAppoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAppoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.TxtAppointendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAppointendday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAppointbeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAppointbeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.GridControlMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlMessageDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewMessagedetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.TxtSeekmessageday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSeekmessageday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
