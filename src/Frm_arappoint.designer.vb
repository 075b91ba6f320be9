Partial Class Frm_arappoint
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arappoint))
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox()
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
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BtnSendmail = New System.Windows.Forms.Button()
        Me.BtnSeekArcontact = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtArcontactname = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtArcontacttitle = New System.Windows.Forms.TextBox()
        Me.BtnTask = New System.Windows.Forms.Button()
        Me.ComboTimes = New System.Windows.Forms.ComboBox()
        Me.TxtSubject = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtLocation = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboAppointlevel = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.ComboArprovince = New System.Windows.Forms.ComboBox()
        Me.ComboAppointstatus = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtArweb = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.BtnSeekArlevel = New System.Windows.Forms.Button()
        Me.TxtAppointcode = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtAppointdes = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtArsectordes = New System.Windows.Forms.TextBox()
        Me.BtnSeekArsector = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtArmail = New System.Windows.Forms.TextBox()
        Me.TxtArfax = New System.Windows.Forms.TextBox()
        Me.TxtArpostcode = New System.Windows.Forms.TextBox()
        Me.TxtArmobile = New System.Windows.Forms.TextBox()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.BtnArcode = New System.Windows.Forms.Button()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboPolicylevel = New System.Windows.Forms.ComboBox()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.BtmAdj = New System.Windows.Forms.Button()
        Me.TxtArsectorcode = New System.Windows.Forms.TextBox()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AppointItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Appointdetail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.BtnSeekCallcenter = New System.Windows.Forms.Button()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnAdjitemfile = New System.Windows.Forms.Button()
        Me.BtnDeleteitemfile = New System.Windows.Forms.Button()
        Me.BtnAdditemfile = New System.Windows.Forms.Button()
        Me.GridControlFile = New DevExpress.XtraGrid.GridControl()
        Me.GridViewFile = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Attnfileitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Attnfiledes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Attnfilepath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnDeleteitemperson = New System.Windows.Forms.Button()
        Me.BtnAdditemperson = New System.Windows.Forms.Button()
        Me.GridControlPolicy = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPolicy = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(790, 472)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 51
        Me.PictureBoxBg.TabStop = False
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
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.BtnSendmail)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcontact)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtArcontactname)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.TxtArcontacttitle)
        Me.TabPage1.Controls.Add(Me.BtnTask)
        Me.TabPage1.Controls.Add(Me.ComboTimes)
        Me.TabPage1.Controls.Add(Me.TxtSubject)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TxtLocation)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.ComboAppointlevel)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.BtnLink)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.ComboArprovince)
        Me.TabPage1.Controls.Add(Me.ComboAppointstatus)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.TxtArweb)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.BtnSeekArlevel)
        Me.TabPage1.Controls.Add(Me.TxtAppointcode)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TxtAppointdes)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TxtArsectordes)
        Me.TabPage1.Controls.Add(Me.BtnSeekArsector)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtArmail)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.TxtArpostcode)
        Me.TabPage1.Controls.Add(Me.TxtArmobile)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.BtnArcode)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.ComboPolicylevel)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.BtmAdj)
        Me.TabPage1.Controls.Add(Me.TxtArsectorcode)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.BtnSeekCallcenter)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    การนัดหมาย     "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(790, 472)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 504
        Me.PictureBox2.TabStop = False
        '
        'BtnSendmail
        '
        Me.BtnSendmail.Image = CType(resources.GetObject("BtnSendmail.Image"), System.Drawing.Image)
        Me.BtnSendmail.Location = New System.Drawing.Point(799, 190)
        Me.BtnSendmail.Name = "BtnSendmail"
        Me.BtnSendmail.Size = New System.Drawing.Size(27, 23)
        Me.BtnSendmail.TabIndex = 503
        Me.BtnSendmail.TabStop = False
        Me.BtnSendmail.UseVisualStyleBackColor = True
        '
        'BtnSeekArcontact
        '
        Me.BtnSeekArcontact.Image = CType(resources.GetObject("BtnSeekArcontact.Image"), System.Drawing.Image)
        Me.BtnSeekArcontact.Location = New System.Drawing.Point(525, 216)
        Me.BtnSeekArcontact.Name = "BtnSeekArcontact"
        Me.BtnSeekArcontact.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArcontact.TabIndex = 499
        Me.BtnSeekArcontact.TabStop = False
        Me.BtnSeekArcontact.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(558, 221)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 498
        Me.Label2.Text = "ชื่อผู้ติดต่อ"
        '
        'TxtArcontactname
        '
        Me.TxtArcontactname.Location = New System.Drawing.Point(642, 218)
        Me.TxtArcontactname.MaxLength = 80
        Me.TxtArcontactname.Name = "TxtArcontactname"
        Me.TxtArcontactname.Size = New System.Drawing.Size(184, 20)
        Me.TxtArcontactname.TabIndex = 21
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(335, 221)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 13)
        Me.Label22.TabIndex = 497
        Me.Label22.Text = "คำนำหน้าชื่อ"
        '
        'TxtArcontacttitle
        '
        Me.TxtArcontacttitle.Location = New System.Drawing.Point(408, 218)
        Me.TxtArcontacttitle.MaxLength = 30
        Me.TxtArcontacttitle.Name = "TxtArcontacttitle"
        Me.TxtArcontacttitle.Size = New System.Drawing.Size(111, 20)
        Me.TxtArcontacttitle.TabIndex = 20
        '
        'BtnTask
        '
        Me.BtnTask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnTask.Image = CType(resources.GetObject("BtnTask.Image"), System.Drawing.Image)
        Me.BtnTask.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnTask.Location = New System.Drawing.Point(760, 242)
        Me.BtnTask.Name = "BtnTask"
        Me.BtnTask.Size = New System.Drawing.Size(66, 50)
        Me.BtnTask.TabIndex = 486
        Me.BtnTask.TabStop = False
        Me.BtnTask.Text = "บันทึกงาน"
        Me.BtnTask.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnTask.UseVisualStyleBackColor = True
        '
        'ComboTimes
        '
        Me.ComboTimes.FormattingEnabled = True
        Me.ComboTimes.Items.AddRange(New Object() {"06:00", "06:30", "07:00", "07:30", "08:00", "08:30", "09:00", "09:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.ComboTimes.Location = New System.Drawing.Point(588, 8)
        Me.ComboTimes.Name = "ComboTimes"
        Me.ComboTimes.Size = New System.Drawing.Size(69, 21)
        Me.ComboTimes.TabIndex = 2
        '
        'TxtSubject
        '
        Me.TxtSubject.Location = New System.Drawing.Point(132, 36)
        Me.TxtSubject.MaxLength = 100
        Me.TxtSubject.Name = "TxtSubject"
        Me.TxtSubject.Size = New System.Drawing.Size(407, 20)
        Me.TxtSubject.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 485
        Me.Label17.Text = "หัวข้อการนัดหมาย"
        '
        'TxtLocation
        '
        Me.TxtLocation.Location = New System.Drawing.Point(588, 36)
        Me.TxtLocation.MaxLength = 100
        Me.TxtLocation.Name = "TxtLocation"
        Me.TxtLocation.Size = New System.Drawing.Size(240, 20)
        Me.TxtLocation.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(545, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 13)
        Me.Label18.TabIndex = 484
        Me.Label18.Text = "สถานที่"
        '
        'ComboAppointlevel
        '
        Me.ComboAppointlevel.FormattingEnabled = True
        Me.ComboAppointlevel.Items.AddRange(New Object() {"1 = สำคัญ", "2 = ปานกลาง", "3 = ไม่สำคัญ"})
        Me.ComboAppointlevel.Location = New System.Drawing.Point(408, 270)
        Me.ComboAppointlevel.Name = "ComboAppointlevel"
        Me.ComboAppointlevel.Size = New System.Drawing.Size(174, 21)
        Me.ComboAppointlevel.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(335, 275)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 481
        Me.Label21.Text = "ความสำคัญ"
        '
        'BtnLink
        '
        Me.BtnLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnLink.ForeColor = System.Drawing.Color.Black
        Me.BtnLink.Image = CType(resources.GetObject("BtnLink.Image"), System.Drawing.Image)
        Me.BtnLink.Location = New System.Drawing.Point(302, 216)
        Me.BtnLink.Name = "BtnLink"
        Me.BtnLink.Size = New System.Drawing.Size(27, 23)
        Me.BtnLink.TabIndex = 479
        Me.BtnLink.TabStop = False
        Me.BtnLink.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(8, 116)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 13)
        Me.Label31.TabIndex = 478
        Me.Label31.Text = "คำนำหน้าชื่อ"
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(132, 114)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(164, 20)
        Me.TxtArtitle.TabIndex = 9
        '
        'ComboArprovince
        '
        Me.ComboArprovince.FormattingEnabled = True
        Me.ComboArprovince.Location = New System.Drawing.Point(132, 165)
        Me.ComboArprovince.Name = "ComboArprovince"
        Me.ComboArprovince.Size = New System.Drawing.Size(164, 21)
        Me.ComboArprovince.TabIndex = 13
        '
        'ComboAppointstatus
        '
        Me.ComboAppointstatus.FormattingEnabled = True
        Me.ComboAppointstatus.Items.AddRange(New Object() {"Appoint", "Out office", "Metting", "Busy"})
        Me.ComboAppointstatus.Location = New System.Drawing.Point(132, 272)
        Me.ComboAppointstatus.Name = "ComboAppointstatus"
        Me.ComboAppointstatus.Size = New System.Drawing.Size(164, 21)
        Me.ComboAppointstatus.TabIndex = 24
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 221)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 476
        Me.Label30.Text = "Website"
        '
        'TxtArweb
        '
        Me.TxtArweb.Location = New System.Drawing.Point(132, 218)
        Me.TxtArweb.MaxLength = 100
        Me.TxtArweb.Name = "TxtArweb"
        Me.TxtArweb.Size = New System.Drawing.Size(164, 20)
        Me.TxtArweb.TabIndex = 19
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 272)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 13)
        Me.Label25.TabIndex = 464
        Me.Label25.Text = "สถานะ"
        '
        'BtnSeekArlevel
        '
        Me.BtnSeekArlevel.Image = CType(resources.GetObject("BtnSeekArlevel.Image"), System.Drawing.Image)
        Me.BtnSeekArlevel.Location = New System.Drawing.Point(302, 60)
        Me.BtnSeekArlevel.Name = "BtnSeekArlevel"
        Me.BtnSeekArlevel.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArlevel.TabIndex = 452
        Me.BtnSeekArlevel.TabStop = False
        Me.BtnSeekArlevel.UseVisualStyleBackColor = True
        '
        'TxtAppointcode
        '
        Me.TxtAppointcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAppointcode.Location = New System.Drawing.Point(132, 62)
        Me.TxtAppointcode.MaxLength = 15
        Me.TxtAppointcode.Name = "TxtAppointcode"
        Me.TxtAppointcode.Size = New System.Drawing.Size(164, 20)
        Me.TxtAppointcode.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(122, 13)
        Me.Label19.TabIndex = 451
        Me.Label19.Text = "รหัสประเภทการนัดหมาย"
        '
        'TxtAppointdes
        '
        Me.TxtAppointdes.Location = New System.Drawing.Point(408, 62)
        Me.TxtAppointdes.MaxLength = 100
        Me.TxtAppointdes.Name = "TxtAppointdes"
        Me.TxtAppointdes.Size = New System.Drawing.Size(420, 20)
        Me.TxtAppointdes.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(335, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 13)
        Me.Label20.TabIndex = 449
        Me.Label20.Text = "รายละเอียด"
        '
        'TxtArsectordes
        '
        Me.TxtArsectordes.Location = New System.Drawing.Point(408, 244)
        Me.TxtArsectordes.MaxLength = 100
        Me.TxtArsectordes.Name = "TxtArsectordes"
        Me.TxtArsectordes.Size = New System.Drawing.Size(346, 20)
        Me.TxtArsectordes.TabIndex = 23
        '
        'BtnSeekArsector
        '
        Me.BtnSeekArsector.Image = CType(resources.GetObject("BtnSeekArsector.Image"), System.Drawing.Image)
        Me.BtnSeekArsector.Location = New System.Drawing.Point(302, 241)
        Me.BtnSeekArsector.Name = "BtnSeekArsector"
        Me.BtnSeekArsector.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArsector.TabIndex = 442
        Me.BtnSeekArsector.TabStop = False
        Me.BtnSeekArsector.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(558, 195)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 441
        Me.Label16.Text = "E-Mail"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 195)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 440
        Me.Label14.Text = "มือถือ"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(335, 169)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 439
        Me.Label13.Text = "รหัสไปรษณีย์"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(335, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 438
        Me.Label12.Text = "แฟกซ์"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(558, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 437
        Me.Label11.Text = "โทรศัพท์"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 169)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 436
        Me.Label10.Text = "จังหวัด"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 435
        Me.Label9.Text = "ที่อยู่"
        '
        'TxtArmail
        '
        Me.TxtArmail.Location = New System.Drawing.Point(642, 192)
        Me.TxtArmail.MaxLength = 100
        Me.TxtArmail.Name = "TxtArmail"
        Me.TxtArmail.Size = New System.Drawing.Size(151, 20)
        Me.TxtArmail.TabIndex = 18
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(408, 192)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(144, 20)
        Me.TxtArfax.TabIndex = 17
        '
        'TxtArpostcode
        '
        Me.TxtArpostcode.Location = New System.Drawing.Point(408, 166)
        Me.TxtArpostcode.MaxLength = 10
        Me.TxtArpostcode.Name = "TxtArpostcode"
        Me.TxtArpostcode.Size = New System.Drawing.Size(144, 20)
        Me.TxtArpostcode.TabIndex = 14
        '
        'TxtArmobile
        '
        Me.TxtArmobile.Location = New System.Drawing.Point(132, 192)
        Me.TxtArmobile.MaxLength = 100
        Me.TxtArmobile.Name = "TxtArmobile"
        Me.TxtArmobile.Size = New System.Drawing.Size(164, 20)
        Me.TxtArmobile.TabIndex = 16
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(642, 166)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(184, 20)
        Me.TxtArtel.TabIndex = 15
        '
        'BtnArcode
        '
        Me.BtnArcode.Image = CType(resources.GetObject("BtnArcode.Image"), System.Drawing.Image)
        Me.BtnArcode.Location = New System.Drawing.Point(302, 86)
        Me.BtnArcode.Name = "BtnArcode"
        Me.BtnArcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnArcode.TabIndex = 427
        Me.BtnArcode.TabStop = False
        Me.BtnArcode.UseVisualStyleBackColor = True
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(408, 140)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(418, 20)
        Me.TxtAraddr2.TabIndex = 12
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(132, 140)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(270, 20)
        Me.TxtAraddr1.TabIndex = 11
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(132, 88)
        Me.TxtArcode.MaxLength = 15
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(164, 20)
        Me.TxtArcode.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 424
        Me.Label8.Text = "รหัสลูกค้า"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(547, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "เวลา"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(408, 114)
        Me.TxtArname.MaxLength = 80
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(418, 20)
        Me.TxtArname.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(335, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 420
        Me.Label6.Text = "ชื่อลูกค้า"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(335, 247)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 419
        Me.Label7.Text = "รายละเอียด"
        '
        'ComboPolicylevel
        '
        Me.ComboPolicylevel.FormattingEnabled = True
        Me.ComboPolicylevel.Items.AddRange(New Object() {"1 = Public", "2 = Private"})
        Me.ComboPolicylevel.Location = New System.Drawing.Point(741, 10)
        Me.ComboPolicylevel.Name = "ComboPolicylevel"
        Me.ComboPolicylevel.Size = New System.Drawing.Size(87, 21)
        Me.ComboPolicylevel.TabIndex = 3
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(132, 10)
        Me.TxtDocno.MaxLength = 15
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(129, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'BtmAdj
        '
        Me.BtmAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtmAdj.ForeColor = System.Drawing.Color.Green
        Me.BtmAdj.Location = New System.Drawing.Point(74, 472)
        Me.BtmAdj.Name = "BtmAdj"
        Me.BtmAdj.Size = New System.Drawing.Size(27, 23)
        Me.BtmAdj.TabIndex = 414
        Me.BtmAdj.TabStop = False
        Me.BtmAdj.Text = "i"
        Me.BtmAdj.UseVisualStyleBackColor = True
        '
        'TxtArsectorcode
        '
        Me.TxtArsectorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArsectorcode.Location = New System.Drawing.Point(132, 244)
        Me.TxtArsectorcode.MaxLength = 15
        Me.TxtArsectorcode.Name = "TxtArsectorcode"
        Me.TxtArsectorcode.Size = New System.Drawing.Size(164, 20)
        Me.TxtArsectorcode.TabIndex = 22
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(41, 472)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 413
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
        Me.BtnAddItem.TabIndex = 412
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(335, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 406
        Me.Label3.Text = "วันที่"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 405
        Me.Label1.Text = "เลขที่เอกสาร"
        '
        'GridControlDetail
        '
        Me.GridControlDetail.Location = New System.Drawing.Point(6, 299)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.Size = New System.Drawing.Size(822, 167)
        Me.GridControlDetail.TabIndex = 26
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
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.AppointItem, Me.Appointdetail})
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
        'AppointItem
        '
        Me.AppointItem.Caption = "No."
        Me.AppointItem.FieldName = "AppointItem"
        Me.AppointItem.Name = "AppointItem"
        Me.AppointItem.OptionsColumn.AllowEdit = False
        Me.AppointItem.OptionsColumn.AllowFocus = False
        Me.AppointItem.Width = 53
        '
        'Appointdetail
        '
        Me.Appointdetail.Caption = "รายละเอียด"
        Me.Appointdetail.FieldName = "Appointdetail"
        Me.Appointdetail.Name = "Appointdetail"
        Me.Appointdetail.Visible = True
        Me.Appointdetail.VisibleIndex = 0
        Me.Appointdetail.Width = 763
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(269, 8)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 411
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'BtnSeekCallcenter
        '
        Me.BtnSeekCallcenter.Image = CType(resources.GetObject("BtnSeekCallcenter.Image"), System.Drawing.Image)
        Me.BtnSeekCallcenter.Location = New System.Drawing.Point(302, 8)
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
        Me.TxtDays.Size = New System.Drawing.Size(131, 20)
        Me.TxtDays.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 247)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "รหัสชนิดข้อมูล"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(663, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 408
        Me.Label4.Text = "การเข้าถึงข้อมูล"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureBox1)
        Me.TabPage3.Controls.Add(Me.BtnAdjitemfile)
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemfile)
        Me.TabPage3.Controls.Add(Me.BtnAdditemfile)
        Me.TabPage3.Controls.Add(Me.GridControlFile)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(834, 514)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "     เอกสารแนบ     "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(790, 472)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 406
        Me.PictureBox1.TabStop = False
        '
        'BtnAdjitemfile
        '
        Me.BtnAdjitemfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjitemfile.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjitemfile.Location = New System.Drawing.Point(73, 473)
        Me.BtnAdjitemfile.Name = "BtnAdjitemfile"
        Me.BtnAdjitemfile.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjitemfile.TabIndex = 405
        Me.BtnAdjitemfile.TabStop = False
        Me.BtnAdjitemfile.Text = "i"
        Me.BtnAdjitemfile.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemfile
        '
        Me.BtnDeleteitemfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemfile.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemfile.Location = New System.Drawing.Point(41, 472)
        Me.BtnDeleteitemfile.Name = "BtnDeleteitemfile"
        Me.BtnDeleteitemfile.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemfile.TabIndex = 404
        Me.BtnDeleteitemfile.TabStop = False
        Me.BtnDeleteitemfile.Text = "-"
        Me.BtnDeleteitemfile.UseVisualStyleBackColor = True
        '
        'BtnAdditemfile
        '
        Me.BtnAdditemfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemfile.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemfile.Location = New System.Drawing.Point(8, 472)
        Me.BtnAdditemfile.Name = "BtnAdditemfile"
        Me.BtnAdditemfile.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemfile.TabIndex = 403
        Me.BtnAdditemfile.TabStop = False
        Me.BtnAdditemfile.Text = "+"
        Me.BtnAdditemfile.UseVisualStyleBackColor = True
        '
        'GridControlFile
        '
        Me.GridControlFile.Location = New System.Drawing.Point(6, 6)
        Me.GridControlFile.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlFile.MainView = Me.GridViewFile
        Me.GridControlFile.Name = "GridControlFile"
        Me.GridControlFile.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemButtonEdit4})
        Me.GridControlFile.Size = New System.Drawing.Size(822, 460)
        Me.GridControlFile.TabIndex = 402
        Me.GridControlFile.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewFile})
        '
        'GridViewFile
        '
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
        Me.GridViewFile.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Attnfileitem, Me.Attnfiledes, Me.Attnfilepath})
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
        '
        'Attnfileitem
        '
        Me.Attnfileitem.Caption = "No."
        Me.Attnfileitem.FieldName = "Attnfileitem"
        Me.Attnfileitem.Name = "Attnfileitem"
        Me.Attnfileitem.OptionsColumn.AllowEdit = False
        Me.Attnfileitem.OptionsColumn.AllowFocus = False
        Me.Attnfileitem.Visible = True
        Me.Attnfileitem.VisibleIndex = 0
        Me.Attnfileitem.Width = 48
        '
        'Attnfiledes
        '
        Me.Attnfiledes.Caption = "รายละเอียดเอกสาร / เปิดเอกสาร"
        Me.Attnfiledes.ColumnEdit = Me.RepositoryItemButtonEdit4
        Me.Attnfiledes.FieldName = "Attnfiledes"
        Me.Attnfiledes.Name = "Attnfiledes"
        Me.Attnfiledes.Visible = True
        Me.Attnfiledes.VisibleIndex = 1
        Me.Attnfiledes.Width = 356
        '
        'RepositoryItemButtonEdit4
        '
        Me.RepositoryItemButtonEdit4.AutoHeight = False
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        '
        'Attnfilepath
        '
        Me.Attnfilepath.Caption = "ที่เก็บแฟ้มเอกสาร"
        Me.Attnfilepath.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.Attnfilepath.FieldName = "Attnfilepath"
        Me.Attnfilepath.Name = "Attnfilepath"
        Me.Attnfilepath.Visible = True
        Me.Attnfilepath.VisibleIndex = 2
        Me.Attnfilepath.Width = 406
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBoxBg)
        Me.TabPage2.Controls.Add(Me.BtnDeleteitemperson)
        Me.TabPage2.Controls.Add(Me.BtnAdditemperson)
        Me.TabPage2.Controls.Add(Me.GridControlPolicy)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(834, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   ผู้ที่สามารถเข้าถึงข้อมูลได้   "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemperson
        '
        Me.BtnDeleteitemperson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemperson.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemperson.Location = New System.Drawing.Point(39, 472)
        Me.BtnDeleteitemperson.Name = "BtnDeleteitemperson"
        Me.BtnDeleteitemperson.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemperson.TabIndex = 403
        Me.BtnDeleteitemperson.TabStop = False
        Me.BtnDeleteitemperson.Text = "-"
        Me.BtnDeleteitemperson.UseVisualStyleBackColor = True
        '
        'BtnAdditemperson
        '
        Me.BtnAdditemperson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemperson.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemperson.Location = New System.Drawing.Point(6, 472)
        Me.BtnAdditemperson.Name = "BtnAdditemperson"
        Me.BtnAdditemperson.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemperson.TabIndex = 402
        Me.BtnAdditemperson.TabStop = False
        Me.BtnAdditemperson.Text = "+"
        Me.BtnAdditemperson.UseVisualStyleBackColor = True
        '
        'GridControlPolicy
        '
        Me.GridControlPolicy.Location = New System.Drawing.Point(6, 6)
        Me.GridControlPolicy.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPolicy.MainView = Me.GridViewPolicy
        Me.GridControlPolicy.Name = "GridControlPolicy"
        Me.GridControlPolicy.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit3})
        Me.GridControlPolicy.Size = New System.Drawing.Size(822, 460)
        Me.GridControlPolicy.TabIndex = 401
        Me.GridControlPolicy.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPolicy})
        '
        'GridViewPolicy
        '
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
        '
        'Personcode
        '
        Me.Personcode.Caption = "รหัสพนักงาน"
        Me.Personcode.ColumnEdit = Me.RepositoryItemButtonEdit3
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.Visible = True
        Me.Personcode.VisibleIndex = 0
        Me.Personcode.Width = 143
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'Personname
        '
        Me.Personname.Caption = "ชื่อพนักงาน"
        Me.Personname.FieldName = "Personname"
        Me.Personname.Name = "Personname"
        Me.Personname.Visible = True
        Me.Personname.VisibleIndex = 1
        Me.Personname.Width = 667
        '
        'Frm_arappoint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_arappoint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการนัดหมาย"
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
