Partial Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    'หมายเหตุ: ต่อไปนี้เป็นส่วนหนึ่งของ Windows Forms Designer
    'สามารถแก้ไขได้โดยใช้ Windows Forms Designer  
    'ห้ามดัดแปลงด้วยการใช้ตัวแก้ไขรหัส
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_fastdata))
        '
        'GridViewArcode
        '
        Me.GridViewArcode.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewArcode.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArcode.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArcode.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArcode.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewArcode.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewArcode.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewArcode.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArcode.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArcode.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewArcode.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArcode.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArcode.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewArcode.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewArcode.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArcode.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArcode.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewArcode.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.Row.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.Row.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewArcode.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewArcode.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArcode.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewArcode.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewArcode.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Arcode, Me.Artitle, Me.Arname, Me.Arnickname, Me.Artel, Me.Armobile, Me.Arprovince})
        Me.GridViewArcode.GridControl = Me.GridControlArcode
        Me.GridViewArcode.Name = "GridViewArcode"
        Me.GridViewArcode.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewArcode.OptionsCustomization.AllowFilter = False
        Me.GridViewArcode.OptionsCustomization.AllowGroup = False
        Me.GridViewArcode.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewArcode.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewArcode.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewArcode.OptionsView.ShowGroupPanel = False
        Me.GridViewArcode.OptionsView.ShowIndicator = False
        Me.GridViewArcode.PaintStyleName = "Office2003"
        '
        'Arcode
        '
        Me.Arcode.Caption = "รหัสลูกค้า"
        Me.Arcode.FieldName = "Arcode"
        Me.Arcode.Name = "Arcode"
        Me.Arcode.OptionsColumn.AllowEdit = False
        Me.Arcode.OptionsColumn.AllowFocus = False
        Me.Arcode.Visible = True
        Me.Arcode.VisibleIndex = 0
        Me.Arcode.Width = 84
        '
        'Artitle
        '
        Me.Artitle.Caption = "คำนำหน้าชื่อ"
        Me.Artitle.FieldName = "Artitle"
        Me.Artitle.Name = "Artitle"
        Me.Artitle.OptionsColumn.AllowEdit = False
        Me.Artitle.OptionsColumn.AllowFocus = False
        Me.Artitle.Visible = True
        Me.Artitle.VisibleIndex = 1
        Me.Artitle.Width = 84
        '
        'Arname
        '
        Me.Arname.Caption = "ชื่อ"
        Me.Arname.FieldName = "Arname"
        Me.Arname.Name = "Arname"
        Me.Arname.OptionsColumn.AllowEdit = False
        Me.Arname.OptionsColumn.AllowFocus = False
        Me.Arname.Visible = True
        Me.Arname.VisibleIndex = 2
        Me.Arname.Width = 190
        '
        'Arnickname
        '
        Me.Arnickname.Caption = "ชื่อเล่น"
        Me.Arnickname.FieldName = "Arnickname"
        Me.Arnickname.Name = "Arnickname"
        Me.Arnickname.OptionsColumn.AllowEdit = False
        Me.Arnickname.OptionsColumn.AllowFocus = False
        Me.Arnickname.Visible = True
        Me.Arnickname.VisibleIndex = 3
        Me.Arnickname.Width = 77
        '
        'Artel
        '
        Me.Artel.Caption = "โทรศัพท์"
        Me.Artel.FieldName = "Artel"
        Me.Artel.Name = "Artel"
        Me.Artel.OptionsColumn.AllowEdit = False
        Me.Artel.OptionsColumn.AllowFocus = False
        Me.Artel.Visible = True
        Me.Artel.VisibleIndex = 4
        Me.Artel.Width = 153
        '
        'Armobile
        '
        Me.Armobile.Caption = "มือถือ"
        Me.Armobile.FieldName = "Armobile"
        Me.Armobile.Name = "Armobile"
        Me.Armobile.OptionsColumn.AllowEdit = False
        Me.Armobile.OptionsColumn.AllowFocus = False
        Me.Armobile.Visible = True
        Me.Armobile.VisibleIndex = 5
        Me.Armobile.Width = 134
        '
        'Arprovince
        '
        Me.Arprovince.Caption = "จังหวัด"
        Me.Arprovince.FieldName = "Arprovince"
        Me.Arprovince.Name = "Arprovince"
        Me.Arprovince.OptionsColumn.AllowEdit = False
        Me.Arprovince.OptionsColumn.AllowFocus = False
        Me.Arprovince.Visible = True
        Me.Arprovince.VisibleIndex = 6
        Me.Arprovince.Width = 94
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ComboTaskstatus)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.GridControlTaskdetail)
        Me.TabPage2.Controls.Add(Me.TxtTaskendday)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.GridControlTask)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.BtnSeekTask)
        Me.TabPage2.Controls.Add(Me.TxtTaskbeginday)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(834, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = " งาน         "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GridControlTaskdetail
        '
        Me.GridControlTaskdetail.Location = New System.Drawing.Point(8, 323)
        Me.GridControlTaskdetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlTaskdetail.MainView = Me.GridViewTaskdetail
        Me.GridControlTaskdetail.Name = "GridControlTaskdetail"
        Me.GridControlTaskdetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2})
        Me.GridControlTaskdetail.Size = New System.Drawing.Size(818, 183)
        Me.GridControlTaskdetail.TabIndex = 40
        Me.GridControlTaskdetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewTaskdetail})
        '
        'GridViewTaskdetail
        '
        Me.GridViewTaskdetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskdetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewTaskdetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskdetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewTaskdetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewTaskdetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskdetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewTaskdetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewTaskdetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewTaskdetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewTaskdetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskdetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewTaskdetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewTaskdetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewTaskdetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewTaskdetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewTaskdetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewTaskdetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewTaskdetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewTaskdetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewTaskdetail.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewTaskdetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewTaskdetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewTaskdetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewTaskdetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewTaskdetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewTaskdetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewTaskdetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewTaskdetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewTaskdetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewTaskdetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewTaskdetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TaskDocnodetail, Me.Taskdes})
        Me.GridViewTaskdetail.GridControl = Me.GridControlTaskdetail
        Me.GridViewTaskdetail.Name = "GridViewTaskdetail"
        Me.GridViewTaskdetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewTaskdetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTaskdetail.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewTaskdetail.OptionsCustomization.AllowGroup = False
        Me.GridViewTaskdetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewTaskdetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewTaskdetail.OptionsView.ShowGroupPanel = False
        Me.GridViewTaskdetail.PaintStyleName = "Office2003"
        '
        'TaskDocnodetail
        '
        Me.TaskDocnodetail.Caption = "Docno"
        Me.TaskDocnodetail.FieldName = "Docno"
        Me.TaskDocnodetail.Name = "TaskDocnodetail"
        Me.TaskDocnodetail.OptionsColumn.AllowEdit = False
        Me.TaskDocnodetail.OptionsColumn.AllowFocus = False
        Me.TaskDocnodetail.Width = 73
        '
        'Taskdes
        '
        Me.Taskdes.Caption = "รายละเอียด"
        Me.Taskdes.FieldName = "Taskdes"
        Me.Taskdes.Name = "Taskdes"
        Me.Taskdes.OptionsColumn.AllowEdit = False
        Me.Taskdes.OptionsColumn.AllowFocus = False
        Me.Taskdes.Visible = True
        Me.Taskdes.VisibleIndex = 0
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(8, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "ข้อมูลงาน"
        '
        'GridControlTask
        '
        Me.GridControlTask.Location = New System.Drawing.Point(8, 81)
        Me.GridControlTask.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlTask.MainView = Me.GridViewTask
        Me.GridControlTask.Name = "GridControlTask"
        Me.GridControlTask.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3})
        Me.GridControlTask.Size = New System.Drawing.Size(818, 236)
        Me.GridControlTask.TabIndex = 36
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
        Me.GridViewTask.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.TaskDocno, Me.Dateupdate, Me.TaskArcode, Me.Taskname, Me.Tasksubject, Me.Taskstatus, Me.Percentcomplete})
        Me.GridViewTask.GridControl = Me.GridControlTask
        Me.GridViewTask.Name = "GridViewTask"
        Me.GridViewTask.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewTask.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewTask.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewTask.OptionsCustomization.AllowGroup = False
        Me.GridViewTask.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewTask.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewTask.OptionsView.ShowGroupPanel = False
        Me.GridViewTask.PaintStyleName = "Office2003"
        '
        'TaskDocno
        '
        Me.TaskDocno.Caption = "เลขที่เอกสาร"
        Me.TaskDocno.FieldName = "Docno"
        Me.TaskDocno.Name = "TaskDocno"
        Me.TaskDocno.OptionsColumn.AllowEdit = False
        Me.TaskDocno.OptionsColumn.AllowFocus = False
        Me.TaskDocno.Visible = True
        Me.TaskDocno.VisibleIndex = 0
        Me.TaskDocno.Width = 90
        '
        'Dateupdate
        '
        Me.Dateupdate.Caption = "วันที่ปรับปรุง"
        Me.Dateupdate.FieldName = "Dateupdate"
        Me.Dateupdate.Name = "Dateupdate"
        Me.Dateupdate.OptionsColumn.AllowEdit = False
        Me.Dateupdate.OptionsColumn.AllowFocus = False
        Me.Dateupdate.Visible = True
        Me.Dateupdate.VisibleIndex = 1
        Me.Dateupdate.Width = 79
        '
        'TaskArcode
        '
        Me.TaskArcode.Caption = "รหัสลูกค้า"
        Me.TaskArcode.FieldName = "Arcode"
        Me.TaskArcode.Name = "TaskArcode"
        Me.TaskArcode.OptionsColumn.AllowEdit = False
        Me.TaskArcode.OptionsColumn.AllowFocus = False
        Me.TaskArcode.Visible = True
        Me.TaskArcode.VisibleIndex = 2
        Me.TaskArcode.Width = 79
        '
        'Taskname
        '
        Me.Taskname.Caption = "ชื่อ"
        Me.Taskname.FieldName = "Arname"
        Me.Taskname.Name = "Taskname"
        Me.Taskname.OptionsColumn.AllowEdit = False
        Me.Taskname.OptionsColumn.AllowFocus = False
        Me.Taskname.Visible = True
        Me.Taskname.VisibleIndex = 3
        Me.Taskname.Width = 180
        '
        'Tasksubject
        '
        Me.Tasksubject.Caption = "หัวข้องาน"
        Me.Tasksubject.FieldName = "Tasksubject"
        Me.Tasksubject.Name = "Tasksubject"
        Me.Tasksubject.OptionsColumn.AllowEdit = False
        Me.Tasksubject.OptionsColumn.AllowFocus = False
        Me.Tasksubject.Visible = True
        Me.Tasksubject.VisibleIndex = 4
        Me.Tasksubject.Width = 232
        '
        'Taskstatus
        '
        Me.Taskstatus.Caption = "สถานะ"
        Me.Taskstatus.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.Taskstatus.FieldName = "Taskstatus"
        Me.Taskstatus.Name = "Taskstatus"
        Me.Taskstatus.OptionsColumn.AllowEdit = False
        Me.Taskstatus.OptionsColumn.AllowFocus = False
        Me.Taskstatus.Visible = True
        Me.Taskstatus.VisibleIndex = 5
        Me.Taskstatus.Width = 73
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'Percentcomplete
        '
        Me.Percentcomplete.Caption = "%"
        Me.Percentcomplete.FieldName = "Percentcomplete"
        Me.Percentcomplete.Name = "Percentcomplete"
        Me.Percentcomplete.OptionsColumn.AllowEdit = False
        Me.Percentcomplete.OptionsColumn.AllowFocus = False
        Me.Percentcomplete.Visible = True
        Me.Percentcomplete.VisibleIndex = 6
        Me.Percentcomplete.Width = 68
        '
        'BtnSeekTask
        '
        Me.BtnSeekTask.Image = CType(resources.GetObject("BtnSeekTask.Image"), System.Drawing.Image)
        Me.BtnSeekTask.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekTask.Location = New System.Drawing.Point(751, 10)
        Me.BtnSeekTask.Name = "BtnSeekTask"
        Me.BtnSeekTask.Size = New System.Drawing.Size(75, 48)
        Me.BtnSeekTask.TabIndex = 35
        Me.BtnSeekTask.Text = "ค้น (F7)"
        Me.BtnSeekTask.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekTask.UseVisualStyleBackColor = True
        '
        'ComboTaskstatus
        '
        Me.ComboTaskstatus.FormattingEnabled = True
        Me.ComboTaskstatus.Items.AddRange(New Object() {"ALL", "1 = ยังไม่เริ่ม", "2 = กำลังทำ", "3 = รอ", "4 = งานเสร็จ", "5 = ยกเลิก"})
        Me.ComboTaskstatus.Location = New System.Drawing.Point(580, 25)
        Me.ComboTaskstatus.Name = "ComboTaskstatus"
        Me.ComboTaskstatus.Size = New System.Drawing.Size(153, 21)
        Me.ComboTaskstatus.TabIndex = 491
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(536, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 492
        Me.Label21.Text = "สถานะ"
        '
        'TxtTaskendday
        '
        Me.TxtTaskendday.EditValue = Nothing
        Me.TxtTaskendday.Location = New System.Drawing.Point(282, 25)
        Me.TxtTaskendday.Name = "TxtTaskendday"
        Me.TxtTaskendday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaskendday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtTaskendday.Size = New System.Drawing.Size(135, 20)
        Me.TxtTaskendday.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(223, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "ถึงวันที่"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "ตั้งแต่วันที่"
        '
        'TxtTaskbeginday
        '
        Me.TxtTaskbeginday.EditValue = Nothing
        Me.TxtTaskbeginday.Location = New System.Drawing.Point(69, 25)
        Me.TxtTaskbeginday.Name = "TxtTaskbeginday"
        Me.TxtTaskbeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaskbeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtTaskbeginday.Size = New System.Drawing.Size(135, 20)
        Me.TxtTaskbeginday.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.GridControlNoteDetail)
        Me.TabPage3.Controls.Add(Me.BtnSeekNote)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GridControlNote)
        Me.TabPage3.ImageKey = "editpaste.png"
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(834, 513)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = " "
        Me.TabPage3.Text = " โน๊ต         "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(8, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "ข้อมูลโน๊ต"
        '
        'GridControlNoteDetail
        '
        Me.GridControlNoteDetail.Location = New System.Drawing.Point(8, 315)
        Me.GridControlNoteDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlNoteDetail.MainView = Me.GridViewNoteDetail
        Me.GridControlNoteDetail.Name = "GridControlNoteDetail"
        Me.GridControlNoteDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit7, Me.RepositoryItemCalcEdit1})
        Me.GridControlNoteDetail.Size = New System.Drawing.Size(818, 190)
        Me.GridControlNoteDetail.TabIndex = 38
        Me.GridControlNoteDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewNoteDetail})
        '
        'GridViewNoteDetail
        '
        Me.GridViewNoteDetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNoteDetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewNoteDetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNoteDetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewNoteDetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewNoteDetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNoteDetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewNoteDetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewNoteDetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewNoteDetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewNoteDetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNoteDetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewNoteDetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewNoteDetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewNoteDetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewNoteDetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewNoteDetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewNoteDetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewNoteDetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewNoteDetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewNoteDetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewNoteDetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewNoteDetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewNoteDetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewNoteDetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewNoteDetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewNoteDetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewNoteDetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewNoteDetail.Appearance.VertLine.Options.UseBackColor = True
    End Sub

End Class
