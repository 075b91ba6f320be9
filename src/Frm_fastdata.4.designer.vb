Partial Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_fastdata))
        Me.GridViewCallcenter.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenter.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenter.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCallcenter.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenter.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCallcenter.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewCallcenter.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenter.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCallcenter.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCallcenter.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCallcenter.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCallcenter.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCallcenter.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCallcenter.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCallcenter.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewCallcenter.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCallcenter.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCallcenter.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCallcenter.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CallcenterDocno, Me.Days, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5})
        Me.GridViewCallcenter.GridControl = Me.GridControlCallcenter
        Me.GridViewCallcenter.Name = "GridViewCallcenter"
        Me.GridViewCallcenter.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCallcenter.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCallcenter.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewCallcenter.OptionsCustomization.AllowGroup = False
        Me.GridViewCallcenter.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCallcenter.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCallcenter.OptionsView.ShowGroupPanel = False
        Me.GridViewCallcenter.PaintStyleName = "Office2003"
        '
        'CallcenterDocno
        '
        Me.CallcenterDocno.Caption = "เลขที่เอกสาร"
        Me.CallcenterDocno.FieldName = "Docno"
        Me.CallcenterDocno.Name = "CallcenterDocno"
        Me.CallcenterDocno.OptionsColumn.AllowEdit = False
        Me.CallcenterDocno.OptionsColumn.AllowFocus = False
        Me.CallcenterDocno.Visible = True
        Me.CallcenterDocno.VisibleIndex = 0
        Me.CallcenterDocno.Width = 83
        '
        'Days
        '
        Me.Days.Caption = "วันที่ "
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowEdit = False
        Me.Days.OptionsColumn.AllowFocus = False
        Me.Days.Visible = True
        Me.Days.VisibleIndex = 1
        Me.Days.Width = 70
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "รหัสลูกค้า"
        Me.GridColumn1.FieldName = "Arcode"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 77
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "ชื่อ"
        Me.GridColumn2.FieldName = "Arname"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 3
        Me.GridColumn2.Width = 180
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "จังหวัด"
        Me.GridColumn3.FieldName = "Arprovince"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 4
        Me.GridColumn3.Width = 100
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "เบอร์โทรศัพท์"
        Me.GridColumn4.FieldName = "Artel"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        Me.GridColumn4.Width = 120
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "มือถือ"
        Me.GridColumn5.FieldName = "Armobile"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 120
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.LabelAppointlocation)
        Me.TabPage5.Controls.Add(Me.LabelAppointsector)
        Me.TabPage5.Controls.Add(Me.LabelAppointlevel)
        Me.TabPage5.Controls.Add(Me.LabelAppointdes)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.Label25)
        Me.TabPage5.Controls.Add(Me.GridControlAppointdetail)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.GridControlAppoint)
        Me.TabPage5.Controls.Add(Me.BtnSeekAppoint)
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.ImageIndex = 4
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(834, 513)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = " การนัดหมาย  "
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'LabelAppointlocation
        '
        Me.LabelAppointlocation.AutoSize = True
        Me.LabelAppointlocation.ForeColor = System.Drawing.Color.Black
        Me.LabelAppointlocation.Location = New System.Drawing.Point(489, 315)
        Me.LabelAppointlocation.Name = "LabelAppointlocation"
        Me.LabelAppointlocation.Size = New System.Drawing.Size(42, 13)
        Me.LabelAppointlocation.TabIndex = 54
        Me.LabelAppointlocation.Text = "XXXXX"
        '
        'LabelAppointsector
        '
        Me.LabelAppointsector.AutoSize = True
        Me.LabelAppointsector.ForeColor = System.Drawing.Color.Black
        Me.LabelAppointsector.Location = New System.Drawing.Point(489, 292)
        Me.LabelAppointsector.Name = "LabelAppointsector"
        Me.LabelAppointsector.Size = New System.Drawing.Size(42, 13)
        Me.LabelAppointsector.TabIndex = 53
        Me.LabelAppointsector.Text = "XXXXX"
        '
        'LabelAppointlevel
        '
        Me.LabelAppointlevel.AutoSize = True
        Me.LabelAppointlevel.ForeColor = System.Drawing.Color.Black
        Me.LabelAppointlevel.Location = New System.Drawing.Point(117, 315)
        Me.LabelAppointlevel.Name = "LabelAppointlevel"
        Me.LabelAppointlevel.Size = New System.Drawing.Size(42, 13)
        Me.LabelAppointlevel.TabIndex = 52
        Me.LabelAppointlevel.Text = "XXXXX"
        '
        'LabelAppointdes
        '
        Me.LabelAppointdes.AutoSize = True
        Me.LabelAppointdes.ForeColor = System.Drawing.Color.Black
        Me.LabelAppointdes.Location = New System.Drawing.Point(117, 292)
        Me.LabelAppointdes.Name = "LabelAppointdes"
        Me.LabelAppointdes.Size = New System.Drawing.Size(42, 13)
        Me.LabelAppointdes.TabIndex = 51
        Me.LabelAppointdes.Text = "XXXXX"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(8, 292)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(103, 13)
        Me.Label26.TabIndex = 50
        Me.Label26.Text = "ประเภทการนัดหมาย"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(429, 292)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 13)
        Me.Label23.TabIndex = 49
        Me.Label23.Text = "ชนิดข้อมูล"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(8, 315)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 13)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "ความสำคัญ"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(429, 315)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 13)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "สถานที่"
        '
        'GridControlAppointdetail
        '
        Me.GridControlAppointdetail.Location = New System.Drawing.Point(8, 341)
        Me.GridControlAppointdetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlAppointdetail.MainView = Me.GridViewAppointdetail
        Me.GridControlAppointdetail.Name = "GridControlAppointdetail"
        Me.GridControlAppointdetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit4, Me.RepositoryItemCalcEdit3})
        Me.GridControlAppointdetail.Size = New System.Drawing.Size(818, 164)
        Me.GridControlAppointdetail.TabIndex = 44
        Me.GridControlAppointdetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAppointdetail})
        '
        'GridViewAppointdetail
        '
        Me.GridViewAppointdetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppointdetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewAppointdetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppointdetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewAppointdetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewAppointdetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppointdetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewAppointdetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewAppointdetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewAppointdetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAppointdetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppointdetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewAppointdetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewAppointdetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewAppointdetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewAppointdetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewAppointdetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewAppointdetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppointdetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewAppointdetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAppointdetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewAppointdetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewAppointdetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppointdetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewAppointdetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAppointdetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewAppointdetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewAppointdetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewAppointdetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewAppointdetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.AppointItem, Me.Appointdetail})
        Me.GridViewAppointdetail.GridControl = Me.GridControlAppointdetail
        Me.GridViewAppointdetail.Name = "GridViewAppointdetail"
        Me.GridViewAppointdetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewAppointdetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewAppointdetail.OptionsCustomization.AllowFilter = False
        Me.GridViewAppointdetail.OptionsCustomization.AllowGroup = False
        Me.GridViewAppointdetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewAppointdetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewAppointdetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewAppointdetail.OptionsView.ShowGroupPanel = False
        Me.GridViewAppointdetail.OptionsView.ShowIndicator = False
        Me.GridViewAppointdetail.PaintStyleName = "Office2003"
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Docno"
        Me.GridColumn10.FieldName = "Docno"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'AppointItem
        '
        Me.AppointItem.Caption = "Item"
        Me.AppointItem.FieldName = "AppointItem"
        Me.AppointItem.Name = "AppointItem"
        '
        'Appointdetail
        '
        Me.Appointdetail.Caption = "รายละเอียด"
        Me.Appointdetail.FieldName = "Appointdetail"
        Me.Appointdetail.Name = "Appointdetail"
        Me.Appointdetail.OptionsColumn.AllowEdit = False
        Me.Appointdetail.OptionsColumn.AllowFocus = False
        Me.Appointdetail.Visible = True
        Me.Appointdetail.VisibleIndex = 0
        '
        'RepositoryItemButtonEdit4
        '
        Me.RepositoryItemButtonEdit4.AutoHeight = False
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(8, 61)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(91, 13)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "ข้อมูลการนัดหมาย"
        '
        'GridControlAppoint
        '
        Me.GridControlAppoint.Location = New System.Drawing.Point(8, 81)
        Me.GridControlAppoint.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlAppoint.MainView = Me.GridViewAppoint
        Me.GridControlAppoint.Name = "GridControlAppoint"
        Me.GridControlAppoint.Size = New System.Drawing.Size(818, 197)
        Me.GridControlAppoint.TabIndex = 42
        Me.GridControlAppoint.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAppoint})
        '
        'GridViewAppoint
        '
        Me.GridViewAppoint.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppoint.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppoint.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewAppoint.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAppoint.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewAppoint.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAppoint.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppoint.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewAppoint.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewAppoint.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewAppoint.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppoint.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppoint.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewAppoint.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAppoint.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewAppoint.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewAppoint.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewAppoint.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewAppoint.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAppoint.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppoint.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppoint.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewAppoint.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppoint.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppoint.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewAppoint.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppoint.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppoint.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewAppoint.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAppoint.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppoint.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAppoint.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewAppoint.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewAppoint.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewAppoint.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppoint.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAppoint.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewAppoint.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAppoint.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewAppoint.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewAppoint.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAppoint.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAppoint.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewAppoint.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewAppoint.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAppoint.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAppoint.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewAppoint.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewAppoint.Appearance.Row.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.Row.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewAppoint.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewAppoint.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAppoint.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewAppoint.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewAppoint.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewAppoint.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewAppoint.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.AppointDocno, Me.GridColumn6, Me.GridColumn9, Me.GridColumn8, Me.Subject, Me.Appointstatus, Me.GridColumn7})
        Me.GridViewAppoint.GridControl = Me.GridControlAppoint
        Me.GridViewAppoint.Name = "GridViewAppoint"
        Me.GridViewAppoint.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewAppoint.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewAppoint.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewAppoint.OptionsCustomization.AllowGroup = False
        Me.GridViewAppoint.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewAppoint.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewAppoint.OptionsView.ShowGroupPanel = False
        Me.GridViewAppoint.PaintStyleName = "Office2003"
        '
        'AppointDocno
        '
        Me.AppointDocno.Caption = "เลขที่เอกสาร"
        Me.AppointDocno.FieldName = "Docno"
        Me.AppointDocno.Name = "AppointDocno"
        Me.AppointDocno.OptionsColumn.AllowEdit = False
        Me.AppointDocno.OptionsColumn.AllowFocus = False
        Me.AppointDocno.Visible = True
        Me.AppointDocno.VisibleIndex = 0
        Me.AppointDocno.Width = 79
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "วันที่"
        Me.GridColumn6.FieldName = "Days"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowFocus = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 1
        Me.GridColumn6.Width = 79
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "เวลา"
        Me.GridColumn9.FieldName = "Times"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowFocus = False
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 2
        Me.GridColumn9.Width = 58
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "ชื่อ"
        Me.GridColumn8.FieldName = "Arname"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowFocus = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 4
        Me.GridColumn8.Width = 236
        '
        'Subject
        '
        Me.Subject.Caption = "หัวข้อการนัด"
        Me.Subject.FieldName = "Subject"
        Me.Subject.Name = "Subject"
        Me.Subject.OptionsColumn.AllowEdit = False
        Me.Subject.OptionsColumn.AllowFocus = False
        Me.Subject.Visible = True
        Me.Subject.VisibleIndex = 5
        Me.Subject.Width = 220
        '
        'Appointstatus
        '
        Me.Appointstatus.Caption = "สถานะ"
        Me.Appointstatus.FieldName = "Appointstatus"
        Me.Appointstatus.Name = "Appointstatus"
        Me.Appointstatus.OptionsColumn.AllowEdit = False
        Me.Appointstatus.OptionsColumn.AllowFocus = False
        Me.Appointstatus.Visible = True
        Me.Appointstatus.VisibleIndex = 6
        Me.Appointstatus.Width = 60
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "รหัส"
        Me.GridColumn7.FieldName = "Arcode"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowFocus = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 3
        Me.GridColumn7.Width = 73
        '
        'BtnSeekAppoint
        '
        Me.BtnSeekAppoint.Image = CType(resources.GetObject("BtnSeekAppoint.Image"), System.Drawing.Image)
        Me.BtnSeekAppoint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekAppoint.Location = New System.Drawing.Point(751, 11)
        Me.BtnSeekAppoint.Name = "BtnSeekAppoint"
        Me.BtnSeekAppoint.Size = New System.Drawing.Size(75, 48)
        Me.BtnSeekAppoint.TabIndex = 41
        Me.BtnSeekAppoint.Text = "ค้น (F7)"
        Me.BtnSeekAppoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekAppoint.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TxtSeekAppoint)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.TxtAppointendday)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.TxtAppointbeginday)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(737, 52)
        Me.GroupBox5.TabIndex = 40
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "เงื่อนไข"
        '
        'TxtSeekAppoint
        '
        Me.TxtSeekAppoint.Location = New System.Drawing.Point(546, 19)
        Me.TxtSeekAppoint.Name = "TxtSeekAppoint"
        Me.TxtSeekAppoint.Size = New System.Drawing.Size(185, 20)
        Me.TxtSeekAppoint.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(421, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "รายละเอียดที่ต้องการค้น"
        '
        'TxtAppointendday
        '
        Me.TxtAppointendday.EditValue = Nothing
        Me.TxtAppointendday.Location = New System.Drawing.Point(280, 19)
        Me.TxtAppointendday.Name = "TxtAppointendday"
        Me.TxtAppointendday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtAppointendday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtAppointendday.Size = New System.Drawing.Size(135, 20)
        Me.TxtAppointendday.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(221, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "ถึงวันที่"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "ตั้งแต่วันที่"
        '
        'TxtAppointbeginday
        '
        Me.TxtAppointbeginday.EditValue = Nothing
        Me.TxtAppointbeginday.Location = New System.Drawing.Point(67, 19)
        Me.TxtAppointbeginday.Name = "TxtAppointbeginday"
        Me.TxtAppointbeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtAppointbeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtAppointbeginday.Size = New System.Drawing.Size(135, 20)
        Me.TxtAppointbeginday.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GridControlMessage)
        Me.TabPage6.Controls.Add(Me.Label30)
        Me.TabPage6.Controls.Add(Me.GridControlMessageDetail)
        Me.TabPage6.Controls.Add(Me.BtnSeekMessage)
        Me.TabPage6.Controls.Add(Me.GroupBox6)
        Me.TabPage6.ImageIndex = 5
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(834, 513)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = " ข่าวสาร องค์กร  "
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GridControlMessage
        '
        Me.GridControlMessage.Location = New System.Drawing.Point(8, 77)
        Me.GridControlMessage.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlMessage.MainView = Me.GridViewMessage
        Me.GridControlMessage.Name = "GridControlMessage"
        Me.GridControlMessage.Size = New System.Drawing.Size(818, 232)
        Me.GridControlMessage.TabIndex = 46
        Me.GridControlMessage.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewMessage})
        '
        'GridViewMessage
        '
        Me.GridViewMessage.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewMessage.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewMessage.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessage.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewMessage.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewMessage.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
    End Sub

End Class
