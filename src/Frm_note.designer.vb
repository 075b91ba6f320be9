Partial Class Frm_note
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_note))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboPolicylevel = New System.Windows.Forms.ComboBox
        Me.TxtDocno = New System.Windows.Forms.TextBox
        Me.BtmAdj = New System.Windows.Forms.Button
        Me.TxtNotesubject = New System.Windows.Forms.TextBox
        Me.BtnRemoveItem = New System.Windows.Forms.Button
        Me.BtnAddItem = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Noteitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Notedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.BtnSeek = New System.Windows.Forms.Button
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnAdjitemfile = New System.Windows.Forms.Button
        Me.BtnDeleteitemfile = New System.Windows.Forms.Button
        Me.BtnAdditemfile = New System.Windows.Forms.Button
        Me.GridControlFile = New DevExpress.XtraGrid.GridControl
        Me.GridViewFile = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Notefileitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Notefiledes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnShowFile = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Notefilepath = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnfileSeek = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BtnDeleteitemperson = New System.Windows.Forms.Button
        Me.BtnAdditemperson = New System.Windows.Forms.Button
        Me.GridControlPolicy = New DevExpress.XtraGrid.GridControl
        Me.GridViewPolicy = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ComboNoteactive = New System.Windows.Forms.ComboBox
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnShowFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnfileSeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'ToolStrip
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        'ToolStripSave
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        'ToolStripDel
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        'ToolStripClear
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        'ToolStripPrint
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(84, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        'ToolStripDesign
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(99, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        'ToolStripExit
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        'TabControl
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Location = New System.Drawing.Point(6, 34)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(830, 530)
        Me.TabControl.TabIndex = 400
        'TabPage1
        Me.TabPage1.Controls.Add(Me.ComboNoteactive)
        Me.TabPage1.Controls.Add(Me.ComboPolicylevel)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.BtmAdj)
        Me.TabPage1.Controls.Add(Me.TxtNotesubject)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(822, 504)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   กระดาษโน๊ต    "
        Me.TabPage1.UseVisualStyleBackColor = True
        'ComboPolicylevel
        Me.ComboPolicylevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPolicylevel.FormattingEnabled = True
        Me.ComboPolicylevel.Items.AddRange(New Object() {"1 = Public", "2 = Private"})
        Me.ComboPolicylevel.Location = New System.Drawing.Point(372, 36)
        Me.ComboPolicylevel.Name = "ComboPolicylevel"
        Me.ComboPolicylevel.Size = New System.Drawing.Size(147, 21)
        Me.ComboPolicylevel.TabIndex = 435
        'TxtDocno
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(90, 10)
        Me.TxtDocno.MaxLength = 15
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(147, 20)
        Me.TxtDocno.TabIndex = 0
        'BtmAdj
        Me.BtmAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtmAdj.ForeColor = System.Drawing.Color.Green
        Me.BtmAdj.Location = New System.Drawing.Point(72, 466)
        Me.BtmAdj.Name = "BtmAdj"
        Me.BtmAdj.Size = New System.Drawing.Size(27, 23)
        Me.BtmAdj.TabIndex = 414
        Me.BtmAdj.TabStop = False
        Me.BtmAdj.Text = "i"
        Me.BtmAdj.UseVisualStyleBackColor = True
        'TxtNotesubject
        Me.TxtNotesubject.Location = New System.Drawing.Point(90, 62)
        Me.TxtNotesubject.MaxLength = 100
        Me.TxtNotesubject.Name = "TxtNotesubject"
        Me.TxtNotesubject.Size = New System.Drawing.Size(429, 20)
        Me.TxtNotesubject.TabIndex = 4
        'BtnRemoveItem
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(39, 466)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 413
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        'BtnAddItem
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItem.Location = New System.Drawing.Point(6, 466)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 412
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(309, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 406
        Me.Label3.Text = "วันที่บันทึก"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 405
        Me.Label1.Text = "เลขที่เอกสาร"
        'GridControlDetail
        Me.GridControlDetail.Location = New System.Drawing.Point(6, 88)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit7, Me.RepositoryItemCalcEdit1})
        Me.GridControlDetail.Size = New System.Drawing.Size(810, 372)
        Me.GridControlDetail.TabIndex = 5
        Me.GridControlDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDetail})
        'GridViewDetail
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
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Noteitem, Me.Notedes})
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
        'Noteitem
        Me.Noteitem.Caption = "No."
        Me.Noteitem.FieldName = "Noteitem"
        Me.Noteitem.Name = "Noteitem"
        Me.Noteitem.OptionsColumn.AllowEdit = False
        Me.Noteitem.OptionsColumn.AllowFocus = False
        Me.Noteitem.Width = 53
        'Notedes
        Me.Notedes.Caption = "รายละเอียด"
        Me.Notedes.FieldName = "Notedes"
        Me.Notedes.Name = "Notedes"
        Me.Notedes.Visible = True
        Me.Notedes.VisibleIndex = 0
        Me.Notedes.Width = 763
        'RepositoryItemButtonEdit7
        Me.RepositoryItemButtonEdit7.AutoHeight = False
        Me.RepositoryItemButtonEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit7.Name = "RepositoryItemButtonEdit7"
        'RepositoryItemCalcEdit1
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        'BtnAutorun
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(243, 8)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 411
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        'BtnSeek
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(276, 8)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 401
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        'TxtDays
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(372, 10)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(147, 20)
        Me.TxtDays.TabIndex = 1
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "หัวข้อ"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(288, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 408
        Me.Label4.Text = "การเข้าถึงข้อมูล"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 407
        Me.Label2.Text = "สถานะ"
        'TabPage3
        Me.TabPage3.Controls.Add(Me.BtnAdjitemfile)
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemfile)
        Me.TabPage3.Controls.Add(Me.BtnAdditemfile)
        Me.TabPage3.Controls.Add(Me.GridControlFile)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(822, 504)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "      เอกสารแนบ        "
        Me.TabPage3.UseVisualStyleBackColor = True
        'BtnAdjitemfile
        Me.BtnAdjitemfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjitemfile.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjitemfile.Location = New System.Drawing.Point(71, 470)
        Me.BtnAdjitemfile.Name = "BtnAdjitemfile"
        Me.BtnAdjitemfile.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjitemfile.TabIndex = 405
        Me.BtnAdjitemfile.TabStop = False
        Me.BtnAdjitemfile.Text = "i"
        Me.BtnAdjitemfile.UseVisualStyleBackColor = True
        'BtnDeleteitemfile
        Me.BtnDeleteitemfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemfile.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemfile.Location = New System.Drawing.Point(39, 469)
        Me.BtnDeleteitemfile.Name = "BtnDeleteitemfile"
        Me.BtnDeleteitemfile.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemfile.TabIndex = 404
        Me.BtnDeleteitemfile.TabStop = False
        Me.BtnDeleteitemfile.Text = "-"
        Me.BtnDeleteitemfile.UseVisualStyleBackColor = True
        'BtnAdditemfile
        Me.BtnAdditemfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemfile.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemfile.Location = New System.Drawing.Point(6, 469)
        Me.BtnAdditemfile.Name = "BtnAdditemfile"
        Me.BtnAdditemfile.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemfile.TabIndex = 403
        Me.BtnAdditemfile.TabStop = False
        Me.BtnAdditemfile.Text = "+"
        Me.BtnAdditemfile.UseVisualStyleBackColor = True
        'GridControlFile
        Me.GridControlFile.Location = New System.Drawing.Point(6, 6)
        Me.GridControlFile.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlFile.MainView = Me.GridViewFile
        Me.GridControlFile.Name = "GridControlFile"
        Me.GridControlFile.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BtnfileSeek, Me.BtnShowFile})
        Me.GridControlFile.Size = New System.Drawing.Size(810, 457)
        Me.GridControlFile.TabIndex = 402
        Me.GridControlFile.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewFile})
        'GridViewFile
        Me.GridViewFile.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFile.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFile.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewFile.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewFile.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewFile.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewFile.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewFile.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewFile.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFile.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewFile.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewFile.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewFile.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewFile.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewFile.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewFile.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewFile.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewFile.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFile.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFile.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewFile.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewFile.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewFile.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewFile.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewFile.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewFile.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewFile.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewFile.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewFile.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewFile.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewFile.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewFile.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewFile.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewFile.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewFile.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewFile.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFile.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFile.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewFile.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewFile.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewFile.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFile.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFile.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewFile.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewFile.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewFile.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFile.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFile.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewFile.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewFile.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewFile.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewFile.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewFile.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewFile.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFile.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFile.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewFile.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewFile.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewFile.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewFile.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewFile.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFile.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFile.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFile.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewFile.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewFile.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewFile.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFile.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewFile.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewFile.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewFile.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewFile.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewFile.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewFile.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewFile.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewFile.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewFile.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewFile.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewFile.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewFile.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewFile.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewFile.Appearance.Row.Options.UseBackColor = True
        Me.GridViewFile.Appearance.Row.Options.UseForeColor = True
        Me.GridViewFile.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewFile.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewFile.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewFile.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewFile.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewFile.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewFile.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewFile.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewFile.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Notefileitem, Me.Notefiledes, Me.Notefilepath})
        Me.GridViewFile.GridControl = Me.GridControlFile
        Me.GridViewFile.Name = "GridViewFile"
        Me.GridViewFile.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewFile.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewFile.OptionsCustomization.AllowFilter = False
        Me.GridViewFile.OptionsCustomization.AllowGroup = False
        Me.GridViewFile.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewFile.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewFile.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewFile.OptionsView.ShowGroupPanel = False
        Me.GridViewFile.OptionsView.ShowIndicator = False
        Me.GridViewFile.PaintStyleName = "Office2003"
        'Notefileitem
        Me.Notefileitem.Caption = "No."
        Me.Notefileitem.FieldName = "Notefileitem"
        Me.Notefileitem.Name = "Notefileitem"
        Me.Notefileitem.OptionsColumn.AllowEdit = False
        Me.Notefileitem.OptionsColumn.AllowFocus = False
        Me.Notefileitem.Visible = True
        Me.Notefileitem.VisibleIndex = 0
        Me.Notefileitem.Width = 48
        'Notefiledes
        Me.Notefiledes.Caption = "รายละเอียดเอกสาร/เปิดเอกสาร"
        Me.Notefiledes.ColumnEdit = Me.BtnShowFile
        Me.Notefiledes.FieldName = "Notefiledes"
        Me.Notefiledes.Name = "Notefiledes"
        Me.Notefiledes.Visible = True
        Me.Notefiledes.VisibleIndex = 1
        Me.Notefiledes.Width = 356
        'BtnShowFile
        Me.BtnShowFile.AutoHeight = False
        Me.BtnShowFile.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnShowFile.Name = "BtnShowFile"
        'Notefilepath
        Me.Notefilepath.Caption = "ที่เก็บแฟ้มเอกสาร"
        Me.Notefilepath.ColumnEdit = Me.BtnfileSeek
        Me.Notefilepath.FieldName = "Notefilepath"
        Me.Notefilepath.Name = "Notefilepath"
        Me.Notefilepath.Visible = True
        Me.Notefilepath.VisibleIndex = 2
        Me.Notefilepath.Width = 406
        'BtnfileSeek
        Me.BtnfileSeek.AutoHeight = False
        Me.BtnfileSeek.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnfileSeek.Name = "BtnfileSeek"
        'TabPage2
        Me.TabPage2.Controls.Add(Me.BtnDeleteitemperson)
        Me.TabPage2.Controls.Add(Me.BtnAdditemperson)
        Me.TabPage2.Controls.Add(Me.GridControlPolicy)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(822, 504)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   ผู้ที่สามารถเข้าถึงข้อมูลได้   "
        Me.TabPage2.UseVisualStyleBackColor = True
        'BtnDeleteitemperson
        Me.BtnDeleteitemperson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemperson.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemperson.Location = New System.Drawing.Point(39, 469)
        Me.BtnDeleteitemperson.Name = "BtnDeleteitemperson"
        Me.BtnDeleteitemperson.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemperson.TabIndex = 403
        Me.BtnDeleteitemperson.TabStop = False
        Me.BtnDeleteitemperson.Text = "-"
        Me.BtnDeleteitemperson.UseVisualStyleBackColor = True
        'BtnAdditemperson
        Me.BtnAdditemperson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemperson.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemperson.Location = New System.Drawing.Point(6, 469)
        Me.BtnAdditemperson.Name = "BtnAdditemperson"
        Me.BtnAdditemperson.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemperson.TabIndex = 402
        Me.BtnAdditemperson.TabStop = False
        Me.BtnAdditemperson.Text = "+"
        Me.BtnAdditemperson.UseVisualStyleBackColor = True
        'GridControlPolicy
        Me.GridControlPolicy.Location = New System.Drawing.Point(6, 6)
        Me.GridControlPolicy.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPolicy.MainView = Me.GridViewPolicy
        Me.GridControlPolicy.Name = "GridControlPolicy"
        Me.GridControlPolicy.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit3})
        Me.GridControlPolicy.Size = New System.Drawing.Size(810, 457)
        Me.GridControlPolicy.TabIndex = 401
        Me.GridControlPolicy.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPolicy})
        'GridViewPolicy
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
        'Personcode
        Me.Personcode.Caption = "รหัสพนักงาน"
        Me.Personcode.ColumnEdit = Me.RepositoryItemButtonEdit3
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.Visible = True
        Me.Personcode.VisibleIndex = 0
        Me.Personcode.Width = 143
        'RepositoryItemButtonEdit3
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        'Personname
        Me.Personname.Caption = "ชื่อพนักงาน"
        Me.Personname.FieldName = "Personname"
        Me.Personname.Name = "Personname"
        Me.Personname.Visible = True
        Me.Personname.VisibleIndex = 1
        Me.Personname.Width = 667
        'ComboNoteactive
        Me.ComboNoteactive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboNoteactive.FormattingEnabled = True
        Me.ComboNoteactive.Items.AddRange(New Object() {"1 = Active", "2 = Close"})
        Me.ComboNoteactive.Location = New System.Drawing.Point(90, 35)
        Me.ComboNoteactive.Name = "ComboNoteactive"
        Me.ComboNoteactive.Size = New System.Drawing.Size(147, 21)
        Me.ComboNoteactive.TabIndex = 436
        'Frm_note
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_note"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกกระดาษโน๊ต"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnShowFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnfileSeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
