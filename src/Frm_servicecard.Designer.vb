Partial Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_servicecard))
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
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbPersonname = New System.Windows.Forms.Label()
        Me.ChkStatus = New System.Windows.Forms.CheckBox()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.LbDayendcontract = New System.Windows.Forms.Label()
        Me.TxtDayendcontract = New DevExpress.XtraEditors.DateEdit()
        Me.LbDaybegincontract = New System.Windows.Forms.Label()
        Me.TxtDaybegincontract = New DevExpress.XtraEditors.DateEdit()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BtnSendmail = New System.Windows.Forms.Button()
        Me.BtnShowCallhistory = New System.Windows.Forms.Button()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.LbArtitle = New System.Windows.Forms.Label()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.ComboArprovince = New System.Windows.Forms.ComboBox()
        Me.LbArweb = New System.Windows.Forms.Label()
        Me.TxtArweb = New System.Windows.Forms.TextBox()
        Me.BtnSeekPerson = New System.Windows.Forms.Button()
        Me.TxtPersoncodecontract = New System.Windows.Forms.TextBox()
        Me.LbPersoncode = New System.Windows.Forms.Label()
        Me.TxtPersonnamecontract = New System.Windows.Forms.TextBox()
        Me.TxtPart5 = New System.Windows.Forms.TextBox()
        Me.TxtPart4 = New System.Windows.Forms.TextBox()
        Me.TxtPart3 = New System.Windows.Forms.TextBox()
        Me.TxtPart2 = New System.Windows.Forms.TextBox()
        Me.TxtPart1 = New System.Windows.Forms.TextBox()
        Me.LbArmail = New System.Windows.Forms.Label()
        Me.LbArmobile = New System.Windows.Forms.Label()
        Me.LbArpostcode = New System.Windows.Forms.Label()
        Me.LbArfax = New System.Windows.Forms.Label()
        Me.LbArtel = New System.Windows.Forms.Label()
        Me.LbArprovince = New System.Windows.Forms.Label()
        Me.LbAraddr = New System.Windows.Forms.Label()
        Me.TxtArmail = New System.Windows.Forms.TextBox()
        Me.TxtArfax = New System.Windows.Forms.TextBox()
        Me.TxtArpostcode = New System.Windows.Forms.TextBox()
        Me.TxtArmobile = New System.Windows.Forms.TextBox()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.BtnArcode = New System.Windows.Forms.Button()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.LbArcode = New System.Windows.Forms.Label()
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox()
        Me.LbTimes = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.LbArname = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.TxtRefdoc = New System.Windows.Forms.TextBox()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.LbDays = New System.Windows.Forms.Label()
        Me.LbDocno = New System.Windows.Forms.Label()
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Dayappoint = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Dayservice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Description = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Servicemoney = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Personcodeservice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpPersoncodeservice = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Personnameservice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.BtnSeekCallcenter = New System.Windows.Forms.Button()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.LbRefdoc = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtDayendcontract.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayendcontract.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegincontract.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegincontract.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPersoncodeservice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStripSave.Size = New System.Drawing.Size(86, 28)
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
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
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
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LbPersonname)
        Me.TabPage1.Controls.Add(Me.ChkStatus)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.LbDayendcontract)
        Me.TabPage1.Controls.Add(Me.TxtDayendcontract)
        Me.TabPage1.Controls.Add(Me.LbDaybegincontract)
        Me.TabPage1.Controls.Add(Me.TxtDaybegincontract)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.BtnSendmail)
        Me.TabPage1.Controls.Add(Me.BtnShowCallhistory)
        Me.TabPage1.Controls.Add(Me.BtnLink)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.ComboArprovince)
        Me.TabPage1.Controls.Add(Me.LbArweb)
        Me.TabPage1.Controls.Add(Me.TxtArweb)
        Me.TabPage1.Controls.Add(Me.BtnSeekPerson)
        Me.TabPage1.Controls.Add(Me.TxtPersoncodecontract)
        Me.TabPage1.Controls.Add(Me.LbPersoncode)
        Me.TabPage1.Controls.Add(Me.TxtPersonnamecontract)
        Me.TabPage1.Controls.Add(Me.TxtPart5)
        Me.TabPage1.Controls.Add(Me.TxtPart4)
        Me.TabPage1.Controls.Add(Me.TxtPart3)
        Me.TabPage1.Controls.Add(Me.TxtPart2)
        Me.TabPage1.Controls.Add(Me.TxtPart1)
        Me.TabPage1.Controls.Add(Me.LbArmail)
        Me.TabPage1.Controls.Add(Me.LbArmobile)
        Me.TabPage1.Controls.Add(Me.LbArpostcode)
        Me.TabPage1.Controls.Add(Me.LbArfax)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.LbArprovince)
        Me.TabPage1.Controls.Add(Me.LbAraddr)
        Me.TabPage1.Controls.Add(Me.TxtArmail)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.TxtArpostcode)
        Me.TabPage1.Controls.Add(Me.TxtArmobile)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.BtnArcode)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.LbArcode)
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.LbTimes)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.TxtRefdoc)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.BtnSeekCallcenter)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbRefdoc)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "      การให้บริการ       "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LbPersonname
        '
        Me.LbPersonname.AutoSize = True
        Me.LbPersonname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonname.Location = New System.Drawing.Point(333, 299)
        Me.LbPersonname.Name = "LbPersonname"
        Me.LbPersonname.Size = New System.Drawing.Size(20, 13)
        Me.LbPersonname.TabIndex = 517
        Me.LbPersonname.Text = "ชื่อ"
        '
        'ChkStatus
        '
        Me.ChkStatus.AutoSize = True
        Me.ChkStatus.Location = New System.Drawing.Point(750, 298)
        Me.ChkStatus.Name = "ChkStatus"
        Me.ChkStatus.Size = New System.Drawing.Size(70, 17)
        Me.ChkStatus.TabIndex = 516
        Me.ChkStatus.Text = "Select All"
        Me.ChkStatus.UseVisualStyleBackColor = True
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(132, 472)
        Me.TxtComments.MaxLength = 200
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(652, 20)
        Me.TxtComments.TabIndex = 514
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(74, 475)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 515
        Me.LbComments.Text = "หมายเหตุ"
        '
        'LbDayendcontract
        '
        Me.LbDayendcontract.AutoSize = True
        Me.LbDayendcontract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDayendcontract.Location = New System.Drawing.Point(578, 195)
        Me.LbDayendcontract.Name = "LbDayendcontract"
        Me.LbDayendcontract.Size = New System.Drawing.Size(40, 13)
        Me.LbDayendcontract.TabIndex = 513
        Me.LbDayendcontract.Text = "ถึงวันที่"
        '
        'TxtDayendcontract
        '
        Me.TxtDayendcontract.EditValue = Nothing
        Me.TxtDayendcontract.Location = New System.Drawing.Point(629, 192)
        Me.TxtDayendcontract.Name = "TxtDayendcontract"
        Me.TxtDayendcontract.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayendcontract.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayendcontract.Size = New System.Drawing.Size(157, 20)
        Me.TxtDayendcontract.TabIndex = 512
        '
        'LbDaybegincontract
        '
        Me.LbDaybegincontract.AutoSize = True
        Me.LbDaybegincontract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDaybegincontract.Location = New System.Drawing.Point(333, 195)
        Me.LbDaybegincontract.Name = "LbDaybegincontract"
        Me.LbDaybegincontract.Size = New System.Drawing.Size(75, 13)
        Me.LbDaybegincontract.TabIndex = 511
        Me.LbDaybegincontract.Text = "วันที่เริ่มสัญญา"
        '
        'TxtDaybegincontract
        '
        Me.TxtDaybegincontract.EditValue = Nothing
        Me.TxtDaybegincontract.Location = New System.Drawing.Point(408, 192)
        Me.TxtDaybegincontract.Name = "TxtDaybegincontract"
        Me.TxtDaybegincontract.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaybegincontract.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaybegincontract.Size = New System.Drawing.Size(162, 20)
        Me.TxtDaybegincontract.TabIndex = 510
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(790, 472)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 509
        Me.PictureBox2.TabStop = False
        '
        'BtnSendmail
        '
        Me.BtnSendmail.Image = CType(resources.GetObject("BtnSendmail.Image"), System.Drawing.Image)
        Me.BtnSendmail.Location = New System.Drawing.Point(793, 138)
        Me.BtnSendmail.Name = "BtnSendmail"
        Me.BtnSendmail.Size = New System.Drawing.Size(27, 23)
        Me.BtnSendmail.TabIndex = 503
        Me.BtnSendmail.TabStop = False
        Me.BtnSendmail.UseVisualStyleBackColor = True
        '
        'BtnShowCallhistory
        '
        Me.BtnShowCallhistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnShowCallhistory.ForeColor = System.Drawing.Color.Black
        Me.BtnShowCallhistory.Image = CType(resources.GetObject("BtnShowCallhistory.Image"), System.Drawing.Image)
        Me.BtnShowCallhistory.Location = New System.Drawing.Point(296, 34)
        Me.BtnShowCallhistory.Name = "BtnShowCallhistory"
        Me.BtnShowCallhistory.Size = New System.Drawing.Size(27, 23)
        Me.BtnShowCallhistory.TabIndex = 481
        Me.BtnShowCallhistory.TabStop = False
        Me.BtnShowCallhistory.UseVisualStyleBackColor = True
        '
        'BtnLink
        '
        Me.BtnLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnLink.ForeColor = System.Drawing.Color.Black
        Me.BtnLink.Image = CType(resources.GetObject("BtnLink.Image"), System.Drawing.Image)
        Me.BtnLink.Location = New System.Drawing.Point(296, 166)
        Me.BtnLink.Name = "BtnLink"
        Me.BtnLink.Size = New System.Drawing.Size(27, 22)
        Me.BtnLink.TabIndex = 479
        Me.BtnLink.TabStop = False
        Me.BtnLink.UseVisualStyleBackColor = True
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(8, 64)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 478
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(110, 62)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(180, 20)
        Me.TxtArtitle.TabIndex = 8
        '
        'ComboArprovince
        '
        Me.ComboArprovince.FormattingEnabled = True
        Me.ComboArprovince.Location = New System.Drawing.Point(110, 113)
        Me.ComboArprovince.Name = "ComboArprovince"
        Me.ComboArprovince.Size = New System.Drawing.Size(180, 21)
        Me.ComboArprovince.TabIndex = 12
        '
        'LbArweb
        '
        Me.LbArweb.AutoSize = True
        Me.LbArweb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArweb.Location = New System.Drawing.Point(8, 169)
        Me.LbArweb.Name = "LbArweb"
        Me.LbArweb.Size = New System.Drawing.Size(46, 13)
        Me.LbArweb.TabIndex = 476
        Me.LbArweb.Text = "Website"
        '
        'TxtArweb
        '
        Me.TxtArweb.Location = New System.Drawing.Point(110, 166)
        Me.TxtArweb.MaxLength = 100
        Me.TxtArweb.Name = "TxtArweb"
        Me.TxtArweb.Size = New System.Drawing.Size(180, 20)
        Me.TxtArweb.TabIndex = 18
        '
        'BtnSeekPerson
        '
        Me.BtnSeekPerson.Image = CType(resources.GetObject("BtnSeekPerson.Image"), System.Drawing.Image)
        Me.BtnSeekPerson.Location = New System.Drawing.Point(263, 294)
        Me.BtnSeekPerson.Name = "BtnSeekPerson"
        Me.BtnSeekPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPerson.TabIndex = 474
        Me.BtnSeekPerson.TabStop = False
        Me.BtnSeekPerson.UseVisualStyleBackColor = True
        '
        'TxtPersoncodecontract
        '
        Me.TxtPersoncodecontract.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncodecontract.Location = New System.Drawing.Point(110, 296)
        Me.TxtPersoncodecontract.MaxLength = 15
        Me.TxtPersoncodecontract.Name = "TxtPersoncodecontract"
        Me.TxtPersoncodecontract.Size = New System.Drawing.Size(147, 20)
        Me.TxtPersoncodecontract.TabIndex = 32
        '
        'LbPersoncode
        '
        Me.LbPersoncode.AutoSize = True
        Me.LbPersoncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersoncode.Location = New System.Drawing.Point(8, 299)
        Me.LbPersoncode.Name = "LbPersoncode"
        Me.LbPersoncode.Size = New System.Drawing.Size(95, 13)
        Me.LbPersoncode.TabIndex = 473
        Me.LbPersoncode.Text = "พนักงานรับผิดชอบ"
        '
        'TxtPersonnamecontract
        '
        Me.TxtPersonnamecontract.Location = New System.Drawing.Point(408, 296)
        Me.TxtPersonnamecontract.MaxLength = 80
        Me.TxtPersonnamecontract.Name = "TxtPersonnamecontract"
        Me.TxtPersonnamecontract.Size = New System.Drawing.Size(336, 20)
        Me.TxtPersonnamecontract.TabIndex = 33
        '
        'TxtPart5
        '
        Me.TxtPart5.Location = New System.Drawing.Point(110, 270)
        Me.TxtPart5.MaxLength = 200
        Me.TxtPart5.Name = "TxtPart5"
        Me.TxtPart5.Size = New System.Drawing.Size(710, 20)
        Me.TxtPart5.TabIndex = 31
        '
        'TxtPart4
        '
        Me.TxtPart4.Location = New System.Drawing.Point(408, 244)
        Me.TxtPart4.MaxLength = 200
        Me.TxtPart4.Name = "TxtPart4"
        Me.TxtPart4.Size = New System.Drawing.Size(412, 20)
        Me.TxtPart4.TabIndex = 28
        '
        'TxtPart3
        '
        Me.TxtPart3.Location = New System.Drawing.Point(110, 244)
        Me.TxtPart3.MaxLength = 200
        Me.TxtPart3.Name = "TxtPart3"
        Me.TxtPart3.Size = New System.Drawing.Size(292, 20)
        Me.TxtPart3.TabIndex = 26
        '
        'TxtPart2
        '
        Me.TxtPart2.Location = New System.Drawing.Point(408, 218)
        Me.TxtPart2.MaxLength = 200
        Me.TxtPart2.Name = "TxtPart2"
        Me.TxtPart2.Size = New System.Drawing.Size(412, 20)
        Me.TxtPart2.TabIndex = 24
        '
        'TxtPart1
        '
        Me.TxtPart1.Location = New System.Drawing.Point(110, 218)
        Me.TxtPart1.MaxLength = 200
        Me.TxtPart1.Name = "TxtPart1"
        Me.TxtPart1.Size = New System.Drawing.Size(292, 20)
        Me.TxtPart1.TabIndex = 22
        '
        'LbArmail
        '
        Me.LbArmail.AutoSize = True
        Me.LbArmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmail.Location = New System.Drawing.Point(578, 143)
        Me.LbArmail.Name = "LbArmail"
        Me.LbArmail.Size = New System.Drawing.Size(36, 13)
        Me.LbArmail.TabIndex = 441
        Me.LbArmail.Text = "E-Mail"
        '
        'LbArmobile
        '
        Me.LbArmobile.AutoSize = True
        Me.LbArmobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmobile.Location = New System.Drawing.Point(8, 143)
        Me.LbArmobile.Name = "LbArmobile"
        Me.LbArmobile.Size = New System.Drawing.Size(33, 13)
        Me.LbArmobile.TabIndex = 440
        Me.LbArmobile.Text = "มือถือ"
        '
        'LbArpostcode
        '
        Me.LbArpostcode.AutoSize = True
        Me.LbArpostcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArpostcode.Location = New System.Drawing.Point(333, 116)
        Me.LbArpostcode.Name = "LbArpostcode"
        Me.LbArpostcode.Size = New System.Drawing.Size(69, 13)
        Me.LbArpostcode.TabIndex = 439
        Me.LbArpostcode.Text = "รหัสไปรษณีย์"
        '
        'LbArfax
        '
        Me.LbArfax.AutoSize = True
        Me.LbArfax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArfax.Location = New System.Drawing.Point(333, 143)
        Me.LbArfax.Name = "LbArfax"
        Me.LbArfax.Size = New System.Drawing.Size(37, 13)
        Me.LbArfax.TabIndex = 438
        Me.LbArfax.Text = "แฟกซ์"
        '
        'LbArtel
        '
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(578, 117)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(48, 13)
        Me.LbArtel.TabIndex = 437
        Me.LbArtel.Text = "โทรศัพท์"
        '
        'LbArprovince
        '
        Me.LbArprovince.AutoSize = True
        Me.LbArprovince.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArprovince.Location = New System.Drawing.Point(8, 117)
        Me.LbArprovince.Name = "LbArprovince"
        Me.LbArprovince.Size = New System.Drawing.Size(38, 13)
        Me.LbArprovince.TabIndex = 436
        Me.LbArprovince.Text = "จังหวัด"
        '
        'LbAraddr
        '
        Me.LbAraddr.AutoSize = True
        Me.LbAraddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr.Location = New System.Drawing.Point(8, 91)
        Me.LbAraddr.Name = "LbAraddr"
        Me.LbAraddr.Size = New System.Drawing.Size(27, 13)
        Me.LbAraddr.TabIndex = 435
        Me.LbAraddr.Text = "ที่อยู่"
        '
        'TxtArmail
        '
        Me.TxtArmail.Location = New System.Drawing.Point(629, 140)
        Me.TxtArmail.MaxLength = 100
        Me.TxtArmail.Name = "TxtArmail"
        Me.TxtArmail.Size = New System.Drawing.Size(157, 20)
        Me.TxtArmail.TabIndex = 17
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(408, 140)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(162, 20)
        Me.TxtArfax.TabIndex = 16
        '
        'TxtArpostcode
        '
        Me.TxtArpostcode.Location = New System.Drawing.Point(408, 114)
        Me.TxtArpostcode.MaxLength = 10
        Me.TxtArpostcode.Name = "TxtArpostcode"
        Me.TxtArpostcode.Size = New System.Drawing.Size(162, 20)
        Me.TxtArpostcode.TabIndex = 13
        '
        'TxtArmobile
        '
        Me.TxtArmobile.Location = New System.Drawing.Point(110, 140)
        Me.TxtArmobile.MaxLength = 100
        Me.TxtArmobile.Name = "TxtArmobile"
        Me.TxtArmobile.Size = New System.Drawing.Size(180, 20)
        Me.TxtArmobile.TabIndex = 15
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(629, 114)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(191, 20)
        Me.TxtArtel.TabIndex = 14
        '
        'BtnArcode
        '
        Me.BtnArcode.Image = CType(resources.GetObject("BtnArcode.Image"), System.Drawing.Image)
        Me.BtnArcode.Location = New System.Drawing.Point(263, 34)
        Me.BtnArcode.Name = "BtnArcode"
        Me.BtnArcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnArcode.TabIndex = 427
        Me.BtnArcode.TabStop = False
        Me.BtnArcode.UseVisualStyleBackColor = True
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(408, 88)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(412, 20)
        Me.TxtAraddr2.TabIndex = 11
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(110, 88)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(292, 20)
        Me.TxtAraddr1.TabIndex = 10
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(110, 36)
        Me.TxtArcode.MaxLength = 15
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtArcode.TabIndex = 4
        '
        'LbArcode
        '
        Me.LbArcode.AutoSize = True
        Me.LbArcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcode.Location = New System.Drawing.Point(8, 39)
        Me.LbArcode.Name = "LbArcode"
        Me.LbArcode.Size = New System.Drawing.Size(51, 13)
        Me.LbArcode.TabIndex = 424
        Me.LbArcode.Text = "รหัสลูกค้า"
        '
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(555, 10)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(49, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.Text = "0600"
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'LbTimes
        '
        Me.LbTimes.AutoSize = True
        Me.LbTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTimes.Location = New System.Drawing.Point(520, 13)
        Me.LbTimes.Name = "LbTimes"
        Me.LbTimes.Size = New System.Drawing.Size(29, 13)
        Me.LbTimes.TabIndex = 2
        Me.LbTimes.Text = "เวลา"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(408, 63)
        Me.TxtArname.MaxLength = 80
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(412, 20)
        Me.TxtArname.TabIndex = 9
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(333, 66)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(45, 13)
        Me.LbArname.TabIndex = 420
        Me.LbArname.Text = "ชื่อลูกค้า"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 221)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 419
        Me.Label7.Text = "รายละเอียดบริการ"
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(110, 10)
        Me.TxtDocno.MaxLength = 15
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(147, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'TxtRefdoc
        '
        Me.TxtRefdoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefdoc.Location = New System.Drawing.Point(110, 192)
        Me.TxtRefdoc.MaxLength = 15
        Me.TxtRefdoc.Name = "TxtRefdoc"
        Me.TxtRefdoc.Size = New System.Drawing.Size(180, 20)
        Me.TxtRefdoc.TabIndex = 21
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(41, 472)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 33
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItem.Location = New System.Drawing.Point(8, 472)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 32
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(333, 13)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(57, 13)
        Me.LbDays.TabIndex = 406
        Me.LbDays.Text = "วันที่บันทึก"
        '
        'LbDocno
        '
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDocno.Location = New System.Drawing.Point(8, 13)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Size = New System.Drawing.Size(66, 13)
        Me.LbDocno.TabIndex = 405
        Me.LbDocno.Text = "เลขที่เอกสาร"
        '
        'GridControlDetail
        '
        Me.GridControlDetail.Location = New System.Drawing.Point(6, 323)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1, Me.RepositoryItemCheckEdit1, Me.RpPersoncodeservice, Me.RepositoryItemCalcEdit1, Me.RepositoryItemDateEdit2})
        Me.GridControlDetail.Size = New System.Drawing.Size(814, 143)
        Me.GridControlDetail.TabIndex = 34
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
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Dayappoint, Me.Dayservice, Me.Description, Me.Servicemoney, Me.Personcodeservice, Me.Personnameservice, Me.Status})
        Me.GridViewDetail.GridControl = Me.GridControlDetail
        Me.GridViewDetail.Name = "GridViewDetail"
        Me.GridViewDetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewDetail.OptionsBehavior.FocusLeaveOnTab = True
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
        'Item
        '
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.OptionsColumn.AllowFocus = False
        Me.Item.Width = 53
        '
        'Dayappoint
        '
        Me.Dayappoint.Caption = "วันที่นัดหมาย"
        Me.Dayappoint.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.Dayappoint.FieldName = "Dayappoint"
        Me.Dayappoint.Name = "Dayappoint"
        Me.Dayappoint.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Dayappoint.OptionsFilter.AllowAutoFilter = False
        Me.Dayappoint.OptionsFilter.AllowFilter = False
        Me.Dayappoint.Visible = True
        Me.Dayappoint.VisibleIndex = 0
        Me.Dayappoint.Width = 91
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Dayservice
        '
        Me.Dayservice.Caption = "วันที่ให้บริการ"
        Me.Dayservice.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.Dayservice.FieldName = "Dayservice"
        Me.Dayservice.Name = "Dayservice"
        Me.Dayservice.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Dayservice.OptionsFilter.AllowAutoFilter = False
        Me.Dayservice.OptionsFilter.AllowFilter = False
        Me.Dayservice.Visible = True
        Me.Dayservice.VisibleIndex = 1
        Me.Dayservice.Width = 103
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Description
        '
        Me.Description.Caption = "รายละเอียด"
        Me.Description.FieldName = "Description"
        Me.Description.Name = "Description"
        Me.Description.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Description.OptionsFilter.AllowAutoFilter = False
        Me.Description.OptionsFilter.AllowFilter = False
        Me.Description.Visible = True
        Me.Description.VisibleIndex = 2
        Me.Description.Width = 353
        '
        'Servicemoney
        '
        Me.Servicemoney.Caption = "ค่าบริการ"
        Me.Servicemoney.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Servicemoney.FieldName = "Servicemoney"
        Me.Servicemoney.Name = "Servicemoney"
        Me.Servicemoney.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Servicemoney.OptionsFilter.AllowAutoFilter = False
        Me.Servicemoney.OptionsFilter.AllowFilter = False
        Me.Servicemoney.Visible = True
        Me.Servicemoney.VisibleIndex = 3
        Me.Servicemoney.Width = 106
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Personcodeservice
        '
        Me.Personcodeservice.Caption = "รหัสพนักงาน"
        Me.Personcodeservice.ColumnEdit = Me.RpPersoncodeservice
        Me.Personcodeservice.FieldName = "Personcodeservice"
        Me.Personcodeservice.Name = "Personcodeservice"
        Me.Personcodeservice.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personcodeservice.OptionsFilter.AllowAutoFilter = False
        Me.Personcodeservice.OptionsFilter.AllowFilter = False
        Me.Personcodeservice.Visible = True
        Me.Personcodeservice.VisibleIndex = 4
        Me.Personcodeservice.Width = 103
        '
        'RpPersoncodeservice
        '
        Me.RpPersoncodeservice.AutoHeight = False
        Me.RpPersoncodeservice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpPersoncodeservice.Name = "RpPersoncodeservice"
        '
        'Personnameservice
        '
        Me.Personnameservice.Caption = "ชื่อ"
        Me.Personnameservice.FieldName = "Personnameservice"
        Me.Personnameservice.Name = "Personnameservice"
        Me.Personnameservice.Width = 99
        '
        'Status
        '
        Me.Status.Caption = "สถานะ"
        Me.Status.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        Me.Status.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Status.OptionsFilter.AllowAutoFilter = False
        Me.Status.OptionsFilter.AllowFilter = False
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 5
        Me.Status.Width = 56
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.ValueChecked = "Y"
        Me.RepositoryItemCheckEdit1.ValueUnchecked = "N"
        '
        'BtnSeekCallcenter
        '
        Me.BtnSeekCallcenter.Image = CType(resources.GetObject("BtnSeekCallcenter.Image"), System.Drawing.Image)
        Me.BtnSeekCallcenter.Location = New System.Drawing.Point(263, 8)
        Me.BtnSeekCallcenter.Name = "BtnSeekCallcenter"
        Me.BtnSeekCallcenter.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCallcenter.TabIndex = 401
        Me.BtnSeekCallcenter.TabStop = False
        Me.BtnSeekCallcenter.UseVisualStyleBackColor = True
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(408, 10)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(104, 20)
        Me.TxtDays.TabIndex = 1
        '
        'LbRefdoc
        '
        Me.LbRefdoc.AutoSize = True
        Me.LbRefdoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefdoc.Location = New System.Drawing.Point(8, 195)
        Me.LbRefdoc.Name = "LbRefdoc"
        Me.LbRefdoc.Size = New System.Drawing.Size(88, 13)
        Me.LbRefdoc.TabIndex = 409
        Me.LbRefdoc.Text = "อ้างถึงเลขที่สัญญา"
        '
        'Frm_servicecard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_servicecard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการให้บริการ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtDayendcontract.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayendcontract.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegincontract.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegincontract.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPersoncodeservice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
