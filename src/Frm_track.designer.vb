Partial Class Frm_track
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_track))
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
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.ComboArprovince = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtArweb = New System.Windows.Forms.TextBox()
        Me.TxtUsercode = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtUsername = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.BtnSeekContact = New System.Windows.Forms.Button()
        Me.TxtContactcode = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtContactdes = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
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
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtRefdoc = New System.Windows.Forms.TextBox()
        Me.BtmAdj = New System.Windows.Forms.Button()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Trackday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpTrackday = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Tracktime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpTracktime = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.Part = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Nextday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpNextday = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.BtnCallcenter = New System.Windows.Forms.Button()
        Me.BtnSeekTrack = New System.Windows.Forms.Button()
        Me.TxtRefday = New DevExpress.XtraEditors.DateEdit()
        Me.BtnSeekPerson = New System.Windows.Forms.Button()
        Me.BtnArcode = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtTrackdes = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BtnSeekQuotation = New System.Windows.Forms.Button()
        Me.BtnSeekTrackcode = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtQuotationdoc = New System.Windows.Forms.TextBox()
        Me.TxtTrackcode = New System.Windows.Forms.TextBox()
        Me.TxtOpportunities = New DevExpress.XtraEditors.CalcEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboTrackstatus = New System.Windows.Forms.ComboBox()
        Me.TxtOppvalue = New DevExpress.XtraEditors.CalcEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtComments1 = New System.Windows.Forms.TextBox()
        Me.TxtComments2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtLastday = New DevExpress.XtraEditors.DateEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpTrackday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpTrackday.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpTracktime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpNextday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpNextday.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRefday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRefday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOpportunities.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOppvalue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLastday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLastday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.TabControl.SuspendLayout()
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
        'BtnLink
        '
        Me.BtnLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnLink.ForeColor = System.Drawing.Color.Black
        Me.BtnLink.Image = CType(resources.GetObject("BtnLink.Image"), System.Drawing.Image)
        Me.BtnLink.Location = New System.Drawing.Point(597, 166)
        Me.BtnLink.Name = "BtnLink"
        Me.BtnLink.Size = New System.Drawing.Size(27, 22)
        Me.BtnLink.TabIndex = 479
        Me.BtnLink.TabStop = False
        Me.BtnLink.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 64)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 13)
        Me.Label31.TabIndex = 478
        Me.Label31.Text = "คำนำหน้าชื่อ"
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(119, 62)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(213, 20)
        Me.TxtArtitle.TabIndex = 5
        '
        'ComboArprovince
        '
        Me.ComboArprovince.FormattingEnabled = True
        Me.ComboArprovince.Location = New System.Drawing.Point(119, 113)
        Me.ComboArprovince.Name = "ComboArprovince"
        Me.ComboArprovince.Size = New System.Drawing.Size(213, 21)
        Me.ComboArprovince.TabIndex = 9
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(337, 169)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 476
        Me.Label30.Text = "Website"
        '
        'TxtArweb
        '
        Me.TxtArweb.Location = New System.Drawing.Point(411, 166)
        Me.TxtArweb.MaxLength = 100
        Me.TxtArweb.Name = "TxtArweb"
        Me.TxtArweb.Size = New System.Drawing.Size(180, 20)
        Me.TxtArweb.TabIndex = 15
        '
        'TxtUsercode
        '
        Me.TxtUsercode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUsercode.Location = New System.Drawing.Point(119, 218)
        Me.TxtUsercode.MaxLength = 15
        Me.TxtUsercode.Name = "TxtUsercode"
        Me.TxtUsercode.Size = New System.Drawing.Size(147, 20)
        Me.TxtUsercode.TabIndex = 18
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, 221)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(107, 13)
        Me.Label28.TabIndex = 473
        Me.Label28.Text = "รหัสพนักงานที่ติดตาม"
        '
        'TxtUsername
        '
        Me.TxtUsername.Location = New System.Drawing.Point(411, 218)
        Me.TxtUsername.MaxLength = 80
        Me.TxtUsername.Name = "TxtUsername"
        Me.TxtUsername.Size = New System.Drawing.Size(416, 20)
        Me.TxtUsername.TabIndex = 19
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(305, 221)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 471
        Me.Label29.Text = "ชื่อพนักงาน"
        '
        'BtnSeekContact
        '
        Me.BtnSeekContact.Image = CType(resources.GetObject("BtnSeekContact.Image"), System.Drawing.Image)
        Me.BtnSeekContact.Location = New System.Drawing.Point(272, 190)
        Me.BtnSeekContact.Name = "BtnSeekContact"
        Me.BtnSeekContact.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekContact.TabIndex = 462
        Me.BtnSeekContact.TabStop = False
        Me.BtnSeekContact.UseVisualStyleBackColor = True
        '
        'TxtContactcode
        '
        Me.TxtContactcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContactcode.Location = New System.Drawing.Point(119, 192)
        Me.TxtContactcode.MaxLength = 15
        Me.TxtContactcode.Name = "TxtContactcode"
        Me.TxtContactcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtContactcode.TabIndex = 16
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 195)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 461
        Me.Label23.Text = "รหัสการติดต่อ"
        '
        'TxtContactdes
        '
        Me.TxtContactdes.Location = New System.Drawing.Point(411, 192)
        Me.TxtContactdes.MaxLength = 100
        Me.TxtContactdes.Name = "TxtContactdes"
        Me.TxtContactdes.Size = New System.Drawing.Size(416, 20)
        Me.TxtContactdes.TabIndex = 17
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(305, 195)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 13)
        Me.Label24.TabIndex = 459
        Me.Label24.Text = "รายละเอียดติดต่อ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 169)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 441
        Me.Label16.Text = "E-Mail"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(339, 143)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 440
        Me.Label14.Text = "มือถือ"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(339, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 439
        Me.Label13.Text = "รหัสไปรษณีย์"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(598, 143)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 438
        Me.Label12.Text = "แฟกซ์"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 437
        Me.Label11.Text = "โทรศัพท์"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 436
        Me.Label10.Text = "จังหวัด"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 435
        Me.Label9.Text = "ที่อยู่"
        '
        'TxtArmail
        '
        Me.TxtArmail.Location = New System.Drawing.Point(119, 166)
        Me.TxtArmail.MaxLength = 100
        Me.TxtArmail.Name = "TxtArmail"
        Me.TxtArmail.Size = New System.Drawing.Size(213, 20)
        Me.TxtArmail.TabIndex = 14
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(638, 140)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(189, 20)
        Me.TxtArfax.TabIndex = 13
        '
        'TxtArpostcode
        '
        Me.TxtArpostcode.Location = New System.Drawing.Point(411, 114)
        Me.TxtArpostcode.MaxLength = 10
        Me.TxtArpostcode.Name = "TxtArpostcode"
        Me.TxtArpostcode.Size = New System.Drawing.Size(180, 20)
        Me.TxtArpostcode.TabIndex = 10
        '
        'TxtArmobile
        '
        Me.TxtArmobile.Location = New System.Drawing.Point(411, 140)
        Me.TxtArmobile.MaxLength = 100
        Me.TxtArmobile.Name = "TxtArmobile"
        Me.TxtArmobile.Size = New System.Drawing.Size(180, 20)
        Me.TxtArmobile.TabIndex = 12
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(119, 140)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(213, 20)
        Me.TxtArtel.TabIndex = 11
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(411, 88)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(416, 20)
        Me.TxtAraddr2.TabIndex = 8
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(119, 88)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(282, 20)
        Me.TxtAraddr1.TabIndex = 7
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(119, 36)
        Me.TxtArcode.MaxLength = 15
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtArcode.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 424
        Me.Label8.Text = "รหัสลูกค้า"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(411, 63)
        Me.TxtArname.MaxLength = 80
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(416, 20)
        Me.TxtArname.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(338, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 420
        Me.Label6.Text = "ชื่อลูกค้า"
        '
        'TxtRefdoc
        '
        Me.TxtRefdoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefdoc.Location = New System.Drawing.Point(119, 10)
        Me.TxtRefdoc.MaxLength = 15
        Me.TxtRefdoc.Name = "TxtRefdoc"
        Me.TxtRefdoc.Size = New System.Drawing.Size(147, 20)
        Me.TxtRefdoc.TabIndex = 0
        '
        'BtmAdj
        '
        Me.BtmAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtmAdj.ForeColor = System.Drawing.Color.Green
        Me.BtmAdj.Location = New System.Drawing.Point(74, 485)
        Me.BtmAdj.Name = "BtmAdj"
        Me.BtmAdj.Size = New System.Drawing.Size(27, 23)
        Me.BtmAdj.TabIndex = 34
        Me.BtmAdj.TabStop = False
        Me.BtmAdj.Text = "i"
        Me.BtmAdj.UseVisualStyleBackColor = True
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(42, 485)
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
        Me.BtnAddItem.Location = New System.Drawing.Point(9, 485)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 32
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(338, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 406
        Me.Label3.Text = "วันที่บันทึก"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 405
        Me.Label1.Text = "อ้างถึงเลขที่การติดต่อ"
        '
        'GridControlDetail
        '
        Me.GridControlDetail.Location = New System.Drawing.Point(9, 349)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpTrackday, Me.RpNextday, Me.RpTracktime})
        Me.GridControlDetail.Size = New System.Drawing.Size(820, 130)
        Me.GridControlDetail.TabIndex = 28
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
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Trackday, Me.Tracktime, Me.Part, Me.Nextday})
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
        'Item
        '
        Me.Item.Caption = "ครั้งที่"
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.OptionsColumn.AllowFocus = False
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 50
        '
        'Trackday
        '
        Me.Trackday.Caption = "วันที่"
        Me.Trackday.ColumnEdit = Me.RpTrackday
        Me.Trackday.DisplayFormat.FormatString = "d"
        Me.Trackday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Trackday.FieldName = "Trackday"
        Me.Trackday.Name = "Trackday"
        Me.Trackday.Visible = True
        Me.Trackday.VisibleIndex = 1
        Me.Trackday.Width = 80
        '
        'RpTrackday
        '
        Me.RpTrackday.AutoHeight = False
        Me.RpTrackday.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpTrackday.Name = "RpTrackday"
        Me.RpTrackday.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Tracktime
        '
        Me.Tracktime.Caption = "เวลา"
        Me.Tracktime.ColumnEdit = Me.RpTracktime
        Me.Tracktime.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.Tracktime.FieldName = "Tracktime"
        Me.Tracktime.Name = "Tracktime"
        Me.Tracktime.Visible = True
        Me.Tracktime.VisibleIndex = 2
        Me.Tracktime.Width = 50
        '
        'RpTracktime
        '
        Me.RpTracktime.AutoHeight = False
        Me.RpTracktime.Mask.EditMask = "90:00"
        Me.RpTracktime.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RpTracktime.Name = "RpTracktime"
        '
        'Part
        '
        Me.Part.Caption = "รายละเอียด"
        Me.Part.FieldName = "Part"
        Me.Part.Name = "Part"
        Me.Part.Visible = True
        Me.Part.VisibleIndex = 3
        Me.Part.Width = 520
        '
        'Nextday
        '
        Me.Nextday.Caption = "วันที่ตามครั้งต่อไป"
        Me.Nextday.ColumnEdit = Me.RpNextday
        Me.Nextday.DisplayFormat.FormatString = "d"
        Me.Nextday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Nextday.FieldName = "Nextday"
        Me.Nextday.Name = "Nextday"
        Me.Nextday.Visible = True
        Me.Nextday.VisibleIndex = 4
        Me.Nextday.Width = 100
        '
        'RpNextday
        '
        Me.RpNextday.AutoHeight = False
        Me.RpNextday.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpNextday.Name = "RpNextday"
        Me.RpNextday.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'BtnCallcenter
        '
        Me.BtnCallcenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCallcenter.ForeColor = System.Drawing.Color.Blue
        Me.BtnCallcenter.Image = CType(resources.GetObject("BtnCallcenter.Image"), System.Drawing.Image)
        Me.BtnCallcenter.Location = New System.Drawing.Point(272, 8)
        Me.BtnCallcenter.Name = "BtnCallcenter"
        Me.BtnCallcenter.Size = New System.Drawing.Size(27, 23)
        Me.BtnCallcenter.TabIndex = 411
        Me.BtnCallcenter.TabStop = False
        Me.BtnCallcenter.UseVisualStyleBackColor = True
        '
        'BtnSeekTrack
        '
        Me.BtnSeekTrack.Image = CType(resources.GetObject("BtnSeekTrack.Image"), System.Drawing.Image)
        Me.BtnSeekTrack.Location = New System.Drawing.Point(305, 8)
        Me.BtnSeekTrack.Name = "BtnSeekTrack"
        Me.BtnSeekTrack.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekTrack.TabIndex = 401
        Me.BtnSeekTrack.TabStop = False
        Me.BtnSeekTrack.UseVisualStyleBackColor = True
        '
        'TxtRefday
        '
        Me.TxtRefday.EditValue = Nothing
        Me.TxtRefday.Location = New System.Drawing.Point(411, 10)
        Me.TxtRefday.Name = "TxtRefday"
        Me.TxtRefday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRefday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtRefday.Size = New System.Drawing.Size(155, 20)
        Me.TxtRefday.TabIndex = 1
        '
        'BtnSeekPerson
        '
        Me.BtnSeekPerson.Image = CType(resources.GetObject("BtnSeekPerson.Image"), System.Drawing.Image)
        Me.BtnSeekPerson.Location = New System.Drawing.Point(272, 216)
        Me.BtnSeekPerson.Name = "BtnSeekPerson"
        Me.BtnSeekPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPerson.TabIndex = 483
        Me.BtnSeekPerson.TabStop = False
        Me.BtnSeekPerson.UseVisualStyleBackColor = True
        '
        'BtnArcode
        '
        Me.BtnArcode.Image = CType(resources.GetObject("BtnArcode.Image"), System.Drawing.Image)
        Me.BtnArcode.Location = New System.Drawing.Point(272, 34)
        Me.BtnArcode.Name = "BtnArcode"
        Me.BtnArcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnArcode.TabIndex = 482
        Me.BtnArcode.TabStop = False
        Me.BtnArcode.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(305, 273)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(61, 13)
        Me.Label20.TabIndex = 449
        Me.Label20.Text = "รายละเอียด"
        '
        'TxtTrackdes
        '
        Me.TxtTrackdes.Location = New System.Drawing.Point(411, 270)
        Me.TxtTrackdes.MaxLength = 100
        Me.TxtTrackdes.Name = "TxtTrackdes"
        Me.TxtTrackdes.Size = New System.Drawing.Size(416, 20)
        Me.TxtTrackdes.TabIndex = 23
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 274)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 13)
        Me.Label19.TabIndex = 451
        Me.Label19.Text = "สรุปผลการติดตาม"
        '
        'BtnSeekQuotation
        '
        Me.BtnSeekQuotation.Image = CType(resources.GetObject("BtnSeekQuotation.Image"), System.Drawing.Image)
        Me.BtnSeekQuotation.Location = New System.Drawing.Point(597, 242)
        Me.BtnSeekQuotation.Name = "BtnSeekQuotation"
        Me.BtnSeekQuotation.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekQuotation.TabIndex = 457
        Me.BtnSeekQuotation.TabStop = False
        Me.BtnSeekQuotation.UseVisualStyleBackColor = True
        '
        'BtnSeekTrackcode
        '
        Me.BtnSeekTrackcode.Image = CType(resources.GetObject("BtnSeekTrackcode.Image"), System.Drawing.Image)
        Me.BtnSeekTrackcode.Location = New System.Drawing.Point(272, 269)
        Me.BtnSeekTrackcode.Name = "BtnSeekTrackcode"
        Me.BtnSeekTrackcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekTrackcode.TabIndex = 452
        Me.BtnSeekTrackcode.TabStop = False
        Me.BtnSeekTrackcode.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(305, 247)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 13)
        Me.Label21.TabIndex = 456
        Me.Label21.Text = "อ้างถึงใบเสนอราคา"
        '
        'TxtQuotationdoc
        '
        Me.TxtQuotationdoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtQuotationdoc.Location = New System.Drawing.Point(411, 244)
        Me.TxtQuotationdoc.MaxLength = 15
        Me.TxtQuotationdoc.Name = "TxtQuotationdoc"
        Me.TxtQuotationdoc.Size = New System.Drawing.Size(180, 20)
        Me.TxtQuotationdoc.TabIndex = 21
        '
        'TxtTrackcode
        '
        Me.TxtTrackcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTrackcode.Location = New System.Drawing.Point(119, 271)
        Me.TxtTrackcode.MaxLength = 15
        Me.TxtTrackcode.Name = "TxtTrackcode"
        Me.TxtTrackcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtTrackcode.TabIndex = 22
        '
        'TxtOpportunities
        '
        Me.TxtOpportunities.Location = New System.Drawing.Point(119, 297)
        Me.TxtOpportunities.Name = "TxtOpportunities"
        Me.TxtOpportunities.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOpportunities.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOpportunities.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtOpportunities.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpportunities.Properties.EditFormat.FormatString = "n2"
        Me.TxtOpportunities.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpportunities.Size = New System.Drawing.Size(147, 20)
        Me.TxtOpportunities.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 300)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 488
        Me.Label2.Text = "โอกาสการขาย%"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 247)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 487
        Me.Label5.Text = "สถานะการติดตาม"
        '
        'ComboTrackstatus
        '
        Me.ComboTrackstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTrackstatus.FormattingEnabled = True
        Me.ComboTrackstatus.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboTrackstatus.Location = New System.Drawing.Point(119, 244)
        Me.ComboTrackstatus.Name = "ComboTrackstatus"
        Me.ComboTrackstatus.Size = New System.Drawing.Size(147, 21)
        Me.ComboTrackstatus.TabIndex = 20
        '
        'TxtOppvalue
        '
        Me.TxtOppvalue.Location = New System.Drawing.Point(411, 296)
        Me.TxtOppvalue.Name = "TxtOppvalue"
        Me.TxtOppvalue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOppvalue.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOppvalue.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtOppvalue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOppvalue.Properties.EditFormat.FormatString = "n2"
        Me.TxtOppvalue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOppvalue.Size = New System.Drawing.Size(180, 20)
        Me.TxtOppvalue.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(305, 299)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 490
        Me.Label7.Text = "มูลค่า"
        '
        'TxtComments1
        '
        Me.TxtComments1.Location = New System.Drawing.Point(119, 323)
        Me.TxtComments1.MaxLength = 100
        Me.TxtComments1.Name = "TxtComments1"
        Me.TxtComments1.Size = New System.Drawing.Size(282, 20)
        Me.TxtComments1.TabIndex = 26
        '
        'TxtComments2
        '
        Me.TxtComments2.Location = New System.Drawing.Point(411, 323)
        Me.TxtComments2.MaxLength = 100
        Me.TxtComments2.Name = "TxtComments2"
        Me.TxtComments2.Size = New System.Drawing.Size(416, 20)
        Me.TxtComments2.TabIndex = 27
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 326)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 493
        Me.Label17.Text = "หมายเหตุ"
        '
        'TxtLastday
        '
        Me.TxtLastday.EditValue = Nothing
        Me.TxtLastday.Location = New System.Drawing.Point(672, 11)
        Me.TxtLastday.Name = "TxtLastday"
        Me.TxtLastday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLastday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtLastday.Size = New System.Drawing.Size(155, 20)
        Me.TxtLastday.TabIndex = 494
        Me.TxtLastday.Visible = False
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'GridView2
        '
        Me.GridView2.Name = "GridView2"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtLastday)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TxtComments1)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TxtComments2)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtOppvalue)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TxtOpportunities)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtTrackdes)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.ComboTrackstatus)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.BtnSeekPerson)
        Me.TabPage1.Controls.Add(Me.TxtArmail)
        Me.TabPage1.Controls.Add(Me.BtnArcode)
        Me.TabPage1.Controls.Add(Me.TxtTrackcode)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.TxtRefdoc)
        Me.TabPage1.Controls.Add(Me.BtnSeekTrackcode)
        Me.TabPage1.Controls.Add(Me.BtnLink)
        Me.TabPage1.Controls.Add(Me.TxtArpostcode)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TxtArmobile)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.ComboArprovince)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TxtRefday)
        Me.TabPage1.Controls.Add(Me.TxtQuotationdoc)
        Me.TabPage1.Controls.Add(Me.BtnSeekTrack)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.BtnSeekQuotation)
        Me.TabPage1.Controls.Add(Me.BtnCallcenter)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtArweb)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.TxtContactdes)
        Me.TabPage1.Controls.Add(Me.TxtUsercode)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.TxtContactcode)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.BtnSeekContact)
        Me.TabPage1.Controls.Add(Me.TxtUsername)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.BtmAdj)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลการติดตามลูกค้า      "
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 495
        '
        'Frm_track
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_track"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการติดตามลูกค้า"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpTrackday.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpTrackday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpTracktime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpNextday.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpNextday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRefday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRefday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOpportunities.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOppvalue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLastday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLastday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
