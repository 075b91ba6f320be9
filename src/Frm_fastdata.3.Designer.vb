Partial Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_fastdata))
        '
        'GridViewNoteDetail
        '
        Me.GridViewNoteDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Noteitem, Me.Notedes, Me.NotedetailDocno})
        Me.GridViewNoteDetail.GridControl = Me.GridControlNoteDetail
        Me.GridViewNoteDetail.Name = "GridViewNoteDetail"
        Me.GridViewNoteDetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewNoteDetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewNoteDetail.OptionsCustomization.AllowFilter = False
        Me.GridViewNoteDetail.OptionsCustomization.AllowGroup = False
        Me.GridViewNoteDetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewNoteDetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewNoteDetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewNoteDetail.OptionsView.ShowGroupPanel = False
        Me.GridViewNoteDetail.OptionsView.ShowIndicator = False
        Me.GridViewNoteDetail.PaintStyleName = "Office2003"
        '
        'Noteitem
        '
        Me.Noteitem.Caption = "No."
        Me.Noteitem.FieldName = "Noteitem"
        Me.Noteitem.Name = "Noteitem"
        Me.Noteitem.OptionsColumn.AllowEdit = False
        Me.Noteitem.OptionsColumn.AllowFocus = False
        Me.Noteitem.Width = 53
        '
        'Notedes
        '
        Me.Notedes.Caption = "รายละเอียด"
        Me.Notedes.FieldName = "Notedes"
        Me.Notedes.Name = "Notedes"
        Me.Notedes.OptionsColumn.AllowEdit = False
        Me.Notedes.OptionsColumn.AllowFocus = False
        Me.Notedes.Visible = True
        Me.Notedes.VisibleIndex = 0
        Me.Notedes.Width = 763
        '
        'NotedetailDocno
        '
        Me.NotedetailDocno.Caption = "Docno"
        Me.NotedetailDocno.FieldName = "Docno"
        Me.NotedetailDocno.Name = "NotedetailDocno"
        '
        'RepositoryItemButtonEdit7
        '
        Me.RepositoryItemButtonEdit7.AutoHeight = False
        Me.RepositoryItemButtonEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit7.Name = "RepositoryItemButtonEdit7"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'BtnSeekNote
        '
        Me.BtnSeekNote.Image = CType(resources.GetObject("BtnSeekNote.Image"), System.Drawing.Image)
        Me.BtnSeekNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekNote.Location = New System.Drawing.Point(751, 10)
        Me.BtnSeekNote.Name = "BtnSeekNote"
        Me.BtnSeekNote.Size = New System.Drawing.Size(75, 48)
        Me.BtnSeekNote.TabIndex = 37
        Me.BtnSeekNote.Text = "ค้น (F7)"
        Me.BtnSeekNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekNote.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ComboNoteactive)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.TxtNoteendday)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TxtNotebeginday)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(737, 52)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "เงื่อนไข"
        '
        'ComboNoteactive
        '
        Me.ComboNoteactive.FormattingEnabled = True
        Me.ComboNoteactive.Items.AddRange(New Object() {"1 = Active", "2 = Close"})
        Me.ComboNoteactive.Location = New System.Drawing.Point(578, 19)
        Me.ComboNoteactive.Name = "ComboNoteactive"
        Me.ComboNoteactive.Size = New System.Drawing.Size(153, 21)
        Me.ComboNoteactive.TabIndex = 491
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(534, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 492
        Me.Label7.Text = "สถานะ"
        '
        'TxtNoteendday
        '
        Me.TxtNoteendday.EditValue = Nothing
        Me.TxtNoteendday.Location = New System.Drawing.Point(280, 19)
        Me.TxtNoteendday.Name = "TxtNoteendday"
        Me.TxtNoteendday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtNoteendday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtNoteendday.Size = New System.Drawing.Size(135, 20)
        Me.TxtNoteendday.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(221, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "ถึงวันที่"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "ตั้งแต่วันที่"
        '
        'TxtNotebeginday
        '
        Me.TxtNotebeginday.EditValue = Nothing
        Me.TxtNotebeginday.Location = New System.Drawing.Point(67, 19)
        Me.TxtNotebeginday.Name = "TxtNotebeginday"
        Me.TxtNotebeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtNotebeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtNotebeginday.Size = New System.Drawing.Size(135, 20)
        Me.TxtNotebeginday.TabIndex = 0
        '
        'GridControlNote
        '
        Me.GridControlNote.Location = New System.Drawing.Point(8, 81)
        Me.GridControlNote.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlNote.MainView = Me.GridViewNote
        Me.GridControlNote.Name = "GridControlNote"
        Me.GridControlNote.Size = New System.Drawing.Size(818, 228)
        Me.GridControlNote.TabIndex = 22
        Me.GridControlNote.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewNote})
        '
        'GridViewNote
        '
        Me.GridViewNote.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNote.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNote.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewNote.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewNote.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewNote.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewNote.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewNote.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewNote.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNote.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewNote.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewNote.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewNote.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewNote.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewNote.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewNote.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewNote.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewNote.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNote.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNote.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewNote.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewNote.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewNote.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewNote.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewNote.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewNote.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewNote.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewNote.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewNote.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewNote.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewNote.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewNote.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewNote.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewNote.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewNote.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewNote.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNote.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNote.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewNote.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewNote.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewNote.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNote.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNote.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewNote.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewNote.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewNote.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNote.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNote.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewNote.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewNote.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewNote.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewNote.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewNote.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewNote.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNote.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNote.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewNote.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewNote.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewNote.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewNote.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewNote.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNote.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNote.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewNote.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNote.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewNote.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewNote.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewNote.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewNote.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNote.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewNote.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewNote.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewNote.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewNote.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewNote.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewNote.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewNote.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewNote.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewNote.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewNote.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewNote.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewNote.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewNote.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewNote.Appearance.Row.Options.UseBackColor = True
        Me.GridViewNote.Appearance.Row.Options.UseForeColor = True
        Me.GridViewNote.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewNote.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewNote.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewNote.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewNote.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewNote.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewNote.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewNote.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewNote.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.NoteDocno, Me.NoteDays, Me.Notesubject, Me.Noteactive})
        Me.GridViewNote.GridControl = Me.GridControlNote
        Me.GridViewNote.Name = "GridViewNote"
        Me.GridViewNote.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewNote.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewNote.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewNote.OptionsCustomization.AllowGroup = False
        Me.GridViewNote.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewNote.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewNote.OptionsView.ShowGroupPanel = False
        Me.GridViewNote.PaintStyleName = "Office2003"
        '
        'NoteDocno
        '
        Me.NoteDocno.Caption = "เลขที่เอกสาร"
        Me.NoteDocno.FieldName = "Docno"
        Me.NoteDocno.Name = "NoteDocno"
        Me.NoteDocno.OptionsColumn.AllowEdit = False
        Me.NoteDocno.OptionsColumn.AllowFocus = False
        Me.NoteDocno.Visible = True
        Me.NoteDocno.VisibleIndex = 0
        Me.NoteDocno.Width = 150
        '
        'NoteDays
        '
        Me.NoteDays.Caption = "วันที่"
        Me.NoteDays.FieldName = "Days"
        Me.NoteDays.Name = "NoteDays"
        Me.NoteDays.OptionsColumn.AllowEdit = False
        Me.NoteDays.OptionsColumn.AllowFocus = False
        Me.NoteDays.Visible = True
        Me.NoteDays.VisibleIndex = 1
        Me.NoteDays.Width = 146
        '
        'Notesubject
        '
        Me.Notesubject.Caption = "หัวข้อ"
        Me.Notesubject.FieldName = "Notesubject"
        Me.Notesubject.Name = "Notesubject"
        Me.Notesubject.OptionsColumn.AllowEdit = False
        Me.Notesubject.OptionsColumn.AllowFocus = False
        Me.Notesubject.Visible = True
        Me.Notesubject.VisibleIndex = 2
        Me.Notesubject.Width = 359
        '
        'Noteactive
        '
        Me.Noteactive.Caption = "สถานะ"
        Me.Noteactive.FieldName = "Noteactive"
        Me.Noteactive.Name = "Noteactive"
        Me.Noteactive.OptionsColumn.AllowEdit = False
        Me.Noteactive.OptionsColumn.AllowFocus = False
        Me.Noteactive.Visible = True
        Me.Noteactive.VisibleIndex = 3
        Me.Noteactive.Width = 100
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.LabelSector)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.LabelProblem)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.LabelContact)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.GridControlCallcenterdetail)
        Me.TabPage4.Controls.Add(Me.BtnSeekCallcenter)
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.GridControlCallcenter)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(834, 513)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = " การติดต่อ   "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'LabelSector
        '
        Me.LabelSector.AutoSize = True
        Me.LabelSector.ForeColor = System.Drawing.Color.Black
        Me.LabelSector.Location = New System.Drawing.Point(489, 292)
        Me.LabelSector.Name = "LabelSector"
        Me.LabelSector.Size = New System.Drawing.Size(42, 13)
        Me.LabelSector.TabIndex = 47
        Me.LabelSector.Text = "XXXXX"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(429, 292)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(54, 13)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "ชนิดข้อมูล"
        '
        'LabelProblem
        '
        Me.LabelProblem.AutoSize = True
        Me.LabelProblem.ForeColor = System.Drawing.Color.Black
        Me.LabelProblem.Location = New System.Drawing.Point(85, 315)
        Me.LabelProblem.Name = "LabelProblem"
        Me.LabelProblem.Size = New System.Drawing.Size(42, 13)
        Me.LabelProblem.TabIndex = 45
        Me.LabelProblem.Text = "XXXXX"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(8, 315)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 13)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "รหัสปัญหา"
        '
        'LabelContact
        '
        Me.LabelContact.AutoSize = True
        Me.LabelContact.ForeColor = System.Drawing.Color.Black
        Me.LabelContact.Location = New System.Drawing.Point(85, 292)
        Me.LabelContact.Name = "LabelContact"
        Me.LabelContact.Size = New System.Drawing.Size(42, 13)
        Me.LabelContact.TabIndex = 43
        Me.LabelContact.Text = "XXXXX"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(8, 292)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "รหัสการติดต่อ"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(8, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "ข้อมูลการติดต่อ"
        '
        'GridControlCallcenterdetail
        '
        Me.GridControlCallcenterdetail.Location = New System.Drawing.Point(8, 341)
        Me.GridControlCallcenterdetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCallcenterdetail.MainView = Me.GridViewCallcenterdetail
        Me.GridControlCallcenterdetail.Name = "GridControlCallcenterdetail"
        Me.GridControlCallcenterdetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit3, Me.RepositoryItemCalcEdit2})
        Me.GridControlCallcenterdetail.Size = New System.Drawing.Size(818, 164)
        Me.GridControlCallcenterdetail.TabIndex = 40
        Me.GridControlCallcenterdetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCallcenterdetail})
        '
        'GridViewCallcenterdetail
        '
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCallcenterdetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewCallcenterdetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenterdetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCallcenterdetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCallcenterdetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewCallcenterdetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCallcenterdetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenterdetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCallcenterdetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCallcenterdetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCallcenterdetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCallcenterdetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenterdetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCallcenterdetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCallcenterdetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCallcenterdetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCallcenterdetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenterdetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCallcenterdetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCallcenterdetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCallcenterdetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCallcenterdetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCallcenterdetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CallDocno, Me.Callitem, Me.Calldes})
        Me.GridViewCallcenterdetail.GridControl = Me.GridControlCallcenterdetail
        Me.GridViewCallcenterdetail.Name = "GridViewCallcenterdetail"
        Me.GridViewCallcenterdetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCallcenterdetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCallcenterdetail.OptionsCustomization.AllowFilter = False
        Me.GridViewCallcenterdetail.OptionsCustomization.AllowGroup = False
        Me.GridViewCallcenterdetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewCallcenterdetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCallcenterdetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCallcenterdetail.OptionsView.ShowGroupPanel = False
        Me.GridViewCallcenterdetail.OptionsView.ShowIndicator = False
        Me.GridViewCallcenterdetail.PaintStyleName = "Office2003"
        '
        'CallDocno
        '
        Me.CallDocno.Caption = "Docno"
        Me.CallDocno.FieldName = "Docno"
        Me.CallDocno.Name = "CallDocno"
        '
        'Callitem
        '
        Me.Callitem.Caption = "Item"
        Me.Callitem.FieldName = "Callitem"
        Me.Callitem.Name = "Callitem"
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
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'BtnSeekCallcenter
        '
        Me.BtnSeekCallcenter.Image = CType(resources.GetObject("BtnSeekCallcenter.Image"), System.Drawing.Image)
        Me.BtnSeekCallcenter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekCallcenter.Location = New System.Drawing.Point(751, 11)
        Me.BtnSeekCallcenter.Name = "BtnSeekCallcenter"
        Me.BtnSeekCallcenter.Size = New System.Drawing.Size(75, 48)
        Me.BtnSeekCallcenter.TabIndex = 39
        Me.BtnSeekCallcenter.Text = "ค้น (F7)"
        Me.BtnSeekCallcenter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekCallcenter.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TxtSeekCallcenter)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.TxtCallendday)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.TxtCallbeginday)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(737, 52)
        Me.GroupBox4.TabIndex = 38
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "เงื่อนไข"
        '
        'TxtSeekCallcenter
        '
        Me.TxtSeekCallcenter.Location = New System.Drawing.Point(546, 19)
        Me.TxtSeekCallcenter.Name = "TxtSeekCallcenter"
        Me.TxtSeekCallcenter.Size = New System.Drawing.Size(185, 20)
        Me.TxtSeekCallcenter.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(421, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "รายละเอียดที่ต้องการค้น"
        '
        'TxtCallendday
        '
        Me.TxtCallendday.EditValue = Nothing
        Me.TxtCallendday.Location = New System.Drawing.Point(280, 19)
        Me.TxtCallendday.Name = "TxtCallendday"
        Me.TxtCallendday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCallendday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtCallendday.Size = New System.Drawing.Size(135, 20)
        Me.TxtCallendday.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(221, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "ถึงวันที่"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "ตั้งแต่วันที่"
        '
        'TxtCallbeginday
        '
        Me.TxtCallbeginday.EditValue = Nothing
        Me.TxtCallbeginday.Location = New System.Drawing.Point(67, 19)
        Me.TxtCallbeginday.Name = "TxtCallbeginday"
        Me.TxtCallbeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCallbeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtCallbeginday.Size = New System.Drawing.Size(135, 20)
        Me.TxtCallbeginday.TabIndex = 0
        '
        'GridControlCallcenter
        '
        Me.GridControlCallcenter.Location = New System.Drawing.Point(8, 81)
        Me.GridControlCallcenter.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCallcenter.MainView = Me.GridViewCallcenter
        Me.GridControlCallcenter.Name = "GridControlCallcenter"
        Me.GridControlCallcenter.Size = New System.Drawing.Size(818, 197)
        Me.GridControlCallcenter.TabIndex = 22
        Me.GridControlCallcenter.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCallcenter})
        '
        'GridViewCallcenter
        '
        Me.GridViewCallcenter.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenter.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenter.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenter.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenter.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCallcenter.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCallcenter.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewCallcenter.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCallcenter.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenter.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCallcenter.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewCallcenter.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCallcenter.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenter.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCallcenter.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCallcenter.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewCallcenter.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCallcenter.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenter.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCallcenter.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCallcenter.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenter.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenter.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCallcenter.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenter.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenter.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCallcenter.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCallcenter.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCallcenter.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenter.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCallcenter.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCallcenter.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCallcenter.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCallcenter.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCallcenter.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCallcenter.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCallcenter.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
    End Sub

End Class
