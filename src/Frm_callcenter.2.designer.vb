Partial Class Frm_callcenter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_callcenter))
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
        Me.BtnTrack = New System.Windows.Forms.Button()
        Me.ComboRemote = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ComboCallstatus = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.BtnQuotation = New System.Windows.Forms.Button()
        Me.BtnSendmail = New System.Windows.Forms.Button()
        Me.BtnTask = New System.Windows.Forms.Button()
        Me.BtnShowCallhistory = New System.Windows.Forms.Button()
        Me.BtnSeekArcontact = New System.Windows.Forms.Button()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.ComboArprovince = New System.Windows.Forms.ComboBox()
        Me.ComboContactdepartment = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtArweb = New System.Windows.Forms.TextBox()
        Me.BtnSeekPerson = New System.Windows.Forms.Button()
        Me.TxtPersoncodecontact = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtPersonnamecontact = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.BtnSeekProblem = New System.Windows.Forms.Button()
        Me.TxtProblemcode = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtProblemdes = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.BtnSeekContact = New System.Windows.Forms.Button()
        Me.TxtContactcode = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtContactdes = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.BtnSeekMedia = New System.Windows.Forms.Button()
        Me.TxtMediacode = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtMediades = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BtnSeekArlevel = New System.Windows.Forms.Button()
        Me.TxtArlevelcode = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtArleveldes = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtArcontactname = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtArcontacttitle = New System.Windows.Forms.TextBox()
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
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboPolicylevel = New System.Windows.Forms.ComboBox()
        Me.ComboUrgent = New System.Windows.Forms.ComboBox()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.BtmAdj = New System.Windows.Forms.Button()
        Me.TxtArsectorcode = New System.Windows.Forms.TextBox()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CallItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Calldes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.BtnSeekCallcenter = New System.Windows.Forms.Button()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox()
        Me.BtnDeleteitemperson = New System.Windows.Forms.Button()
        Me.BtnAdditemperson = New System.Windows.Forms.Button()
        Me.GridControlPolicy = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPolicy = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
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
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabPage1.Controls.Add(Me.BtnTrack)
        Me.TabPage1.Controls.Add(Me.ComboRemote)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.ComboCallstatus)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.BtnQuotation)
        Me.TabPage1.Controls.Add(Me.BtnSendmail)
        Me.TabPage1.Controls.Add(Me.BtnTask)
        Me.TabPage1.Controls.Add(Me.BtnShowCallhistory)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcontact)
        Me.TabPage1.Controls.Add(Me.BtnLink)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.ComboArprovince)
        Me.TabPage1.Controls.Add(Me.ComboContactdepartment)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.TxtArweb)
        Me.TabPage1.Controls.Add(Me.BtnSeekPerson)
        Me.TabPage1.Controls.Add(Me.TxtPersoncodecontact)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.TxtPersonnamecontact)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.BtnSeekProblem)
        Me.TabPage1.Controls.Add(Me.TxtProblemcode)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.TxtProblemdes)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.BtnSeekContact)
        Me.TabPage1.Controls.Add(Me.TxtContactcode)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.TxtContactdes)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.BtnSeekMedia)
        Me.TabPage1.Controls.Add(Me.TxtMediacode)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TxtMediades)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.BtnSeekArlevel)
        Me.TabPage1.Controls.Add(Me.TxtArlevelcode)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TxtArleveldes)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TxtArcontactname)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TxtArcontacttitle)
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
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.ComboPolicylevel)
        Me.TabPage1.Controls.Add(Me.ComboUrgent)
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
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "      การติดต่อ       "
        Me.TabPage1.UseVisualStyleBackColor = True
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
        'BtnTrack
        '
        Me.BtnTrack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnTrack.Image = CType(resources.GetObject("BtnTrack.Image"), System.Drawing.Image)
        Me.BtnTrack.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnTrack.Location = New System.Drawing.Point(610, 301)
        Me.BtnTrack.Name = "BtnTrack"
        Me.BtnTrack.Size = New System.Drawing.Size(66, 45)
        Me.BtnTrack.TabIndex = 508
        Me.BtnTrack.TabStop = False
        Me.BtnTrack.Text = "ติดตาม"
        Me.BtnTrack.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnTrack.UseVisualStyleBackColor = True
        '
        'ComboRemote
        '
        Me.ComboRemote.FormattingEnabled = True
        Me.ComboRemote.Items.AddRange(New Object() {"N", "Y"})
        Me.ComboRemote.Location = New System.Drawing.Point(776, 275)
        Me.ComboRemote.Name = "ComboRemote"
        Me.ComboRemote.Size = New System.Drawing.Size(44, 21)
        Me.ComboRemote.TabIndex = 29
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.Location = New System.Drawing.Point(682, 278)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(83, 13)
        Me.Label33.TabIndex = 507
        Me.Label33.Text = "Remote Service"
        '
        'ComboCallstatus
        '
        Me.ComboCallstatus.FormattingEnabled = True
        Me.ComboCallstatus.Items.AddRange(New Object() {"N", "Y"})
        Me.ComboCallstatus.Location = New System.Drawing.Point(555, 36)
        Me.ComboCallstatus.Name = "ComboCallstatus"
        Me.ComboCallstatus.Size = New System.Drawing.Size(44, 21)
        Me.ComboCallstatus.TabIndex = 506
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(512, 39)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 13)
        Me.Label32.TabIndex = 505
        Me.Label32.Text = "Follow"
        '
        'BtnQuotation
        '
        Me.BtnQuotation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnQuotation.Image = CType(resources.GetObject("BtnQuotation.Image"), System.Drawing.Image)
        Me.BtnQuotation.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnQuotation.Location = New System.Drawing.Point(754, 302)
        Me.BtnQuotation.Name = "BtnQuotation"
        Me.BtnQuotation.Size = New System.Drawing.Size(66, 45)
        Me.BtnQuotation.TabIndex = 504
        Me.BtnQuotation.TabStop = False
        Me.BtnQuotation.Text = "เสนอราคา"
        Me.BtnQuotation.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnQuotation.UseVisualStyleBackColor = True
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
        'BtnTask
        '
        Me.BtnTask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnTask.Image = CType(resources.GetObject("BtnTask.Image"), System.Drawing.Image)
        Me.BtnTask.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnTask.Location = New System.Drawing.Point(682, 301)
        Me.BtnTask.Name = "BtnTask"
        Me.BtnTask.Size = New System.Drawing.Size(66, 45)
        Me.BtnTask.TabIndex = 482
        Me.BtnTask.TabStop = False
        Me.BtnTask.Text = "บันทึกงาน"
        Me.BtnTask.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnTask.UseVisualStyleBackColor = True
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
        'BtnSeekArcontact
        '
        Me.BtnSeekArcontact.Image = CType(resources.GetObject("BtnSeekArcontact.Image"), System.Drawing.Image)
        Me.BtnSeekArcontact.Location = New System.Drawing.Point(512, 164)
        Me.BtnSeekArcontact.Name = "BtnSeekArcontact"
        Me.BtnSeekArcontact.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArcontact.TabIndex = 480
        Me.BtnSeekArcontact.TabStop = False
        Me.BtnSeekArcontact.UseVisualStyleBackColor = True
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
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(8, 64)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 13)
        Me.Label31.TabIndex = 478
        Me.Label31.Text = "คำนำหน้าชื่อ"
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
        'ComboContactdepartment
        '
        Me.ComboContactdepartment.FormattingEnabled = True
        Me.ComboContactdepartment.Location = New System.Drawing.Point(735, 36)
        Me.ComboContactdepartment.Name = "ComboContactdepartment"
        Me.ComboContactdepartment.Size = New System.Drawing.Size(85, 21)
        Me.ComboContactdepartment.TabIndex = 7
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 169)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 476
        Me.Label30.Text = "Website"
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
        Me.BtnSeekPerson.Location = New System.Drawing.Point(263, 324)
        Me.BtnSeekPerson.Name = "BtnSeekPerson"
        Me.BtnSeekPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPerson.TabIndex = 474
        Me.BtnSeekPerson.TabStop = False
        Me.BtnSeekPerson.UseVisualStyleBackColor = True
        '
        'TxtPersoncodecontact
        '
        Me.TxtPersoncodecontact.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncodecontact.Location = New System.Drawing.Point(110, 326)
        Me.TxtPersoncodecontact.MaxLength = 15
        Me.TxtPersoncodecontact.Name = "TxtPersoncodecontact"
        Me.TxtPersoncodecontact.Size = New System.Drawing.Size(147, 20)
        Me.TxtPersoncodecontact.TabIndex = 32
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 329)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 13)
        Me.Label28.TabIndex = 473
        Me.Label28.Text = "รหัสพนักงานที่ติดต่อ"
        '
        'TxtPersonnamecontact
        '
        Me.TxtPersonnamecontact.Location = New System.Drawing.Point(402, 326)
        Me.TxtPersonnamecontact.MaxLength = 80
        Me.TxtPersonnamecontact.Name = "TxtPersonnamecontact"
        Me.TxtPersonnamecontact.Size = New System.Drawing.Size(202, 20)
        Me.TxtPersonnamecontact.TabIndex = 33
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(296, 329)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 471
        Me.Label29.Text = "ชื่อพนักงาน"
        '
        'BtnSeekProblem
        '
        Me.BtnSeekProblem.Image = CType(resources.GetObject("BtnSeekProblem.Image"), System.Drawing.Image)
        Me.BtnSeekProblem.Location = New System.Drawing.Point(263, 299)
        Me.BtnSeekProblem.Name = "BtnSeekProblem"
        Me.BtnSeekProblem.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekProblem.TabIndex = 469
        Me.BtnSeekProblem.TabStop = False
        Me.BtnSeekProblem.UseVisualStyleBackColor = True
        '
        'TxtProblemcode
        '
        Me.TxtProblemcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtProblemcode.Location = New System.Drawing.Point(110, 301)
        Me.TxtProblemcode.MaxLength = 15
        Me.TxtProblemcode.Name = "TxtProblemcode"
        Me.TxtProblemcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtProblemcode.TabIndex = 30
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 304)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 468
        Me.Label26.Text = "รหัสปัญหา"
        '
        'TxtProblemdes
        '
        Me.TxtProblemdes.Location = New System.Drawing.Point(402, 301)
        Me.TxtProblemdes.MaxLength = 100
        Me.TxtProblemdes.Name = "TxtProblemdes"
        Me.TxtProblemdes.Size = New System.Drawing.Size(202, 20)
        Me.TxtProblemdes.TabIndex = 31
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(295, 304)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(89, 13)
        Me.Label27.TabIndex = 466
        Me.Label27.Text = "รายละเอียดปัญหา"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(607, 39)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 13)
        Me.Label25.TabIndex = 6
        Me.Label25.Text = "แผนกที่รับผิดชอบ"
        '
        'BtnSeekContact
        '
        Me.BtnSeekContact.Image = CType(resources.GetObject("BtnSeekContact.Image"), System.Drawing.Image)
        Me.BtnSeekContact.Location = New System.Drawing.Point(263, 273)
        Me.BtnSeekContact.Name = "BtnSeekContact"
        Me.BtnSeekContact.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekContact.TabIndex = 462
        Me.BtnSeekContact.TabStop = False
        Me.BtnSeekContact.UseVisualStyleBackColor = True
        '
        'TxtContactcode
        '
        Me.TxtContactcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContactcode.Location = New System.Drawing.Point(110, 275)
        Me.TxtContactcode.MaxLength = 15
        Me.TxtContactcode.Name = "TxtContactcode"
        Me.TxtContactcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtContactcode.TabIndex = 27
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 278)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 461
        Me.Label23.Text = "รหัสการติดต่อ"
        '
        'TxtContactdes
        '
        Me.TxtContactdes.Location = New System.Drawing.Point(402, 275)
        Me.TxtContactdes.MaxLength = 100
        Me.TxtContactdes.Name = "TxtContactdes"
        Me.TxtContactdes.Size = New System.Drawing.Size(274, 20)
        Me.TxtContactdes.TabIndex = 28
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(296, 278)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 13)
        Me.Label24.TabIndex = 459
        Me.Label24.Text = "รายละเอียดติดต่อ"
        '
        'BtnSeekMedia
        '
        Me.BtnSeekMedia.Image = CType(resources.GetObject("BtnSeekMedia.Image"), System.Drawing.Image)
        Me.BtnSeekMedia.Location = New System.Drawing.Point(263, 247)
        Me.BtnSeekMedia.Name = "BtnSeekMedia"
        Me.BtnSeekMedia.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekMedia.TabIndex = 457
        Me.BtnSeekMedia.TabStop = False
        Me.BtnSeekMedia.UseVisualStyleBackColor = True
        '
        'TxtMediacode
        '
        Me.TxtMediacode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMediacode.Location = New System.Drawing.Point(110, 249)
        Me.TxtMediacode.MaxLength = 15
        Me.TxtMediacode.Name = "TxtMediacode"
        Me.TxtMediacode.Size = New System.Drawing.Size(147, 20)
        Me.TxtMediacode.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 252)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 456
        Me.Label21.Text = "รหัสสื่อ"
        '
        'TxtMediades
        '
        Me.TxtMediades.Location = New System.Drawing.Point(402, 249)
        Me.TxtMediades.MaxLength = 100
        Me.TxtMediades.Name = "TxtMediades"
        Me.TxtMediades.Size = New System.Drawing.Size(418, 20)
        Me.TxtMediades.TabIndex = 26
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(296, 252)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 454
        Me.Label22.Text = "รายละเอียดสื่อ"
        '
        'BtnSeekArlevel
        '
        Me.BtnSeekArlevel.Image = CType(resources.GetObject("BtnSeekArlevel.Image"), System.Drawing.Image)
        Me.BtnSeekArlevel.Location = New System.Drawing.Point(263, 221)
        Me.BtnSeekArlevel.Name = "BtnSeekArlevel"
        Me.BtnSeekArlevel.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArlevel.TabIndex = 452
        Me.BtnSeekArlevel.TabStop = False
        Me.BtnSeekArlevel.UseVisualStyleBackColor = True
        '
        'TxtArlevelcode
        '
        Me.TxtArlevelcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArlevelcode.Location = New System.Drawing.Point(110, 223)
        Me.TxtArlevelcode.MaxLength = 15
        Me.TxtArlevelcode.Name = "TxtArlevelcode"
        Me.TxtArlevelcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtArlevelcode.TabIndex = 23
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 226)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 451
        Me.Label19.Text = "รหัสระดับลูกค้า"
        '
        'TxtArleveldes
        '
        Me.TxtArleveldes.Location = New System.Drawing.Point(402, 223)
        Me.TxtArleveldes.MaxLength = 100
        Me.TxtArleveldes.Name = "TxtArleveldes"
        Me.TxtArleveldes.Size = New System.Drawing.Size(418, 20)
        Me.TxtArleveldes.TabIndex = 24
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(296, 226)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 13)
        Me.Label20.TabIndex = 449
        Me.Label20.Text = "รายละเอียดระดับ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(545, 171)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 447
        Me.Label18.Text = "ชื่อผู้ติดต่อ"
        '
        'TxtArcontactname
        '
        Me.TxtArcontactname.Location = New System.Drawing.Point(629, 166)
        Me.TxtArcontactname.MaxLength = 80
        Me.TxtArcontactname.Name = "TxtArcontactname"
        Me.TxtArcontactname.Size = New System.Drawing.Size(191, 20)
        Me.TxtArcontactname.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(329, 169)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 13)
        Me.Label17.TabIndex = 445
        Me.Label17.Text = "คำนำหน้าชื่อ"
        '
        'TxtArcontacttitle
        '
        Me.TxtArcontacttitle.Location = New System.Drawing.Point(402, 166)
        Me.TxtArcontacttitle.MaxLength = 30
        Me.TxtArcontacttitle.Name = "TxtArcontacttitle"
        Me.TxtArcontacttitle.Size = New System.Drawing.Size(104, 20)
        Me.TxtArcontacttitle.TabIndex = 19
        '
        'TxtArsectordes
        '
        Me.TxtArsectordes.Location = New System.Drawing.Point(402, 194)
        Me.TxtArsectordes.MaxLength = 100
        Me.TxtArsectordes.Name = "TxtArsectordes"
        Me.TxtArsectordes.Size = New System.Drawing.Size(418, 20)
        Me.TxtArsectordes.TabIndex = 22
        '
        'BtnSeekArsector
        '
        Me.BtnSeekArsector.Image = CType(resources.GetObject("BtnSeekArsector.Image"), System.Drawing.Image)
        Me.BtnSeekArsector.Location = New System.Drawing.Point(263, 192)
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
        Me.Label16.Location = New System.Drawing.Point(545, 143)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 441
        Me.Label16.Text = "E-Mail"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 143)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 440
        Me.Label14.Text = "มือถือ"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(329, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 439
        Me.Label13.Text = "รหัสไปรษณีย์"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(329, 143)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 438
        Me.Label12.Text = "แฟกซ์"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(545, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 437
        Me.Label11.Text = "โทรศัพท์"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 436
        Me.Label10.Text = "จังหวัด"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 435
        Me.Label9.Text = "ที่อยู่"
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
        Me.TxtArfax.Location = New System.Drawing.Point(402, 140)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(137, 20)
        Me.TxtArfax.TabIndex = 16
        '
        'TxtArpostcode
        '
        Me.TxtArpostcode.Location = New System.Drawing.Point(402, 114)
        Me.TxtArpostcode.MaxLength = 10
        Me.TxtArpostcode.Name = "TxtArpostcode"
        Me.TxtArpostcode.Size = New System.Drawing.Size(137, 20)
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
        Me.TxtAraddr2.Location = New System.Drawing.Point(402, 88)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(418, 20)
        Me.TxtAraddr2.TabIndex = 11
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(110, 88)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(282, 20)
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 424
        Me.Label8.Text = "รหัสลูกค้า"
        '
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(602, 10)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(49, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.Text = "0600"
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(555, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "เวลา"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(402, 63)
        Me.TxtArname.MaxLength = 80
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(418, 20)
        Me.TxtArname.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(329, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 420
        Me.Label6.Text = "ชื่อลูกค้า"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(296, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 419
        Me.Label7.Text = "รายละเอียด"
        '
        'ComboPolicylevel
        '
        Me.ComboPolicylevel.FormattingEnabled = True
        Me.ComboPolicylevel.Items.AddRange(New Object() {"1 = Public", "2 = Private"})
        Me.ComboPolicylevel.Location = New System.Drawing.Point(735, 10)
        Me.ComboPolicylevel.Name = "ComboPolicylevel"
        Me.ComboPolicylevel.Size = New System.Drawing.Size(85, 21)
        Me.ComboPolicylevel.TabIndex = 3
        '
        'ComboUrgent
        '
        Me.ComboUrgent.FormattingEnabled = True
        Me.ComboUrgent.Items.AddRange(New Object() {"1 = ด่วนมาก", "2 = ด่วน", "3 = ไม่เร่งด่วน"})
        Me.ComboUrgent.Location = New System.Drawing.Point(402, 36)
        Me.ComboUrgent.Name = "ComboUrgent"
        Me.ComboUrgent.Size = New System.Drawing.Size(104, 21)
        Me.ComboUrgent.TabIndex = 5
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
        'BtmAdj
        '
        Me.BtmAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtmAdj.ForeColor = System.Drawing.Color.Green
        Me.BtmAdj.Location = New System.Drawing.Point(74, 472)
        Me.BtmAdj.Name = "BtmAdj"
        Me.BtmAdj.Size = New System.Drawing.Size(27, 23)
        Me.BtmAdj.TabIndex = 34
        Me.BtmAdj.TabStop = False
        Me.BtmAdj.Text = "i"
        Me.BtmAdj.UseVisualStyleBackColor = True
        '
        'TxtArsectorcode
        '
        Me.TxtArsectorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArsectorcode.Location = New System.Drawing.Point(110, 194)
        Me.TxtArsectorcode.MaxLength = 15
        Me.TxtArsectorcode.Name = "TxtArsectorcode"
        Me.TxtArsectorcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtArsectorcode.TabIndex = 21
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(329, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 406
        Me.Label3.Text = "วันที่บันทึก"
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
        Me.GridControlDetail.Location = New System.Drawing.Point(6, 353)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.Size = New System.Drawing.Size(814, 113)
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
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.CallItem, Me.Calldes})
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
        'CallItem
        '
        Me.CallItem.Caption = "No."
        Me.CallItem.FieldName = "CallItem"
        Me.CallItem.Name = "CallItem"
        Me.CallItem.OptionsColumn.AllowEdit = False
        Me.CallItem.OptionsColumn.AllowFocus = False
        Me.CallItem.Width = 53
        '
        'Calldes
        '
        Me.Calldes.Caption = "รายละเอียด"
        Me.Calldes.FieldName = "Calldes"
        Me.Calldes.Name = "Calldes"
        Me.Calldes.Visible = True
        Me.Calldes.VisibleIndex = 0
        Me.Calldes.Width = 763
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(263, 8)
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
        Me.BtnSeekCallcenter.Location = New System.Drawing.Point(296, 8)
        Me.BtnSeekCallcenter.Name = "BtnSeekCallcenter"
        Me.BtnSeekCallcenter.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCallcenter.TabIndex = 401
        Me.BtnSeekCallcenter.TabStop = False
        Me.BtnSeekCallcenter.UseVisualStyleBackColor = True
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(402, 10)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(147, 20)
        Me.TxtDays.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "รหัสชนิดข้อมูล"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(657, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 408
        Me.Label4.Text = "การเข้าถึงข้อมูล"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(329, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 407
        Me.Label2.Text = "ความเร่งด่วน"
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
        Me.BtnAdjitemfile.Location = New System.Drawing.Point(72, 472)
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
        Me.BtnDeleteitemfile.Location = New System.Drawing.Point(39, 472)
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
        Me.BtnAdditemfile.Location = New System.Drawing.Point(6, 472)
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
        Me.GridControlFile.Size = New System.Drawing.Size(820, 460)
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
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(786, 472)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 404
        Me.PictureBoxBg.TabStop = False
        '
        'BtnDeleteitemperson
        '
        Me.BtnDeleteitemperson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemperson.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemperson.Location = New System.Drawing.Point(41, 472)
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
        Me.BtnAdditemperson.Location = New System.Drawing.Point(8, 472)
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
        'Frm_callcenter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_callcenter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการติดต่อ"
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
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
