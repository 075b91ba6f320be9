Partial Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode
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
        Me.GridViewCallcenter.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Docno, Me.Days, Me.Times, Me.Arcontactnames, Me.Problemdes, Me.Usercode, Me.Contactdes, Me.Remoteservice})
        Me.GridViewCallcenter.GridControl = Me.GridControlCallcenter
        Me.GridViewCallcenter.Name = "GridViewCallcenter"
        Me.GridViewCallcenter.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCallcenter.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCallcenter.OptionsCustomization.AllowGroup = False
        Me.GridViewCallcenter.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCallcenter.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCallcenter.OptionsView.ShowGroupPanel = False
        Me.GridViewCallcenter.PaintStyleName = "Office2003"
        '
        'Docno
        '
        Me.Docno.Caption = "เลขที่เอกสาร"
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.OptionsColumn.AllowEdit = False
        Me.Docno.OptionsColumn.AllowFocus = False
        Me.Docno.OptionsColumn.FixedWidth = True
        Me.Docno.Visible = True
        Me.Docno.VisibleIndex = 0
        Me.Docno.Width = 78
        '
        'Days
        '
        Me.Days.Caption = "วันที่บันทึก"
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowEdit = False
        Me.Days.OptionsColumn.AllowFocus = False
        Me.Days.OptionsColumn.FixedWidth = True
        Me.Days.Visible = True
        Me.Days.VisibleIndex = 1
        Me.Days.Width = 70
        '
        'Times
        '
        Me.Times.Caption = "เวลา"
        Me.Times.FieldName = "Times"
        Me.Times.Name = "Times"
        Me.Times.OptionsColumn.AllowEdit = False
        Me.Times.OptionsColumn.AllowFocus = False
        Me.Times.OptionsColumn.FixedWidth = True
        Me.Times.Visible = True
        Me.Times.VisibleIndex = 2
        Me.Times.Width = 45
        '
        'Arcontactnames
        '
        Me.Arcontactnames.Caption = "ชื่อผู้ติดต่อ"
        Me.Arcontactnames.FieldName = "Arcontactname"
        Me.Arcontactnames.Name = "Arcontactnames"
        Me.Arcontactnames.OptionsColumn.AllowEdit = False
        Me.Arcontactnames.OptionsColumn.AllowFocus = False
        Me.Arcontactnames.OptionsColumn.FixedWidth = True
        Me.Arcontactnames.Visible = True
        Me.Arcontactnames.VisibleIndex = 4
        Me.Arcontactnames.Width = 115
        '
        'Problemdes
        '
        Me.Problemdes.Caption = "ปัญหา"
        Me.Problemdes.FieldName = "Problemdes"
        Me.Problemdes.Name = "Problemdes"
        Me.Problemdes.OptionsColumn.AllowEdit = False
        Me.Problemdes.OptionsColumn.AllowFocus = False
        Me.Problemdes.OptionsColumn.FixedWidth = True
        Me.Problemdes.Visible = True
        Me.Problemdes.VisibleIndex = 5
        Me.Problemdes.Width = 182
        '
        'Usercode
        '
        Me.Usercode.Caption = "ผู้บันทึก"
        Me.Usercode.FieldName = "Usercode"
        Me.Usercode.Name = "Usercode"
        Me.Usercode.OptionsColumn.AllowEdit = False
        Me.Usercode.OptionsColumn.AllowFocus = False
        Me.Usercode.Visible = True
        Me.Usercode.VisibleIndex = 7
        Me.Usercode.Width = 60
        '
        'Contactdes
        '
        Me.Contactdes.Caption = "เรื่องที่ติดต่อ"
        Me.Contactdes.FieldName = "Contactdes"
        Me.Contactdes.Name = "Contactdes"
        Me.Contactdes.OptionsColumn.AllowEdit = False
        Me.Contactdes.OptionsColumn.AllowFocus = False
        Me.Contactdes.Visible = True
        Me.Contactdes.VisibleIndex = 3
        Me.Contactdes.Width = 198
        '
        'Remoteservice
        '
        Me.Remoteservice.Caption = "Remote"
        Me.Remoteservice.FieldName = "Remoteservice"
        Me.Remoteservice.Name = "Remoteservice"
        Me.Remoteservice.OptionsColumn.AllowEdit = False
        Me.Remoteservice.OptionsColumn.AllowFocus = False
        Me.Remoteservice.Visible = True
        Me.Remoteservice.VisibleIndex = 6
        Me.Remoteservice.Width = 58
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GridControlArappointDetail)
        Me.TabPage7.Controls.Add(Me.GridControlArappoint)
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(830, 508)
        Me.TabPage7.TabIndex = 8
        Me.TabPage7.Text = "ประวัติการนัดหมาย"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GridControlArappointDetail
        '
        GridLevelNode1.RelationName = "Level1"
        Me.GridControlArappointDetail.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.GridControlArappointDetail.Location = New System.Drawing.Point(6, 365)
        Me.GridControlArappointDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlArappointDetail.MainView = Me.GridViewArappointDetail
        Me.GridControlArappointDetail.Name = "GridControlArappointDetail"
        Me.GridControlArappointDetail.Size = New System.Drawing.Size(818, 139)
        Me.GridControlArappointDetail.TabIndex = 411
        Me.GridControlArappointDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewArappointDetail})
        '
        'GridViewArappointDetail
        '
        Me.GridViewArappointDetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappointDetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewArappointDetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappointDetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewArappointDetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewArappointDetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappointDetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewArappointDetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewArappointDetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewArappointDetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArappointDetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappointDetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewArappointDetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewArappointDetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewArappointDetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewArappointDetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewArappointDetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewArappointDetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappointDetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewArappointDetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArappointDetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewArappointDetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewArappointDetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappointDetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewArappointDetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArappointDetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewArappointDetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewArappointDetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewArappointDetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewArappointDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.AppointItem, Me.Appointdetail})
        Me.GridViewArappointDetail.GridControl = Me.GridControlArappointDetail
        Me.GridViewArappointDetail.Name = "GridViewArappointDetail"
        Me.GridViewArappointDetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewArappointDetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewArappointDetail.OptionsCustomization.AllowFilter = False
        Me.GridViewArappointDetail.OptionsCustomization.AllowGroup = False
        Me.GridViewArappointDetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewArappointDetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewArappointDetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewArappointDetail.OptionsView.ShowGroupPanel = False
        Me.GridViewArappointDetail.OptionsView.ShowIndicator = False
        Me.GridViewArappointDetail.PaintStyleName = "Office2003"
        '
        'AppointItem
        '
        Me.AppointItem.Caption = "No."
        Me.AppointItem.FieldName = "AppointItem"
        Me.AppointItem.Name = "AppointItem"
        Me.AppointItem.OptionsColumn.AllowEdit = False
        Me.AppointItem.OptionsColumn.AllowFocus = False
        Me.AppointItem.Visible = True
        Me.AppointItem.VisibleIndex = 0
        Me.AppointItem.Width = 41
        '
        'Appointdetail
        '
        Me.Appointdetail.Caption = "รายละเอียด"
        Me.Appointdetail.FieldName = "Appointdetail"
        Me.Appointdetail.Name = "Appointdetail"
        Me.Appointdetail.OptionsColumn.AllowEdit = False
        Me.Appointdetail.OptionsColumn.AllowFocus = False
        Me.Appointdetail.Visible = True
        Me.Appointdetail.VisibleIndex = 1
        Me.Appointdetail.Width = 775
        '
        'GridControlArappoint
        '
        Me.GridControlArappoint.Location = New System.Drawing.Point(6, 23)
        Me.GridControlArappoint.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlArappoint.MainView = Me.GridViewArappoint
        Me.GridControlArappoint.Name = "GridControlArappoint"
        Me.GridControlArappoint.Size = New System.Drawing.Size(818, 317)
        Me.GridControlArappoint.TabIndex = 410
        Me.GridControlArappoint.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewArappoint})
        '
        'GridViewArappoint
        '
        Me.GridViewArappoint.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappoint.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappoint.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewArappoint.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArappoint.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewArappoint.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArappoint.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappoint.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewArappoint.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewArappoint.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewArappoint.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappoint.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappoint.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewArappoint.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArappoint.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewArappoint.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewArappoint.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewArappoint.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewArappoint.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArappoint.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappoint.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappoint.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewArappoint.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappoint.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappoint.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewArappoint.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappoint.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappoint.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewArappoint.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArappoint.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappoint.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArappoint.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewArappoint.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewArappoint.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewArappoint.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappoint.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArappoint.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewArappoint.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArappoint.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewArappoint.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewArappoint.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArappoint.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArappoint.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewArappoint.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewArappoint.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArappoint.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArappoint.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewArappoint.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewArappoint.Appearance.Row.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.Row.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewArappoint.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewArappoint.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArappoint.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewArappoint.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewArappoint.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewArappoint.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewArappoint.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn5, Me.GridColumn3, Me.GridColumn4, Me.GridColumn6, Me.GridColumn7})
        Me.GridViewArappoint.GridControl = Me.GridControlArappoint
        Me.GridViewArappoint.Name = "GridViewArappoint"
        Me.GridViewArappoint.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewArappoint.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewArappoint.OptionsCustomization.AllowGroup = False
        Me.GridViewArappoint.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewArappoint.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewArappoint.OptionsView.ShowGroupPanel = False
        Me.GridViewArappoint.PaintStyleName = "Office2003"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "เลขที่เอกสาร"
        Me.GridColumn1.FieldName = "Docno"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 83
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "วันที่บันทึก"
        Me.GridColumn2.FieldName = "Days"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 70
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "เวลา"
        Me.GridColumn5.FieldName = "Arprovince"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 2
        Me.GridColumn5.Width = 56
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "รหัสลูกค้า"
        Me.GridColumn3.FieldName = "Arcode"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 86
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "ชื่อ"
        Me.GridColumn4.FieldName = "Arname"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 179
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "หัวข้อการนัดหมาย"
        Me.GridColumn6.FieldName = "Artel"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowFocus = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 168
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "ประเภทการนัดหมาย"
        Me.GridColumn7.FieldName = "Armobile"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowFocus = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        Me.GridColumn7.Width = 159
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label43.Location = New System.Drawing.Point(8, 346)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 13)
        Me.Label43.TabIndex = 409
        Me.Label43.Text = "รายละเอียดการนัดหมาย"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 6)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(97, 13)
        Me.Label44.TabIndex = 408
        Me.Label44.Text = "ประวัติการนัดหมาย"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label45)
        Me.TabPage8.Controls.Add(Me.Label46)
        Me.TabPage8.Controls.Add(Me.GridControlQuotation)
        Me.TabPage8.Controls.Add(Me.GridControlQuotationDetail)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(830, 508)
        Me.TabPage8.TabIndex = 9
        Me.TabPage8.Text = "ประวัติการซื้อ"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label45.Location = New System.Drawing.Point(8, 346)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(92, 13)
        Me.Label45.TabIndex = 409
        Me.Label45.Text = "รายละเอียดการซื้อ"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 6)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(69, 13)
        Me.Label46.TabIndex = 408
        Me.Label46.Text = "ประวัติการซื้อ"
        '
        'GridControlQuotation
        '
        Me.GridControlQuotation.Location = New System.Drawing.Point(6, 23)
        Me.GridControlQuotation.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlQuotation.MainView = Me.GridViewQuotation
        Me.GridControlQuotation.Name = "GridControlQuotation"
        Me.GridControlQuotation.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2})
        Me.GridControlQuotation.Size = New System.Drawing.Size(818, 317)
        Me.GridControlQuotation.TabIndex = 31
        Me.GridControlQuotation.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewQuotation})
        '
        'GridViewQuotation
        '
        Me.GridViewQuotation.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotation.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotation.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewQuotation.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewQuotation.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewQuotation.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewQuotation.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotation.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewQuotation.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewQuotation.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewQuotation.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotation.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotation.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewQuotation.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewQuotation.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewQuotation.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewQuotation.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewQuotation.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewQuotation.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewQuotation.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotation.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotation.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewQuotation.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotation.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotation.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewQuotation.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotation.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotation.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewQuotation.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewQuotation.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotation.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewQuotation.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewQuotation.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewQuotation.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewQuotation.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotation.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewQuotation.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewQuotation.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewQuotation.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewQuotation.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewQuotation.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewQuotation.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewQuotation.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewQuotation.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewQuotation.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewQuotation.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewQuotation.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewQuotation.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewQuotation.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewQuotation.Appearance.Preview.Options.UseForeColor = True
    End Sub

End Class
