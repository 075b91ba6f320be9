Partial Class Frm_directmail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_directmail))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDirectmaildes = New System.Windows.Forms.TextBox()
        Me.TxtDirectmailcode = New System.Windows.Forms.TextBox()
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Arcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Artitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.ComboArmailprovince = New System.Windows.Forms.ComboBox()
        Me.ComboArtype = New System.Windows.Forms.ComboBox()
        Me.BtnSeekArcode = New System.Windows.Forms.Button()
        Me.CheckProvince = New System.Windows.Forms.CheckBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnSeekend = New System.Windows.Forms.Button()
        Me.TxtEnd = New System.Windows.Forms.TextBox()
        Me.BtnSeekbegin = New System.Windows.Forms.Button()
        Me.TxtBegin = New System.Windows.Forms.TextBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LbCondition = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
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
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(84, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(99, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(11, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "รายละเอียด"
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(252, 15)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 401
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 405
        Me.Label1.Text = "รหัสการพิมพ์"
        '
        'TxtDirectmaildes
        '
        Me.TxtDirectmaildes.Location = New System.Drawing.Point(109, 43)
        Me.TxtDirectmaildes.MaxLength = 100
        Me.TxtDirectmaildes.Name = "TxtDirectmaildes"
        Me.TxtDirectmaildes.Size = New System.Drawing.Size(712, 20)
        Me.TxtDirectmaildes.TabIndex = 1
        '
        'TxtDirectmailcode
        '
        Me.TxtDirectmailcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDirectmailcode.Location = New System.Drawing.Point(109, 17)
        Me.TxtDirectmailcode.MaxLength = 15
        Me.TxtDirectmailcode.Name = "TxtDirectmailcode"
        Me.TxtDirectmailcode.Size = New System.Drawing.Size(137, 20)
        Me.TxtDirectmailcode.TabIndex = 0
        '
        'GridControlDetail
        '
        Me.GridControlDetail.Location = New System.Drawing.Point(14, 152)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.GridControlDetail.Size = New System.Drawing.Size(807, 311)
        Me.GridControlDetail.TabIndex = 3
        Me.GridControlDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDetail})
        '
        'GridViewDetail
        '
        Me.GridViewDetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewDetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewDetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewDetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewDetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewDetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewDetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewDetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewDetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewDetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Arcode, Me.Artitle, Me.Arname})
        Me.GridViewDetail.GridControl = Me.GridControlDetail
        Me.GridViewDetail.Name = "GridViewDetail"
        Me.GridViewDetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewDetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewDetail.OptionsCustomization.AllowFilter = False
        Me.GridViewDetail.OptionsCustomization.AllowGroup = False
        Me.GridViewDetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewDetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewDetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewDetail.OptionsView.ShowGroupPanel = False
        Me.GridViewDetail.OptionsView.ShowIndicator = False
        Me.GridViewDetail.PaintStyleName = "Office2003"
        '
        'Arcode
        '
        Me.Arcode.Caption = "รหัสลูกค้า"
        Me.Arcode.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.Arcode.FieldName = "Arcode"
        Me.Arcode.Name = "Arcode"
        Me.Arcode.Visible = True
        Me.Arcode.VisibleIndex = 0
        Me.Arcode.Width = 123
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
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
        Me.Artitle.Width = 135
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
        Me.Arname.Width = 589
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(47, 469)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 415
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItem.Location = New System.Drawing.Point(14, 469)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 414
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'ComboArmailprovince
        '
        Me.ComboArmailprovince.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArmailprovince.FormattingEnabled = True
        Me.ComboArmailprovince.Location = New System.Drawing.Point(109, 125)
        Me.ComboArmailprovince.Name = "ComboArmailprovince"
        Me.ComboArmailprovince.Size = New System.Drawing.Size(170, 21)
        Me.ComboArmailprovince.TabIndex = 435
        '
        'ComboArtype
        '
        Me.ComboArtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"0 = ทั้งหมด", "1 = องค์กร", "2 = บุคคล"})
        Me.ComboArtype.Location = New System.Drawing.Point(586, 98)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(144, 21)
        Me.ComboArtype.TabIndex = 416
        '
        'BtnSeekArcode
        '
        Me.BtnSeekArcode.Image = CType(resources.GetObject("BtnSeekArcode.Image"), System.Drawing.Image)
        Me.BtnSeekArcode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekArcode.Location = New System.Drawing.Point(736, 98)
        Me.BtnSeekArcode.Name = "BtnSeekArcode"
        Me.BtnSeekArcode.Size = New System.Drawing.Size(85, 48)
        Me.BtnSeekArcode.TabIndex = 424
        Me.BtnSeekArcode.Text = "ค้น (F7)"
        Me.BtnSeekArcode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekArcode.UseVisualStyleBackColor = True
        '
        'CheckProvince
        '
        Me.CheckProvince.AutoSize = True
        Me.CheckProvince.Location = New System.Drawing.Point(288, 127)
        Me.CheckProvince.Name = "CheckProvince"
        Me.CheckProvince.Size = New System.Drawing.Size(91, 17)
        Me.CheckProvince.TabIndex = 434
        Me.CheckProvince.Text = "ค้นตามจังหวัด"
        Me.CheckProvince.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label38.Location = New System.Drawing.Point(11, 128)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(39, 13)
        Me.Label38.TabIndex = 433
        Me.Label38.Text = "จังหวัด"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(505, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 427
        Me.Label7.Text = "ประเภทลูกค้า"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(285, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 425
        Me.Label2.Text = "ถึงรหัส"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 421
        Me.Label3.Text = "ตั้งแต่รหัส"
        '
        'BtnSeekend
        '
        Me.BtnSeekend.Image = CType(resources.GetObject("BtnSeekend.Image"), System.Drawing.Image)
        Me.BtnSeekend.Location = New System.Drawing.Point(472, 96)
        Me.BtnSeekend.Name = "BtnSeekend"
        Me.BtnSeekend.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekend.TabIndex = 424
        Me.BtnSeekend.TabStop = False
        Me.BtnSeekend.UseVisualStyleBackColor = True
        '
        'TxtEnd
        '
        Me.TxtEnd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEnd.Location = New System.Drawing.Point(329, 98)
        Me.TxtEnd.MaxLength = 15
        Me.TxtEnd.Name = "TxtEnd"
        Me.TxtEnd.Size = New System.Drawing.Size(137, 20)
        Me.TxtEnd.TabIndex = 1
        '
        'BtnSeekbegin
        '
        Me.BtnSeekbegin.Image = CType(resources.GetObject("BtnSeekbegin.Image"), System.Drawing.Image)
        Me.BtnSeekbegin.Location = New System.Drawing.Point(252, 96)
        Me.BtnSeekbegin.Name = "BtnSeekbegin"
        Me.BtnSeekbegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekbegin.TabIndex = 422
        Me.BtnSeekbegin.TabStop = False
        Me.BtnSeekbegin.UseVisualStyleBackColor = True
        '
        'TxtBegin
        '
        Me.TxtBegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBegin.Location = New System.Drawing.Point(109, 98)
        Me.TxtBegin.MaxLength = 15
        Me.TxtBegin.Name = "TxtBegin"
        Me.TxtBegin.Size = New System.Drawing.Size(137, 20)
        Me.TxtBegin.TabIndex = 0
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 416
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbCondition)
        Me.TabPage1.Controls.Add(Me.ComboArmailprovince)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcode)
        Me.TabPage1.Controls.Add(Me.CheckProvince)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.BtnSeekend)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtEnd)
        Me.TabPage1.Controls.Add(Me.TxtDirectmaildes)
        Me.TabPage1.Controls.Add(Me.BtnSeekbegin)
        Me.TabPage1.Controls.Add(Me.TxtDirectmailcode)
        Me.TabPage1.Controls.Add(Me.TxtBegin)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลการพิมพ์ Direct mail"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(786, 469)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'LbCondition
        '
        Me.LbCondition.AutoSize = True
        Me.LbCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCondition.Location = New System.Drawing.Point(11, 77)
        Me.LbCondition.Name = "LbCondition"
        Me.LbCondition.Size = New System.Drawing.Size(132, 13)
        Me.LbCondition.TabIndex = 436
        Me.LbCondition.Text = "เงื่อนไขการค้นหารหัสลูกค้า"
        '
        'Frm_directmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_directmail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการพิมพ์ Direct mail"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
