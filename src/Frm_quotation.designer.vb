Partial Class Frm_quotation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_quotation))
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
        Me.BtnSendmail = New System.Windows.Forms.Button()
        Me.TxtArmail = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtReducepercent = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtRemain = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ComboPaystatus = New System.Windows.Forms.ComboBox()
        Me.ComboPresalestatus = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtSalename = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.BtnSeekSalecode = New System.Windows.Forms.Button()
        Me.TxtSalecode = New System.Windows.Forms.TextBox()
        Me.TxtCondition2 = New System.Windows.Forms.TextBox()
        Me.TxtCondition3 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnSeekSaleteam = New System.Windows.Forms.Button()
        Me.TxtSaleteam = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtSendday = New DevExpress.XtraEditors.DateEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtDateline = New DevExpress.XtraEditors.DateEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboSaletype = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtArfax = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.BtnSeekAr = New System.Windows.Forms.Button()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnSeekArsector = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtArsectordes = New System.Windows.Forms.TextBox()
        Me.TxtArsectorcode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboPolicylevel = New System.Windows.Forms.ComboBox()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.BtmAdj = New System.Windows.Forms.Button()
        Me.TxtCondition1 = New System.Windows.Forms.TextBox()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnStcode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Stdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Commission = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Quan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnQuan = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Price = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnPrice = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Sumprice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnSumprice = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Reduceitempercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnReduceitempercent = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.ReduceItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnRedceItem = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Amount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnAmount = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemButtonEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnAdjitemfile = New System.Windows.Forms.Button()
        Me.BtnDeleteitemfile = New System.Windows.Forms.Button()
        Me.BtnAdditemfile = New System.Windows.Forms.Button()
        Me.GridControlFile = New DevExpress.XtraGrid.GridControl()
        Me.GridViewFile = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Qfileitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Qfiledes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnQfiledes = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Qfilepath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnQfilepath = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BtnDeleteitemperson = New System.Windows.Forms.Button()
        Me.BtnAdditemperson = New System.Windows.Forms.Button()
        Me.GridControlPolicy = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPolicy = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnPerson = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReducepercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRemain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSendday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnStcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnQuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnSumprice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnReduceitempercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnRedceItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnQfiledes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnQfilepath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnPerson, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnSendmail)
        Me.TabPage1.Controls.Add(Me.TxtArmail)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduce)
        Me.TabPage1.Controls.Add(Me.TxtTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtReducepercent)
        Me.TabPage1.Controls.Add(Me.TxtTotaltrade)
        Me.TabPage1.Controls.Add(Me.TxtTotalamount)
        Me.TabPage1.Controls.Add(Me.TxtRemain)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.ComboPaystatus)
        Me.TabPage1.Controls.Add(Me.ComboPresalestatus)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.TxtSalename)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.BtnSeekSalecode)
        Me.TabPage1.Controls.Add(Me.TxtSalecode)
        Me.TabPage1.Controls.Add(Me.TxtCondition2)
        Me.TabPage1.Controls.Add(Me.TxtCondition3)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.BtnSeekSaleteam)
        Me.TabPage1.Controls.Add(Me.TxtSaleteam)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TxtSendday)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.TxtDateline)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.ComboSaletype)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.BtnSeekAr)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.BtnSeekArsector)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtArsectordes)
        Me.TabPage1.Controls.Add(Me.TxtArsectorcode)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.ComboPolicylevel)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.BtmAdj)
        Me.TabPage1.Controls.Add(Me.TxtCondition1)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "     ใบเสนอราคา    "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnSendmail
        '
        Me.BtnSendmail.Image = CType(resources.GetObject("BtnSendmail.Image"), System.Drawing.Image)
        Me.BtnSendmail.Location = New System.Drawing.Point(798, 116)
        Me.BtnSendmail.Name = "BtnSendmail"
        Me.BtnSendmail.Size = New System.Drawing.Size(27, 23)
        Me.BtnSendmail.TabIndex = 505
        Me.BtnSendmail.TabStop = False
        Me.BtnSendmail.UseVisualStyleBackColor = True
        '
        'TxtArmail
        '
        Me.TxtArmail.Location = New System.Drawing.Point(596, 116)
        Me.TxtArmail.MaxLength = 100
        Me.TxtArmail.Name = "TxtArmail"
        Me.TxtArmail.Size = New System.Drawing.Size(197, 20)
        Me.TxtArmail.TabIndex = 11
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(551, 120)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(36, 13)
        Me.Label32.TabIndex = 479
        Me.Label32.Text = "E-Mail"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(693, 480)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Size = New System.Drawing.Size(132, 20)
        Me.TxtTotalall.TabIndex = 35
        '
        'TxtTotalreduce
        '
        Me.TxtTotalreduce.Location = New System.Drawing.Point(693, 456)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Size = New System.Drawing.Size(132, 20)
        Me.TxtTotalreduce.TabIndex = 32
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(428, 480)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Size = New System.Drawing.Size(132, 20)
        Me.TxtTotaltax.TabIndex = 34
        '
        'TxtReducepercent
        '
        Me.TxtReducepercent.Location = New System.Drawing.Point(428, 456)
        Me.TxtReducepercent.Name = "TxtReducepercent"
        Me.TxtReducepercent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReducepercent.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReducepercent.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtReducepercent.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReducepercent.Properties.EditFormat.FormatString = "n2"
        Me.TxtReducepercent.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReducepercent.Size = New System.Drawing.Size(132, 20)
        Me.TxtReducepercent.TabIndex = 31
        '
        'TxtTotaltrade
        '
        Me.TxtTotaltrade.Location = New System.Drawing.Point(187, 481)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Size = New System.Drawing.Size(132, 20)
        Me.TxtTotaltrade.TabIndex = 33
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(187, 457)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Size = New System.Drawing.Size(132, 20)
        Me.TxtTotalamount.TabIndex = 30
        '
        'TxtRemain
        '
        Me.TxtRemain.Location = New System.Drawing.Point(654, 249)
        Me.TxtRemain.Name = "TxtRemain"
        Me.TxtRemain.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRemain.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRemain.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtRemain.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRemain.Properties.EditFormat.FormatString = "n2"
        Me.TxtRemain.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRemain.Size = New System.Drawing.Size(171, 20)
        Me.TxtRemain.TabIndex = 24
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(415, 197)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Size = New System.Drawing.Size(132, 20)
        Me.TxtTaxrate.TabIndex = 18
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(7, 278)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 13)
        Me.Label31.TabIndex = 478
        Me.Label31.Text = "หมายเหตุ"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(108, 275)
        Me.TxtComments.MaxLength = 100
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(439, 20)
        Me.TxtComments.TabIndex = 25
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(552, 251)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 13)
        Me.Label30.TabIndex = 476
        Me.Label30.Text = "จำนวนเงินคงค้าง"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(311, 251)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 13)
        Me.Label29.TabIndex = 474
        Me.Label29.Text = "สถานะการชำระเงิน"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(7, 251)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(99, 13)
        Me.Label28.TabIndex = 473
        Me.Label28.Text = "สถานะใบเสนอราคา"
        '
        'ComboPaystatus
        '
        Me.ComboPaystatus.FormattingEnabled = True
        Me.ComboPaystatus.Items.AddRange(New Object() {"1 = ชำระครบ", "2 = ยังไม่ชำระ", "3 = ชำระบางส่วน"})
        Me.ComboPaystatus.Location = New System.Drawing.Point(414, 248)
        Me.ComboPaystatus.Name = "ComboPaystatus"
        Me.ComboPaystatus.Size = New System.Drawing.Size(132, 21)
        Me.ComboPaystatus.TabIndex = 23
        '
        'ComboPresalestatus
        '
        Me.ComboPresalestatus.FormattingEnabled = True
        Me.ComboPresalestatus.Items.AddRange(New Object() {"1 = เสนอราคา", "2 = รออนุมัติ", "3 = อนุมัติ", "4 = ไม่อนุมัติ"})
        Me.ComboPresalestatus.Location = New System.Drawing.Point(108, 248)
        Me.ComboPresalestatus.Name = "ComboPresalestatus"
        Me.ComboPresalestatus.Size = New System.Drawing.Size(164, 21)
        Me.ComboPresalestatus.TabIndex = 22
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(7, 225)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(79, 13)
        Me.Label25.TabIndex = 470
        Me.Label25.Text = "ชื่อพนักงานขาย"
        '
        'TxtSalename
        '
        Me.TxtSalename.Location = New System.Drawing.Point(108, 222)
        Me.TxtSalename.MaxLength = 80
        Me.TxtSalename.Name = "TxtSalename"
        Me.TxtSalename.Size = New System.Drawing.Size(438, 20)
        Me.TxtSalename.TabIndex = 20
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(551, 202)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 13)
        Me.Label24.TabIndex = 468
        Me.Label24.Text = "รหัสพนักงานขาย"
        '
        'BtnSeekSalecode
        '
        Me.BtnSeekSalecode.Image = CType(resources.GetObject("BtnSeekSalecode.Image"), System.Drawing.Image)
        Me.BtnSeekSalecode.Location = New System.Drawing.Point(799, 197)
        Me.BtnSeekSalecode.Name = "BtnSeekSalecode"
        Me.BtnSeekSalecode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekSalecode.TabIndex = 467
        Me.BtnSeekSalecode.TabStop = False
        Me.BtnSeekSalecode.UseVisualStyleBackColor = True
        '
        'TxtSalecode
        '
        Me.TxtSalecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSalecode.Location = New System.Drawing.Point(654, 197)
        Me.TxtSalecode.MaxLength = 15
        Me.TxtSalecode.Name = "TxtSalecode"
        Me.TxtSalecode.Size = New System.Drawing.Size(139, 20)
        Me.TxtSalecode.TabIndex = 19
        '
        'TxtCondition2
        '
        Me.TxtCondition2.Location = New System.Drawing.Point(463, 301)
        Me.TxtCondition2.MaxLength = 100
        Me.TxtCondition2.Name = "TxtCondition2"
        Me.TxtCondition2.Size = New System.Drawing.Size(362, 20)
        Me.TxtCondition2.TabIndex = 27
        '
        'TxtCondition3
        '
        Me.TxtCondition3.Location = New System.Drawing.Point(108, 327)
        Me.TxtCondition3.MaxLength = 100
        Me.TxtCondition3.Name = "TxtCondition3"
        Me.TxtCondition3.Size = New System.Drawing.Size(349, 20)
        Me.TxtCondition3.TabIndex = 28
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(552, 227)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 13)
        Me.Label23.TabIndex = 463
        Me.Label23.Text = "รหัสทีมขาย"
        '
        'BtnSeekSaleteam
        '
        Me.BtnSeekSaleteam.Image = CType(resources.GetObject("BtnSeekSaleteam.Image"), System.Drawing.Image)
        Me.BtnSeekSaleteam.Location = New System.Drawing.Point(798, 222)
        Me.BtnSeekSaleteam.Name = "BtnSeekSaleteam"
        Me.BtnSeekSaleteam.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekSaleteam.TabIndex = 462
        Me.BtnSeekSaleteam.TabStop = False
        Me.BtnSeekSaleteam.UseVisualStyleBackColor = True
        '
        'TxtSaleteam
        '
        Me.TxtSaleteam.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSaleteam.Location = New System.Drawing.Point(654, 222)
        Me.TxtSaleteam.MaxLength = 15
        Me.TxtSaleteam.Name = "TxtSaleteam"
        Me.TxtSaleteam.Size = New System.Drawing.Size(139, 20)
        Me.TxtSaleteam.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 304)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 460
        Me.Label5.Text = "เงื่อนไข"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(345, 484)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 13)
        Me.Label17.TabIndex = 453
        Me.Label17.Text = "รวมภาษี"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(615, 460)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 13)
        Me.Label21.TabIndex = 452
        Me.Label21.Text = "รวมส่วนลด"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(615, 484)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 13)
        Me.Label20.TabIndex = 451
        Me.Label20.Text = "รวมทั้งสิ้น"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(105, 484)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 13)
        Me.Label18.TabIndex = 450
        Me.Label18.Text = "มูลค่าสินค้า"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(345, 460)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 449
        Me.Label19.Text = "ส่วนลด (%)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(105, 460)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(44, 13)
        Me.Label22.TabIndex = 448
        Me.Label22.Text = "รวมเงิน"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(312, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 446
        Me.Label2.Text = "อัตราภาษี(%)"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่รวมภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(108, 196)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(164, 21)
        Me.ComboTaxtype.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 200)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 444
        Me.Label16.Text = "ชนิดภาษี"
        '
        'TxtSendday
        '
        Me.TxtSendday.EditValue = Nothing
        Me.TxtSendday.Location = New System.Drawing.Point(654, 170)
        Me.TxtSendday.Name = "TxtSendday"
        Me.TxtSendday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtSendday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtSendday.Size = New System.Drawing.Size(172, 20)
        Me.TxtSendday.TabIndex = 16
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(551, 173)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(78, 13)
        Me.Label27.TabIndex = 442
        Me.Label27.Text = "กำหนดส่งสินค้า"
        '
        'TxtDateline
        '
        Me.TxtDateline.EditValue = Nothing
        Me.TxtDateline.Location = New System.Drawing.Point(414, 169)
        Me.TxtDateline.Name = "TxtDateline"
        Me.TxtDateline.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDateline.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDateline.Size = New System.Drawing.Size(132, 20)
        Me.TxtDateline.TabIndex = 15
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(312, 171)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 440
        Me.Label13.Text = "กำหนดชำระเงิน"
        '
        'ComboSaletype
        '
        Me.ComboSaletype.FormattingEnabled = True
        Me.ComboSaletype.Items.AddRange(New Object() {"1 = สด", "2 = เชื่อ", "3 = ฟรี", "4 = อื่นๆ"})
        Me.ComboSaletype.Location = New System.Drawing.Point(108, 168)
        Me.ComboSaletype.Name = "ComboSaletype"
        Me.ComboSaletype.Size = New System.Drawing.Size(164, 21)
        Me.ComboSaletype.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 172)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 438
        Me.Label12.Text = "ประเภทการขาย"
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(414, 116)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(132, 20)
        Me.TxtArfax.TabIndex = 10
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(312, 119)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 13)
        Me.Label26.TabIndex = 437
        Me.Label26.Text = "เบอร์แฟกซ์"
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(108, 115)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(197, 20)
        Me.TxtArtel.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 121)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 436
        Me.Label10.Text = "เบอร์โทรศัพท์"
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(463, 90)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(363, 20)
        Me.TxtAraddr2.TabIndex = 8
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(108, 90)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(349, 20)
        Me.TxtAraddr1.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 432
        Me.Label9.Text = "ที่อยู่"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(108, 64)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(439, 20)
        Me.TxtArname.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(20, 13)
        Me.Label15.TabIndex = 429
        Me.Label15.Text = "ชื่อ"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(311, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 428
        Me.Label14.Text = "คำนำหน้าชื่อ"
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(414, 36)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(132, 20)
        Me.TxtArtitle.TabIndex = 5
        '
        'BtnSeekAr
        '
        Me.BtnSeekAr.Image = CType(resources.GetObject("BtnSeekAr.Image"), System.Drawing.Image)
        Me.BtnSeekAr.Location = New System.Drawing.Point(278, 36)
        Me.BtnSeekAr.Name = "BtnSeekAr"
        Me.BtnSeekAr.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAr.TabIndex = 426
        Me.BtnSeekAr.TabStop = False
        Me.BtnSeekAr.UseVisualStyleBackColor = True
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(108, 38)
        Me.TxtArcode.MaxLength = 15
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(164, 20)
        Me.TxtArcode.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 425
        Me.Label8.Text = "รหัสลูกค้า"
        '
        'BtnSeekArsector
        '
        Me.BtnSeekArsector.Image = CType(resources.GetObject("BtnSeekArsector.Image"), System.Drawing.Image)
        Me.BtnSeekArsector.Location = New System.Drawing.Point(278, 140)
        Me.BtnSeekArsector.Name = "BtnSeekArsector"
        Me.BtnSeekArsector.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArsector.TabIndex = 423
        Me.BtnSeekArsector.TabStop = False
        Me.BtnSeekArsector.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(312, 145)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 422
        Me.Label7.Text = "รายละเอียด"
        '
        'TxtArsectordes
        '
        Me.TxtArsectordes.Location = New System.Drawing.Point(414, 142)
        Me.TxtArsectordes.MaxLength = 100
        Me.TxtArsectordes.Name = "TxtArsectordes"
        Me.TxtArsectordes.Size = New System.Drawing.Size(412, 20)
        Me.TxtArsectordes.TabIndex = 13
        '
        'TxtArsectorcode
        '
        Me.TxtArsectorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArsectorcode.Location = New System.Drawing.Point(108, 142)
        Me.TxtArsectorcode.MaxLength = 15
        Me.TxtArsectorcode.Name = "TxtArsectorcode"
        Me.TxtArsectorcode.Size = New System.Drawing.Size(164, 20)
        Me.TxtArsectorcode.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 420
        Me.Label6.Text = "รหัสชนิดข้อมูล"
        '
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(596, 10)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(39, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(552, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 418
        Me.Label11.Text = "เวลา"
        '
        'ComboPolicylevel
        '
        Me.ComboPolicylevel.FormattingEnabled = True
        Me.ComboPolicylevel.Items.AddRange(New Object() {"1 = Public", "2 = Private"})
        Me.ComboPolicylevel.Location = New System.Drawing.Point(726, 9)
        Me.ComboPolicylevel.Name = "ComboPolicylevel"
        Me.ComboPolicylevel.Size = New System.Drawing.Size(100, 21)
        Me.ComboPolicylevel.TabIndex = 3
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(108, 10)
        Me.TxtDocno.MaxLength = 15
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(131, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'BtmAdj
        '
        Me.BtmAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtmAdj.ForeColor = System.Drawing.Color.Green
        Me.BtmAdj.Location = New System.Drawing.Point(71, 454)
        Me.BtmAdj.Name = "BtmAdj"
        Me.BtmAdj.Size = New System.Drawing.Size(27, 23)
        Me.BtmAdj.TabIndex = 414
        Me.BtmAdj.TabStop = False
        Me.BtmAdj.Text = "i"
        Me.BtmAdj.UseVisualStyleBackColor = True
        '
        'TxtCondition1
        '
        Me.TxtCondition1.Location = New System.Drawing.Point(108, 301)
        Me.TxtCondition1.MaxLength = 100
        Me.TxtCondition1.Name = "TxtCondition1"
        Me.TxtCondition1.Size = New System.Drawing.Size(349, 20)
        Me.TxtCondition1.TabIndex = 26
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(39, 454)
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
        Me.BtnAddItem.Location = New System.Drawing.Point(6, 454)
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
        Me.Label3.Location = New System.Drawing.Point(312, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 406
        Me.Label3.Text = "วันที่บันทึก"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 14)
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
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit7, Me.RepositoryItemCalcEdit1, Me.BtnStcode, Me.BtnQuan, Me.BtnPrice, Me.BtnSumprice, Me.BtnReduceitempercent, Me.BtnRedceItem, Me.BtnAmount})
        Me.GridControlDetail.Size = New System.Drawing.Size(819, 98)
        Me.GridControlDetail.TabIndex = 29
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
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Stcode, Me.Stdes, Me.Commission, Me.Stcount, Me.SN, Me.Quan, Me.Price, Me.Sumprice, Me.Reduceitempercent, Me.ReduceItem, Me.Amount})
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
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.OptionsColumn.AllowFocus = False
        Me.Item.Width = 37
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัสสินค้า"
        Me.Stcode.ColumnEdit = Me.BtnStcode
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 0
        Me.Stcode.Width = 93
        '
        'BtnStcode
        '
        Me.BtnStcode.AutoHeight = False
        Me.BtnStcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnStcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BtnStcode.Name = "BtnStcode"
        '
        'Stdes
        '
        Me.Stdes.Caption = "รายละเอียด"
        Me.Stdes.FieldName = "Stdes"
        Me.Stdes.Name = "Stdes"
        Me.Stdes.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stdes.OptionsFilter.AllowFilter = False
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 1
        Me.Stdes.Width = 228
        '
        'Commission
        '
        Me.Commission.Caption = "Commission"
        Me.Commission.FieldName = "Commission"
        Me.Commission.Name = "Commission"
        '
        'Stcount
        '
        Me.Stcount.Caption = "หน่วยนับ"
        Me.Stcount.FieldName = "Stcount"
        Me.Stcount.Name = "Stcount"
        Me.Stcount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stcount.OptionsFilter.AllowFilter = False
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 2
        Me.Stcount.Width = 60
        '
        'SN
        '
        Me.SN.Caption = "S/N"
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.SN.OptionsFilter.AllowFilter = False
        Me.SN.Visible = True
        Me.SN.VisibleIndex = 3
        Me.SN.Width = 71
        '
        'Quan
        '
        Me.Quan.Caption = "จำนวน"
        Me.Quan.ColumnEdit = Me.BtnQuan
        Me.Quan.DisplayFormat.FormatString = "n2"
        Me.Quan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Quan.FieldName = "Quan"
        Me.Quan.Name = "Quan"
        Me.Quan.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Quan.OptionsFilter.AllowFilter = False
        Me.Quan.Visible = True
        Me.Quan.VisibleIndex = 4
        Me.Quan.Width = 69
        '
        'BtnQuan
        '
        Me.BtnQuan.AutoHeight = False
        Me.BtnQuan.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnQuan.Name = "BtnQuan"
        '
        'Price
        '
        Me.Price.Caption = "ราคา/@"
        Me.Price.ColumnEdit = Me.BtnPrice
        Me.Price.DisplayFormat.FormatString = "n2"
        Me.Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Price.FieldName = "Price"
        Me.Price.Name = "Price"
        Me.Price.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Price.OptionsFilter.AllowFilter = False
        Me.Price.Visible = True
        Me.Price.VisibleIndex = 5
        '
        'BtnPrice
        '
        Me.BtnPrice.AutoHeight = False
        Me.BtnPrice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnPrice.Name = "BtnPrice"
        '
        'Sumprice
        '
        Me.Sumprice.Caption = "รวมขาย"
        Me.Sumprice.ColumnEdit = Me.BtnSumprice
        Me.Sumprice.DisplayFormat.FormatString = "n2"
        Me.Sumprice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Sumprice.FieldName = "Sumprice"
        Me.Sumprice.Name = "Sumprice"
        Me.Sumprice.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Sumprice.OptionsFilter.AllowFilter = False
        Me.Sumprice.Width = 59
        '
        'BtnSumprice
        '
        Me.BtnSumprice.AutoHeight = False
        Me.BtnSumprice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnSumprice.Name = "BtnSumprice"
        '
        'Reduceitempercent
        '
        Me.Reduceitempercent.Caption = "ส่วนลด%"
        Me.Reduceitempercent.ColumnEdit = Me.BtnReduceitempercent
        Me.Reduceitempercent.DisplayFormat.FormatString = "n2"
        Me.Reduceitempercent.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Reduceitempercent.FieldName = "Reduceitempercent"
        Me.Reduceitempercent.Name = "Reduceitempercent"
        Me.Reduceitempercent.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Reduceitempercent.OptionsFilter.AllowFilter = False
        Me.Reduceitempercent.Visible = True
        Me.Reduceitempercent.VisibleIndex = 6
        Me.Reduceitempercent.Width = 55
        '
        'BtnReduceitempercent
        '
        Me.BtnReduceitempercent.AutoHeight = False
        Me.BtnReduceitempercent.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnReduceitempercent.Name = "BtnReduceitempercent"
        '
        'ReduceItem
        '
        Me.ReduceItem.Caption = "ลดเป็นเงิน"
        Me.ReduceItem.ColumnEdit = Me.BtnRedceItem
        Me.ReduceItem.DisplayFormat.FormatString = "n2"
        Me.ReduceItem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ReduceItem.FieldName = "ReduceItem"
        Me.ReduceItem.Name = "ReduceItem"
        Me.ReduceItem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ReduceItem.OptionsFilter.AllowFilter = False
        Me.ReduceItem.Visible = True
        Me.ReduceItem.VisibleIndex = 7
        Me.ReduceItem.Width = 71
        '
        'BtnRedceItem
        '
        Me.BtnRedceItem.AutoHeight = False
        Me.BtnRedceItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnRedceItem.Name = "BtnRedceItem"
        '
        'Amount
        '
        Me.Amount.Caption = "รวมเป็นเงิน"
        Me.Amount.ColumnEdit = Me.BtnAmount
        Me.Amount.DisplayFormat.FormatString = "n2"
        Me.Amount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount.FieldName = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Amount.OptionsFilter.AllowFilter = False
        Me.Amount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Amount.Visible = True
        Me.Amount.VisibleIndex = 8
        Me.Amount.Width = 87
        '
        'BtnAmount
        '
        Me.BtnAmount.AutoHeight = False
        Me.BtnAmount.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BtnAmount.Name = "BtnAmount"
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
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(245, 9)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 411
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(278, 9)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 401
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(414, 10)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(132, 20)
        Me.TxtDays.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(641, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 408
        Me.Label4.Text = "การเข้าถึงข้อมูล"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.BtnAdjitemfile)
        Me.TabPage2.Controls.Add(Me.BtnDeleteitemfile)
        Me.TabPage2.Controls.Add(Me.BtnAdditemfile)
        Me.TabPage2.Controls.Add(Me.GridControlFile)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(834, 514)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "     เอกสารแนบ      "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(790, 472)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 510
        Me.PictureBox1.TabStop = False
        '
        'BtnAdjitemfile
        '
        Me.BtnAdjitemfile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjitemfile.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjitemfile.Location = New System.Drawing.Point(71, 475)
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
        Me.BtnDeleteitemfile.Location = New System.Drawing.Point(39, 474)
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
        Me.BtnAdditemfile.Location = New System.Drawing.Point(6, 474)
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
        Me.GridControlFile.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2, Me.RepositoryItemCalcEdit3, Me.BtnQfilepath, Me.BtnQfiledes})
        Me.GridControlFile.Size = New System.Drawing.Size(820, 462)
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
        Me.GridViewFile.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Qfileitem, Me.Qfiledes, Me.Qfilepath})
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
        'Qfileitem
        '
        Me.Qfileitem.Caption = "ลำดับ"
        Me.Qfileitem.FieldName = "Qfileitem"
        Me.Qfileitem.Name = "Qfileitem"
        Me.Qfileitem.OptionsColumn.AllowEdit = False
        Me.Qfileitem.OptionsColumn.AllowFocus = False
        Me.Qfileitem.Visible = True
        Me.Qfileitem.VisibleIndex = 0
        Me.Qfileitem.Width = 48
        '
        'Qfiledes
        '
        Me.Qfiledes.Caption = "รายละเอียดเอกสาร/เปิดเอกสาร"
        Me.Qfiledes.ColumnEdit = Me.BtnQfiledes
        Me.Qfiledes.FieldName = "Qfiledes"
        Me.Qfiledes.Name = "Qfiledes"
        Me.Qfiledes.Visible = True
        Me.Qfiledes.VisibleIndex = 1
        Me.Qfiledes.Width = 356
        '
        'BtnQfiledes
        '
        Me.BtnQfiledes.AutoHeight = False
        Me.BtnQfiledes.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnQfiledes.Name = "BtnQfiledes"
        '
        'Qfilepath
        '
        Me.Qfilepath.Caption = "ที่เก็บแฟ้มเอกสาร"
        Me.Qfilepath.ColumnEdit = Me.BtnQfilepath
        Me.Qfilepath.FieldName = "Qfilepath"
        Me.Qfilepath.Name = "Qfilepath"
        Me.Qfilepath.Visible = True
        Me.Qfilepath.VisibleIndex = 2
        Me.Qfilepath.Width = 406
        '
        'BtnQfilepath
        '
        Me.BtnQfilepath.AutoHeight = False
        Me.BtnQfilepath.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnQfilepath.Name = "BtnQfilepath"
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureBox2)
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemperson)
        Me.TabPage3.Controls.Add(Me.BtnAdditemperson)
        Me.TabPage3.Controls.Add(Me.GridControlPolicy)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(834, 514)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "   ผู้ที่สามารถเข้าถึงข้อมูลได้   "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(790, 472)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 510
        Me.PictureBox2.TabStop = False
        '
        'BtnDeleteitemperson
        '
        Me.BtnDeleteitemperson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemperson.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemperson.Location = New System.Drawing.Point(39, 474)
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
        Me.BtnAdditemperson.Location = New System.Drawing.Point(6, 474)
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
        Me.GridControlPolicy.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BtnPerson})
        Me.GridControlPolicy.Size = New System.Drawing.Size(820, 462)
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
        Me.Personcode.ColumnEdit = Me.BtnPerson
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.Visible = True
        Me.Personcode.VisibleIndex = 0
        Me.Personcode.Width = 143
        '
        'BtnPerson
        '
        Me.BtnPerson.AutoHeight = False
        Me.BtnPerson.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnPerson.Name = "BtnPerson"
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
        'Frm_quotation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_quotation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกใบเสนอราคา"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReducepercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRemain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSendday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnStcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnQuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnSumprice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnReduceitempercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnRedceItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnQfiledes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnQfilepath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnPerson, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
