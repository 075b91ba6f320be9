Partial Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_fastdata))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripGo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GridControlContact = New DevExpress.XtraGrid.GridControl
        Me.GridViewContact = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Arcodecontact = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontacttitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactnickname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactposition = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactaddr1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactaddr2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactprovince = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactpostcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontacttel = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactmobile = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactfax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactmail = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactweb = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactcomments = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactbirthday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arcontactcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtSeekArcode = New System.Windows.Forms.TextBox
        Me.BtnSeekArcode = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.GridControlArcode = New DevExpress.XtraGrid.GridControl
        Me.GridViewArcode = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Arcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Artitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arnickname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Artel = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Armobile = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arprovince = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GridControlTaskdetail = New DevExpress.XtraGrid.GridControl
        Me.GridViewTaskdetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TaskDocnodetail = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Taskdes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.GridControlTask = New DevExpress.XtraGrid.GridControl
        Me.GridViewTask = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TaskDocno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Dateupdate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.TaskArcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Taskname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Tasksubject = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Taskstatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Percentcomplete = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnSeekTask = New System.Windows.Forms.Button
        Me.ComboTaskstatus = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtTaskendday = New DevExpress.XtraEditors.DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtTaskbeginday = New DevExpress.XtraEditors.DateEdit
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.GridControlNoteDetail = New DevExpress.XtraGrid.GridControl
        Me.GridViewNoteDetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Noteitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Notedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.NotedetailDocno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BtnSeekNote = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ComboNoteactive = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtNoteendday = New DevExpress.XtraEditors.DateEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtNotebeginday = New DevExpress.XtraEditors.DateEdit
        Me.GridControlNote = New DevExpress.XtraGrid.GridControl
        Me.GridViewNote = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.NoteDocno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.NoteDays = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Notesubject = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Noteactive = New DevExpress.XtraGrid.Columns.GridColumn
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.LabelSector = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.LabelProblem = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LabelContact = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GridControlCallcenterdetail = New DevExpress.XtraGrid.GridControl
        Me.GridViewCallcenterdetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.CallDocno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Callitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Calldes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BtnSeekCallcenter = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TxtSeekCallcenter = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtCallendday = New DevExpress.XtraEditors.DateEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtCallbeginday = New DevExpress.XtraEditors.DateEdit
        Me.GridControlCallcenter = New DevExpress.XtraGrid.GridControl
        Me.GridViewCallcenter = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.CallcenterDocno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.LabelAppointlocation = New System.Windows.Forms.Label
        Me.LabelAppointsector = New System.Windows.Forms.Label
        Me.LabelAppointlevel = New System.Windows.Forms.Label
        Me.LabelAppointdes = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.GridControlAppointdetail = New DevExpress.XtraGrid.GridControl
        Me.GridViewAppointdetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.AppointItem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Appointdetail = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.GridControlAppoint = New DevExpress.XtraGrid.GridControl
        Me.GridViewAppoint = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.AppointDocno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Subject = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Appointstatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnSeekAppoint = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TxtSeekAppoint = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtAppointendday = New DevExpress.XtraEditors.DateEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtAppointbeginday = New DevExpress.XtraEditors.DateEdit
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GridControlMessage = New DevExpress.XtraGrid.GridControl
        Me.GridViewMessage = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.MessageDocno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Beginday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Endday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Messagesubject = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Label30 = New System.Windows.Forms.Label
        Me.GridControlMessageDetail = New DevExpress.XtraGrid.GridControl
        Me.GridViewMessagedetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BtnSeekMessage = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TxtSeekMessage = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtSeekmessageday = New DevExpress.XtraEditors.DateEdit
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridControlArcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewArcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlTaskdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTaskdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaskendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaskendday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaskbeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaskbeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlNoteDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewNoteDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TxtNoteendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNoteendday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNotebeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNotebeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.GridControlCallcenterdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCallcenterdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TxtCallendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCallendday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCallbeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCallbeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCallcenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCallcenter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.GridControlAppointdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAppointdetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlAppoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAppoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.TxtAppointendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAppointendday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAppointbeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAppointbeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.GridControlMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlMessageDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewMessagedetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.TxtSeekmessageday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSeekmessageday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripGo, Me.ToolStripClear, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripGo
        '
        Me.ToolStripGo.Image = CType(resources.GetObject("ToolStripGo.Image"), System.Drawing.Image)
        Me.ToolStripGo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripGo.Name = "ToolStripGo"
        Me.ToolStripGo.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripGo.Text = "เปิด  (F2)"
        Me.ToolStripGo.ToolTipText = "เรียกดูข้อมูล"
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
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.GridControlContact)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtSeekArcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcode)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GridControlArcode)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " ข้อมูลประวัติ  "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBox9)
        Me.GroupBox7.Controls.Add(Me.CheckBox8)
        Me.GroupBox7.Location = New System.Drawing.Point(661, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(164, 52)
        Me.GroupBox7.TabIndex = 41
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ชนิดข้อมูล"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(89, 22)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox9.TabIndex = 11
        Me.CheckBox9.Text = "ผู้ติดต่อ"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox8.TabIndex = 10
        Me.CheckBox8.Text = "ข้อมูลหลัก"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(8, 361)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "ข้อมูลผู้ติดต่อ"
        '
        'GridControlContact
        '
        Me.GridControlContact.Location = New System.Drawing.Point(8, 377)
        Me.GridControlContact.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlContact.MainView = Me.GridViewContact
        Me.GridControlContact.Name = "GridControlContact"
        Me.GridControlContact.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.GridControlContact.Size = New System.Drawing.Size(818, 126)
        Me.GridControlContact.TabIndex = 3
        Me.GridControlContact.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewContact})
        '
        'GridViewContact
        '
        Me.GridViewContact.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewContact.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewContact.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewContact.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewContact.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewContact.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewContact.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewContact.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewContact.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewContact.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.Row.Options.UseBackColor = True
        Me.GridViewContact.Appearance.Row.Options.UseForeColor = True
        Me.GridViewContact.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewContact.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewContact.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewContact.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewContact.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Arcodecontact, Me.Arcontacttitle, Me.Arcontactname, Me.Arcontactnickname, Me.Arcontactposition, Me.Arcontactaddr1, Me.Arcontactaddr2, Me.Arcontactprovince, Me.Arcontactpostcode, Me.Arcontacttel, Me.Arcontactmobile, Me.Arcontactfax, Me.Arcontactmail, Me.Arcontactweb, Me.Arcontactcomments, Me.Arcontactbirthday, Me.Arcontactcode})
        Me.GridViewContact.GridControl = Me.GridControlContact
        Me.GridViewContact.Name = "GridViewContact"
        Me.GridViewContact.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewContact.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewContact.OptionsCustomization.AllowFilter = False
        Me.GridViewContact.OptionsCustomization.AllowGroup = False
        Me.GridViewContact.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewContact.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewContact.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewContact.OptionsView.ShowGroupPanel = False
        Me.GridViewContact.OptionsView.ShowIndicator = False
        Me.GridViewContact.PaintStyleName = "Office2003"
        '
        'Arcodecontact
        '
        Me.Arcodecontact.Caption = "รหัสลูกค้า"
        Me.Arcodecontact.FieldName = "Arcodecontact"
        Me.Arcodecontact.Name = "Arcodecontact"
        Me.Arcodecontact.OptionsColumn.AllowEdit = False
        Me.Arcodecontact.OptionsColumn.AllowFocus = False
        Me.Arcodecontact.Visible = True
        Me.Arcodecontact.VisibleIndex = 0
        Me.Arcodecontact.Width = 70
        '
        'Arcontacttitle
        '
        Me.Arcontacttitle.Caption = "คำนำหน้าชื่อ"
        Me.Arcontacttitle.FieldName = "Arcontacttitle"
        Me.Arcontacttitle.Name = "Arcontacttitle"
        Me.Arcontacttitle.OptionsColumn.AllowEdit = False
        Me.Arcontacttitle.OptionsColumn.AllowFocus = False
        Me.Arcontacttitle.Visible = True
        Me.Arcontacttitle.VisibleIndex = 1
        Me.Arcontacttitle.Width = 87
        '
        'Arcontactname
        '
        Me.Arcontactname.Caption = "ชื่อผู้ติดต่อ"
        Me.Arcontactname.FieldName = "Arcontactname"
        Me.Arcontactname.Name = "Arcontactname"
        Me.Arcontactname.OptionsColumn.AllowEdit = False
        Me.Arcontactname.OptionsColumn.AllowFocus = False
        Me.Arcontactname.Visible = True
        Me.Arcontactname.VisibleIndex = 2
        Me.Arcontactname.Width = 150
        '
        'Arcontactnickname
        '
        Me.Arcontactnickname.Caption = "ชื่อเล่น"
        Me.Arcontactnickname.FieldName = "Arcontactnickname"
        Me.Arcontactnickname.Name = "Arcontactnickname"
        Me.Arcontactnickname.OptionsColumn.AllowEdit = False
        Me.Arcontactnickname.OptionsColumn.AllowFocus = False
        Me.Arcontactnickname.Visible = True
        Me.Arcontactnickname.VisibleIndex = 3
        Me.Arcontactnickname.Width = 112
        '
        'Arcontactposition
        '
        Me.Arcontactposition.Caption = "ตำแหน่ง"
        Me.Arcontactposition.FieldName = "Arcontactposition"
        Me.Arcontactposition.Name = "Arcontactposition"
        Me.Arcontactposition.OptionsColumn.AllowEdit = False
        Me.Arcontactposition.OptionsColumn.AllowFocus = False
        Me.Arcontactposition.Visible = True
        Me.Arcontactposition.VisibleIndex = 4
        Me.Arcontactposition.Width = 100
        '
        'Arcontactaddr1
        '
        Me.Arcontactaddr1.Caption = "ที่อยู่"
        Me.Arcontactaddr1.FieldName = "Arcontactaddr1"
        Me.Arcontactaddr1.Name = "Arcontactaddr1"
        Me.Arcontactaddr1.OptionsColumn.AllowEdit = False
        Me.Arcontactaddr1.OptionsColumn.AllowFocus = False
        Me.Arcontactaddr1.Width = 48
        '
        'Arcontactaddr2
        '
        Me.Arcontactaddr2.Caption = "ที่อยู่2"
        Me.Arcontactaddr2.FieldName = "Arcontactaddr2"
        Me.Arcontactaddr2.Name = "Arcontactaddr2"
        Me.Arcontactaddr2.OptionsColumn.AllowEdit = False
        Me.Arcontactaddr2.OptionsColumn.AllowFocus = False
        Me.Arcontactaddr2.Width = 43
        '
        'Arcontactprovince
        '
        Me.Arcontactprovince.Caption = "จังหวัด"
        Me.Arcontactprovince.FieldName = "Arcontactprovince"
        Me.Arcontactprovince.Name = "Arcontactprovince"
        Me.Arcontactprovince.OptionsColumn.AllowEdit = False
        Me.Arcontactprovince.OptionsColumn.AllowFocus = False
        Me.Arcontactprovince.Width = 47
        '
        'Arcontactpostcode
        '
        Me.Arcontactpostcode.Caption = "รหัสไปรษณีย์"
        Me.Arcontactpostcode.FieldName = "Arcontactpostcode"
        Me.Arcontactpostcode.Name = "Arcontactpostcode"
        Me.Arcontactpostcode.OptionsColumn.AllowEdit = False
        Me.Arcontactpostcode.OptionsColumn.AllowFocus = False
        Me.Arcontactpostcode.Width = 73
        '
        'Arcontacttel
        '
        Me.Arcontacttel.Caption = "โทรศัพท์"
        Me.Arcontacttel.FieldName = "Arcontacttel"
        Me.Arcontacttel.Name = "Arcontacttel"
        Me.Arcontacttel.OptionsColumn.AllowEdit = False
        Me.Arcontacttel.OptionsColumn.AllowFocus = False
        Me.Arcontacttel.Visible = True
        Me.Arcontacttel.VisibleIndex = 5
        Me.Arcontacttel.Width = 100
        '
        'Arcontactmobile
        '
        Me.Arcontactmobile.Caption = "มือถือ"
        Me.Arcontactmobile.FieldName = "Arcontactmobile"
        Me.Arcontactmobile.Name = "Arcontactmobile"
        Me.Arcontactmobile.OptionsColumn.AllowEdit = False
        Me.Arcontactmobile.OptionsColumn.AllowFocus = False
        Me.Arcontactmobile.Visible = True
        Me.Arcontactmobile.VisibleIndex = 6
        Me.Arcontactmobile.Width = 100
        '
        'Arcontactfax
        '
        Me.Arcontactfax.Caption = "แฟกซ์"
        Me.Arcontactfax.FieldName = "Arcontactfax"
        Me.Arcontactfax.Name = "Arcontactfax"
        Me.Arcontactfax.OptionsColumn.AllowEdit = False
        Me.Arcontactfax.OptionsColumn.AllowFocus = False
        Me.Arcontactfax.Width = 50
        '
        'Arcontactmail
        '
        Me.Arcontactmail.Caption = "E-mail"
        Me.Arcontactmail.FieldName = "Arcontactmail"
        Me.Arcontactmail.Name = "Arcontactmail"
        Me.Arcontactmail.OptionsColumn.AllowEdit = False
        Me.Arcontactmail.OptionsColumn.AllowFocus = False
        Me.Arcontactmail.Width = 44
        '
        'Arcontactweb
        '
        Me.Arcontactweb.Caption = "Website"
        Me.Arcontactweb.FieldName = "Arcontactweb"
        Me.Arcontactweb.Name = "Arcontactweb"
        Me.Arcontactweb.OptionsColumn.AllowEdit = False
        Me.Arcontactweb.OptionsColumn.AllowFocus = False
        Me.Arcontactweb.Width = 49
        '
        'Arcontactcomments
        '
        Me.Arcontactcomments.Caption = "หมายเหตุ"
        Me.Arcontactcomments.FieldName = "Arcontactcomments"
        Me.Arcontactcomments.Name = "Arcontactcomments"
        Me.Arcontactcomments.OptionsColumn.AllowEdit = False
        Me.Arcontactcomments.OptionsColumn.AllowFocus = False
        Me.Arcontactcomments.Width = 67
        '
        'Arcontactbirthday
        '
        Me.Arcontactbirthday.Caption = "วันเกิด"
        Me.Arcontactbirthday.FieldName = "Arcontactbirthday"
        Me.Arcontactbirthday.Name = "Arcontactbirthday"
        Me.Arcontactbirthday.OptionsColumn.AllowEdit = False
        Me.Arcontactbirthday.OptionsColumn.AllowFocus = False
        '
        'Arcontactcode
        '
        Me.Arcontactcode.Caption = "รหัสลูกค้า"
        Me.Arcontactcode.FieldName = "Arcode"
        Me.Arcontactcode.Name = "Arcontactcode"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "ข้อมูลหลัก"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 13)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "รายละเอียดที่ต้องการค้นหา"
        '
        'TxtSeekArcode
        '
        Me.TxtSeekArcode.Location = New System.Drawing.Point(8, 81)
        Me.TxtSeekArcode.Name = "TxtSeekArcode"
        Me.TxtSeekArcode.Size = New System.Drawing.Size(736, 20)
        Me.TxtSeekArcode.TabIndex = 0
        '
        'BtnSeekArcode
        '
        Me.BtnSeekArcode.Image = CType(resources.GetObject("BtnSeekArcode.Image"), System.Drawing.Image)
        Me.BtnSeekArcode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekArcode.Location = New System.Drawing.Point(750, 64)
        Me.BtnSeekArcode.Name = "BtnSeekArcode"
        Me.BtnSeekArcode.Size = New System.Drawing.Size(75, 48)
        Me.BtnSeekArcode.TabIndex = 1
        Me.BtnSeekArcode.Text = "ค้น (F7)"
        Me.BtnSeekArcode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekArcode.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox10)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(647, 52)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เงื่อนไข"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(385, 22)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox10.TabIndex = 5
        Me.CheckBox10.Text = "แฟกซ์"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(74, 22)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "ชื่อเล่น"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(20, 22)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(39, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "ชื่อ"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(538, 22)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox7.TabIndex = 7
        Me.CheckBox7.Text = "รหัสลูกค้า"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(156, 22)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(46, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "ที่อยู่"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(223, 22)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(67, 17)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "โทรศัพท์"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(308, 22)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(52, 17)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "มือถือ"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(466, 22)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox6.TabIndex = 6
        Me.CheckBox6.Text = "จังหวัด"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'GridControlArcode
        '
        Me.GridControlArcode.Location = New System.Drawing.Point(8, 120)
        Me.GridControlArcode.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlArcode.MainView = Me.GridViewArcode
        Me.GridControlArcode.Name = "GridControlArcode"
        Me.GridControlArcode.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2})
        Me.GridControlArcode.Size = New System.Drawing.Size(818, 238)
        Me.GridControlArcode.TabIndex = 2
        Me.GridControlArcode.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewArcode})
        '
        'GridViewArcode
        '
        Me.GridViewArcode.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArcode.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArcode.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewArcode.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArcode.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewArcode.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewArcode.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArcode.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewArcode.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewArcode.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewArcode.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArcode.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArcode.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewArcode.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewArcode.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewArcode.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewArcode.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewArcode.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewArcode.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewArcode.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewArcode.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewArcode.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewArcode.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewArcode.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArcode.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArcode.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewArcode.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewArcode.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewArcode.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArcode.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewArcode.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewArcode.Appearance.GroupFooter.Options.UseBackColor = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
