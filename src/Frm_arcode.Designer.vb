Partial Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arcode))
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
        Me.BtnSendmail1 = New System.Windows.Forms.Button()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.BtnHistory = New System.Windows.Forms.Button()
        Me.ComboArprovince = New System.Windows.Forms.ComboBox()
        Me.ComboArmailprovince = New System.Windows.Forms.ComboBox()
        Me.TxtHistorylinkID = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtArsectordes = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtArsectorcode = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnArsector = New System.Windows.Forms.Button()
        Me.TxtBusinessdes = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtBusinesscode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnArbusiness = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtArbirthday = New System.Windows.Forms.MaskedTextBox()
        Me.TxtArgroupdes = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtArgroup = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.BtnArgroup = New System.Windows.Forms.Button()
        Me.TxtArleveldes = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtArlevelcode = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BtnArlevel = New System.Windows.Forms.Button()
        Me.BtnWeb = New System.Windows.Forms.Button()
        Me.TxtArweb = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtArmail = New System.Windows.Forms.TextBox()
        Me.TxtArmobile = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtArfax = New System.Windows.Forms.TextBox()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtArmailpostcode = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtArmailaddr2 = New System.Windows.Forms.TextBox()
        Me.TxtArmailaddr1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtArpostcode = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboArtype = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboPolicylevel = New System.Windows.Forms.ComboBox()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.TxtArnickname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSeekAr = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnSendmail2 = New System.Windows.Forms.Button()
        Me.ComboArcontactprovince = New System.Windows.Forms.ComboBox()
        Me.TxtChkitem = New DevExpress.XtraEditors.CalcEdit()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtArcontactbirthday = New System.Windows.Forms.MaskedTextBox()
        Me.TxtArcontactposition = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtArcontactnickname = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TxtArcontactfax = New System.Windows.Forms.TextBox()
        Me.TxtArcontacttel = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.BtnAddHistory = New System.Windows.Forms.Button()
        Me.BtnAddContactitem = New System.Windows.Forms.Button()
        Me.TxtArcontactcomments = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BtnWeb2 = New System.Windows.Forms.Button()
        Me.TxtArcontactweb = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtArcontactmail = New System.Windows.Forms.TextBox()
        Me.TxtArcontactmobile = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtArcontactpostcode = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtArcontactaddr2 = New System.Windows.Forms.TextBox()
        Me.TxtArcontactaddr1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtArcontactname = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtArcontacttitle = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.BtnAdjitemcontact = New System.Windows.Forms.Button()
        Me.BtnDeleteitemcontact = New System.Windows.Forms.Button()
        Me.GridControlContact = New DevExpress.XtraGrid.GridControl()
        Me.GridViewContact = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Arcontactitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontacttitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactnickname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactposition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactaddr1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactaddr2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactprovince = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactpostcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontacttel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactmobile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactfax = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactmail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactweb = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactcomments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactbirthday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.HistorylinkID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.BtnDeleteitemlike = New System.Windows.Forms.Button()
        Me.BtnAdditemlike = New System.Windows.Forms.Button()
        Me.GridControlLike = New DevExpress.XtraGrid.GridControl()
        Me.GridViewLike = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Likecode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Likedes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Likecomments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.BtnDeleteitemunlike = New System.Windows.Forms.Button()
        Me.BtnAdditemunlike = New System.Windows.Forms.Button()
        Me.GridControlUnlike = New DevExpress.XtraGrid.GridControl()
        Me.GridViewUnlike = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Unlikecode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Unlikedes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Unlikecomments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GridControlComments = New DevExpress.XtraGrid.GridControl()
        Me.GridViewComments = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Arcommentsitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcomments = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnAdjustitemcomment = New System.Windows.Forms.Button()
        Me.BtnDeleteitemcomment = New System.Windows.Forms.Button()
        Me.BtnAdditemcomment = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GridControlCallcenterDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCallcenterDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CallItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Calldes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GridControlCallcenter = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCallcenter = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Times = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactnames = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Problemdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Usercode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Contactdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Remoteservice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GridControlArappointDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewArappointDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AppointItem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Appointdetail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControlArappoint = New DevExpress.XtraGrid.GridControl()
        Me.GridViewArappoint = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GridControlQuotation = New DevExpress.XtraGrid.GridControl()
        Me.GridViewQuotation = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Totalall = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Presalestatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.Paystatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridControlQuotationDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewQuotationDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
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
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GridControlTask = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTask = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridControlTaskDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewTaskDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Taskitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Taskdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.BtnAdjustitemdoc = New System.Windows.Forms.Button()
        Me.BtnDeleteitemdoc = New System.Windows.Forms.Button()
        Me.BtnAdditemdoc = New System.Windows.Forms.Button()
        Me.GridControlDoclink = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDoclink = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Ardoclinkitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Doclinkdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Doclinkfilepath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.GridControlPolicy = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPolicy = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnDeleteitempolicy = New System.Windows.Forms.Button()
        Me.BtnAdditempolicy = New System.Windows.Forms.Button()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtHistorylinkID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.TxtChkitem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlLike, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewLike, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.GridControlUnlike, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewUnlike, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.GridControlComments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewComments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.GridControlCallcenterDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCallcenterDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCallcenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCallcenter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.GridControlArappointDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewArappointDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlArappoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewArappoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.GridControlQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlQuotationDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewQuotationDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnStcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnQuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnSumprice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnReduceitempercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnRedceItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.GridControlTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlTaskDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTaskDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.GridControlDoclink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDoclink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        CType(Me.GridControlPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Controls.Add(Me.TabPage7)
        Me.TabControl.Controls.Add(Me.TabPage8)
        Me.TabControl.Controls.Add(Me.TabPage9)
        Me.TabControl.Controls.Add(Me.TabPage10)
        Me.TabControl.Controls.Add(Me.TabPage11)
        Me.TabControl.Location = New System.Drawing.Point(2, 34)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(838, 534)
        Me.TabControl.TabIndex = 400
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnSendmail1)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.BtnCopy)
        Me.TabPage1.Controls.Add(Me.BtnHistory)
        Me.TabPage1.Controls.Add(Me.ComboArprovince)
        Me.TabPage1.Controls.Add(Me.ComboArmailprovince)
        Me.TabPage1.Controls.Add(Me.TxtHistorylinkID)
        Me.TabPage1.Controls.Add(Me.TxtArsectordes)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtArsectorcode)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.BtnArsector)
        Me.TabPage1.Controls.Add(Me.TxtBusinessdes)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtBusinesscode)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.BtnArbusiness)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.TxtArbirthday)
        Me.TabPage1.Controls.Add(Me.TxtArgroupdes)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.TxtArgroup)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.BtnArgroup)
        Me.TabPage1.Controls.Add(Me.TxtArleveldes)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.TxtArlevelcode)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.BtnArlevel)
        Me.TabPage1.Controls.Add(Me.BtnWeb)
        Me.TabPage1.Controls.Add(Me.TxtArweb)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TxtArmail)
        Me.TabPage1.Controls.Add(Me.TxtArmobile)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TxtArmailpostcode)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TxtArmailaddr2)
        Me.TabPage1.Controls.Add(Me.TxtArmailaddr1)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TxtArpostcode)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ComboPolicylevel)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.TxtArnickname)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.BtnSeekAr)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(830, 508)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  ประวัติ  "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnSendmail1
        '
        Me.BtnSendmail1.Image = CType(resources.GetObject("BtnSendmail1.Image"), System.Drawing.Image)
        Me.BtnSendmail1.Location = New System.Drawing.Point(786, 191)
        Me.BtnSendmail1.Name = "BtnSendmail1"
        Me.BtnSendmail1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSendmail1.TabIndex = 492
        Me.BtnSendmail1.TabStop = False
        Me.BtnSendmail1.UseVisualStyleBackColor = True
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(269, 10)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 491
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'BtnCopy
        '
        Me.BtnCopy.Image = CType(resources.GetObject("BtnCopy.Image"), System.Drawing.Image)
        Me.BtnCopy.Location = New System.Drawing.Point(788, 139)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy.TabIndex = 490
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.UseVisualStyleBackColor = True
        '
        'BtnHistory
        '
        Me.BtnHistory.Image = CType(resources.GetObject("BtnHistory.Image"), System.Drawing.Image)
        Me.BtnHistory.Location = New System.Drawing.Point(572, 11)
        Me.BtnHistory.Name = "BtnHistory"
        Me.BtnHistory.Size = New System.Drawing.Size(27, 23)
        Me.BtnHistory.TabIndex = 489
        Me.BtnHistory.TabStop = False
        Me.BtnHistory.UseVisualStyleBackColor = True
        '
        'ComboArprovince
        '
        Me.ComboArprovince.FormattingEnabled = True
        Me.ComboArprovince.Location = New System.Drawing.Point(121, 90)
        Me.ComboArprovince.Name = "ComboArprovince"
        Me.ComboArprovince.Size = New System.Drawing.Size(291, 21)
        Me.ComboArprovince.TabIndex = 7
        '
        'ComboArmailprovince
        '
        Me.ComboArmailprovince.FormattingEnabled = True
        Me.ComboArmailprovince.Location = New System.Drawing.Point(121, 140)
        Me.ComboArmailprovince.Name = "ComboArmailprovince"
        Me.ComboArmailprovince.Size = New System.Drawing.Size(291, 21)
        Me.ComboArmailprovince.TabIndex = 11
        '
        'TxtHistorylinkID
        '
        Me.TxtHistorylinkID.Location = New System.Drawing.Point(604, 352)
        Me.TxtHistorylinkID.Name = "TxtHistorylinkID"
        Me.TxtHistorylinkID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtHistorylinkID.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtHistorylinkID.Properties.NullText = "0"
        Me.TxtHistorylinkID.Size = New System.Drawing.Size(72, 20)
        Me.TxtHistorylinkID.TabIndex = 487
        Me.TxtHistorylinkID.Visible = False
        '
        'TxtArsectordes
        '
        Me.TxtArsectordes.Location = New System.Drawing.Point(420, 325)
        Me.TxtArsectordes.MaxLength = 100
        Me.TxtArsectordes.Name = "TxtArsectordes"
        Me.TxtArsectordes.Size = New System.Drawing.Size(394, 20)
        Me.TxtArsectordes.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(335, 329)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 485
        Me.Label7.Text = "รายละเอียด"
        '
        'TxtArsectorcode
        '
        Me.TxtArsectorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArsectorcode.Location = New System.Drawing.Point(121, 325)
        Me.TxtArsectorcode.MaxLength = 15
        Me.TxtArsectorcode.Name = "TxtArsectorcode"
        Me.TxtArsectorcode.Size = New System.Drawing.Size(143, 20)
        Me.TxtArsectorcode.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 329)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 483
        Me.Label13.Text = "รหัสชนิดข้อมูล"
        '
        'BtnArsector
        '
        Me.BtnArsector.Image = CType(resources.GetObject("BtnArsector.Image"), System.Drawing.Image)
        Me.BtnArsector.Location = New System.Drawing.Point(269, 324)
        Me.BtnArsector.Name = "BtnArsector"
        Me.BtnArsector.Size = New System.Drawing.Size(27, 23)
        Me.BtnArsector.TabIndex = 482
        Me.BtnArsector.TabStop = False
        Me.BtnArsector.UseVisualStyleBackColor = True
        '
        'TxtBusinessdes
        '
        Me.TxtBusinessdes.Location = New System.Drawing.Point(420, 299)
        Me.TxtBusinessdes.MaxLength = 100
        Me.TxtBusinessdes.Name = "TxtBusinessdes"
        Me.TxtBusinessdes.Size = New System.Drawing.Size(394, 20)
        Me.TxtBusinessdes.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(335, 303)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 480
        Me.Label2.Text = "รายละเอียด"
        '
        'TxtBusinesscode
        '
        Me.TxtBusinesscode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBusinesscode.Location = New System.Drawing.Point(121, 299)
        Me.TxtBusinesscode.MaxLength = 15
        Me.TxtBusinesscode.Name = "TxtBusinesscode"
        Me.TxtBusinesscode.Size = New System.Drawing.Size(143, 20)
        Me.TxtBusinesscode.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 303)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 478
        Me.Label6.Text = "รหัสลักษณะธุรกิจ"
        '
        'BtnArbusiness
        '
        Me.BtnArbusiness.Image = CType(resources.GetObject("BtnArbusiness.Image"), System.Drawing.Image)
        Me.BtnArbusiness.Location = New System.Drawing.Point(269, 298)
        Me.BtnArbusiness.Name = "BtnArbusiness"
        Me.BtnArbusiness.Size = New System.Drawing.Size(27, 23)
        Me.BtnArbusiness.TabIndex = 477
        Me.BtnArbusiness.TabStop = False
        Me.BtnArbusiness.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(13, 356)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 13)
        Me.Label27.TabIndex = 475
        Me.Label27.Text = "วันเกิด"
        '
        'TxtArbirthday
        '
        Me.TxtArbirthday.Location = New System.Drawing.Point(121, 352)
        Me.TxtArbirthday.Mask = "00/00/0000"
        Me.TxtArbirthday.Name = "TxtArbirthday"
        Me.TxtArbirthday.Size = New System.Drawing.Size(143, 20)
        Me.TxtArbirthday.TabIndex = 26
        Me.TxtArbirthday.ValidatingType = GetType(Date)
        '
        'TxtArgroupdes
        '
        Me.TxtArgroupdes.Location = New System.Drawing.Point(420, 273)
        Me.TxtArgroupdes.MaxLength = 80
        Me.TxtArgroupdes.Name = "TxtArgroupdes"
        Me.TxtArgroupdes.Size = New System.Drawing.Size(394, 20)
        Me.TxtArgroupdes.TabIndex = 21
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(335, 277)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 13)
        Me.Label25.TabIndex = 473
        Me.Label25.Text = "รายละเอียด"
        '
        'TxtArgroup
        '
        Me.TxtArgroup.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArgroup.Location = New System.Drawing.Point(121, 273)
        Me.TxtArgroup.MaxLength = 15
        Me.TxtArgroup.Name = "TxtArgroup"
        Me.TxtArgroup.Size = New System.Drawing.Size(143, 20)
        Me.TxtArgroup.TabIndex = 20
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(13, 277)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 13)
        Me.Label26.TabIndex = 471
        Me.Label26.Text = "รหัสกลุ่มลูกค้า"
        '
        'BtnArgroup
        '
        Me.BtnArgroup.Image = CType(resources.GetObject("BtnArgroup.Image"), System.Drawing.Image)
        Me.BtnArgroup.Location = New System.Drawing.Point(269, 272)
        Me.BtnArgroup.Name = "BtnArgroup"
        Me.BtnArgroup.Size = New System.Drawing.Size(27, 23)
        Me.BtnArgroup.TabIndex = 470
        Me.BtnArgroup.TabStop = False
        Me.BtnArgroup.UseVisualStyleBackColor = True
        '
        'TxtArleveldes
        '
        Me.TxtArleveldes.Location = New System.Drawing.Point(420, 245)
        Me.TxtArleveldes.MaxLength = 100
        Me.TxtArleveldes.Name = "TxtArleveldes"
        Me.TxtArleveldes.Size = New System.Drawing.Size(394, 20)
        Me.TxtArleveldes.TabIndex = 19
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(335, 249)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 468
        Me.Label24.Text = "รายละเอียด"
        '
        'TxtArlevelcode
        '
        Me.TxtArlevelcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArlevelcode.Location = New System.Drawing.Point(121, 245)
        Me.TxtArlevelcode.MaxLength = 15
        Me.TxtArlevelcode.Name = "TxtArlevelcode"
        Me.TxtArlevelcode.Size = New System.Drawing.Size(143, 20)
        Me.TxtArlevelcode.TabIndex = 18
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(13, 249)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 13)
        Me.Label23.TabIndex = 466
        Me.Label23.Text = "รหัสระดับลูกค้า"
        '
        'BtnArlevel
        '
        Me.BtnArlevel.Image = CType(resources.GetObject("BtnArlevel.Image"), System.Drawing.Image)
        Me.BtnArlevel.Location = New System.Drawing.Point(269, 244)
        Me.BtnArlevel.Name = "BtnArlevel"
        Me.BtnArlevel.Size = New System.Drawing.Size(27, 23)
        Me.BtnArlevel.TabIndex = 465
        Me.BtnArlevel.TabStop = False
        Me.BtnArlevel.UseVisualStyleBackColor = True
        '
        'BtnWeb
        '
        Me.BtnWeb.Image = CType(resources.GetObject("BtnWeb.Image"), System.Drawing.Image)
        Me.BtnWeb.Location = New System.Drawing.Point(420, 217)
        Me.BtnWeb.Name = "BtnWeb"
        Me.BtnWeb.Size = New System.Drawing.Size(27, 23)
        Me.BtnWeb.TabIndex = 463
        Me.BtnWeb.TabStop = False
        Me.BtnWeb.UseVisualStyleBackColor = True
        '
        'TxtArweb
        '
        Me.TxtArweb.Location = New System.Drawing.Point(121, 218)
        Me.TxtArweb.MaxLength = 100
        Me.TxtArweb.Name = "TxtArweb"
        Me.TxtArweb.Size = New System.Drawing.Size(291, 20)
        Me.TxtArweb.TabIndex = 17
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(13, 222)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 13)
        Me.Label22.TabIndex = 461
        Me.Label22.Text = "Website"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(424, 196)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 13)
        Me.Label20.TabIndex = 460
        Me.Label20.Text = "E-Mail"
        '
        'TxtArmail
        '
        Me.TxtArmail.Location = New System.Drawing.Point(503, 193)
        Me.TxtArmail.MaxLength = 100
        Me.TxtArmail.Name = "TxtArmail"
        Me.TxtArmail.Size = New System.Drawing.Size(277, 20)
        Me.TxtArmail.TabIndex = 16
        '
        'TxtArmobile
        '
        Me.TxtArmobile.Location = New System.Drawing.Point(121, 193)
        Me.TxtArmobile.MaxLength = 100
        Me.TxtArmobile.Name = "TxtArmobile"
        Me.TxtArmobile.Size = New System.Drawing.Size(291, 20)
        Me.TxtArmobile.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(13, 197)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 457
        Me.Label21.Text = "มือถือ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(424, 169)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(37, 13)
        Me.Label18.TabIndex = 456
        Me.Label18.Text = "แฟกซ์"
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(503, 166)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(310, 20)
        Me.TxtArfax.TabIndex = 14
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(121, 166)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(291, 20)
        Me.TxtArtel.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(13, 170)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 13)
        Me.Label19.TabIndex = 453
        Me.Label19.Text = "โทรศัพท์"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(424, 143)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 452
        Me.Label15.Text = "รหัสไปรษณีย์"
        '
        'TxtArmailpostcode
        '
        Me.TxtArmailpostcode.Location = New System.Drawing.Point(503, 140)
        Me.TxtArmailpostcode.MaxLength = 10
        Me.TxtArmailpostcode.Name = "TxtArmailpostcode"
        Me.TxtArmailpostcode.Size = New System.Drawing.Size(277, 20)
        Me.TxtArmailpostcode.TabIndex = 12
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 449
        Me.Label16.Text = "จังหวัด"
        '
        'TxtArmailaddr2
        '
        Me.TxtArmailaddr2.Location = New System.Drawing.Point(424, 115)
        Me.TxtArmailaddr2.MaxLength = 100
        Me.TxtArmailaddr2.Name = "TxtArmailaddr2"
        Me.TxtArmailaddr2.Size = New System.Drawing.Size(390, 20)
        Me.TxtArmailaddr2.TabIndex = 10
        '
        'TxtArmailaddr1
        '
        Me.TxtArmailaddr1.Location = New System.Drawing.Point(121, 115)
        Me.TxtArmailaddr1.MaxLength = 100
        Me.TxtArmailaddr1.Name = "TxtArmailaddr1"
        Me.TxtArmailaddr1.Size = New System.Drawing.Size(291, 20)
        Me.TxtArmailaddr1.TabIndex = 9
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 119)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 446
        Me.Label17.Text = "ที่อยู่ส่งเอกสาร"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(424, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 445
        Me.Label14.Text = "รหัสไปรษณีย์"
        '
        'TxtArpostcode
        '
        Me.TxtArpostcode.Location = New System.Drawing.Point(503, 90)
        Me.TxtArpostcode.MaxLength = 10
        Me.TxtArpostcode.Name = "TxtArpostcode"
        Me.TxtArpostcode.Size = New System.Drawing.Size(310, 20)
        Me.TxtArpostcode.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 94)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 442
        Me.Label11.Text = "จังหวัด"
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(424, 65)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(390, 20)
        Me.TxtAraddr2.TabIndex = 6
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(121, 65)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(291, 20)
        Me.TxtAraddr1.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 439
        Me.Label10.Text = "ที่อยู่ติดต่อ"
        '
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
        Call InitializeComponentPart5()
        Call InitializeComponentPart6()

    End Sub

End Class
