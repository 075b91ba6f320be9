Partial Class Frm_main

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainRibbonControl = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem3 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem4 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonPanel4 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem5 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel()
        Me.ToolsBtnCodegen = New DevComponents.DotNetBar.ButtonX()
        Me.mnuStcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuMediacode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuTaskcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuContactcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAppointcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuProblemcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuDepartment = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuSaleteam = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuPersoncode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuPersontarget = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuTrackcode = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnArbasic = New DevComponents.DotNetBar.ButtonX()
        Me.mnuArgroup = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuArlevelcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuArsectorcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuBusinesscode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuLikecode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuUnlikecode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuHobby = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuProvince = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuNationality = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOrigin = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRelegation = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOccupation = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnShowcallcenter = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnArcode = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnCellcenter = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnArappoint = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnQuotation = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnTask = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnServicecard = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnCallcenterinfomation = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnMakplan = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnMessage = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnDirectmail = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnNote = New DevComponents.DotNetBar.ButtonX()
        Me.mnuNote = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepnote = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepAR = New DevComponents.DotNetBar.ButtonX()
        Me.mnuReparcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReparcodeanalysis = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepcallcenter = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepcallcenter = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepcallcenterdetail = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepcallcenteranalysis = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReptrack = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepappoint = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepappoint = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepappointdetail = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepappointanalysis = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepquotation = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepquotation = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepquotationdetail = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepquotationanalysis = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnReptask = New DevComponents.DotNetBar.ButtonX()
        Me.mnuReptask = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReptaskdetail = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReptaskanalysis = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepservicecard = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnProgramlog = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnDocno = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnCompany = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnPermit = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnUserlogin = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnBackup = New DevComponents.DotNetBar.ButtonX()
        Me.StartButton = New DevComponents.DotNetBar.Office2007StartButton()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItemConn = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemLogin = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemCal = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemColor = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemWeb = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemUnregis = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemExit = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnLang = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnCal = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnHide = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnExit = New DevComponents.DotNetBar.ButtonItem()
        Me.ExplorerBar = New DevComponents.DotNetBar.ExplorerBar()
        Me.MainGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem()
        Me.BtnQ1 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ2 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ3 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ4 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ5 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ6 = New DevComponents.DotNetBar.ButtonItem()
        Me.UtilityGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem()
        Me.BtnQConnect = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQLogin = New DevComponents.DotNetBar.ButtonItem()
        Me.MainStatus = New System.Windows.Forms.StatusStrip()
        Me.DataStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.UserStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LangStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.TimerLogin = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.TimerShow = New System.Windows.Forms.Timer(Me.components)
        Me.TimerShowLang = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.DefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel()
        Me.SuspendLayout()
        '
        'RibbonTabItem1
        '
        Me.RibbonTabItem1.Panel = Me.RibbonPanel1
        Me.RibbonTabItem1.Name = "RibbonTabItem1"
        Me.RibbonTabItem1.Text = "ข้อมูลหลัก"
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Panel = Me.RibbonPanel2
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Text = "งานลูกค้าสัมพันธ์"
        '
        'RibbonTabItem3
        '
        Me.RibbonTabItem3.Panel = Me.RibbonPanel3
        Me.RibbonTabItem3.Name = "RibbonTabItem3"
        Me.RibbonTabItem3.Text = "การตลาด"
        '
        'RibbonTabItem4
        '
        Me.RibbonTabItem4.Panel = Me.RibbonPanel4
        Me.RibbonTabItem4.Name = "RibbonTabItem4"
        Me.RibbonTabItem4.Text = "รายงาน"
        '
        'RibbonTabItem5
        '
        Me.RibbonTabItem5.Panel = Me.RibbonPanel5
        Me.RibbonTabItem5.Name = "RibbonTabItem5"
        Me.RibbonTabItem5.Text = "ตั้งค่าระบบ"
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnCodegen)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnArbasic)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        '
        'ToolsBtnCodegen
        '
        Me.ToolsBtnCodegen.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuStcode, Me.mnuMediacode, Me.mnuTaskcode, Me.mnuContactcode, Me.mnuAppointcode, Me.mnuProblemcode, Me.mnuDepartment, Me.mnuSaleteam, Me.mnuPersoncode, Me.mnuPersontarget, Me.mnuTrackcode})
        Me.ToolsBtnCodegen.Name = "ToolsBtnCodegen"
        Me.ToolsBtnCodegen.Text = "รหัสพื้นฐาน"
        Me.mnuStcode.Name = "mnuStcode"
        Me.mnuStcode.Text = "รหัสสินค้า/บริการ"
        Me.mnuMediacode.Name = "mnuMediacode"
        Me.mnuMediacode.Text = "รหัสสื่อ"
        Me.mnuTaskcode.Name = "mnuTaskcode"
        Me.mnuTaskcode.Text = "รหัสงาน"
        Me.mnuContactcode.Name = "mnuContactcode"
        Me.mnuContactcode.Text = "รหัสการติดต่อ"
        Me.mnuAppointcode.Name = "mnuAppointcode"
        Me.mnuAppointcode.Text = "รหัสการนัดหมาย"
        Me.mnuProblemcode.Name = "mnuProblemcode"
        Me.mnuProblemcode.Text = "รหัสปัญหา"
        Me.mnuDepartment.Name = "mnuDepartment"
        Me.mnuDepartment.Text = "รหัสแผนก"
        Me.mnuSaleteam.Name = "mnuSaleteam"
        Me.mnuSaleteam.Text = "รหัสทีมขาย"
        Me.mnuPersoncode.Name = "mnuPersoncode"
        Me.mnuPersoncode.Text = "รหัสพนักงาน"
        Me.mnuPersontarget.Name = "mnuPersontarget"
        Me.mnuPersontarget.Text = "เป้าการขายของพนักงาน"
        Me.mnuTrackcode.Name = "mnuTrackcode"
        Me.mnuTrackcode.Text = "รหัสการติดตาม"
        '
        'ToolsBtnArbasic
        '
        Me.ToolsBtnArbasic.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuArgroup, Me.mnuArlevelcode, Me.mnuArsectorcode, Me.mnuBusinesscode, Me.mnuLikecode, Me.mnuUnlikecode, Me.mnuHobby, Me.mnuProvince, Me.mnuNationality, Me.mnuOrigin, Me.mnuRelegation, Me.mnuOccupation})
        Me.ToolsBtnArbasic.Name = "ToolsBtnArbasic"
        Me.ToolsBtnArbasic.Text = "รหัสข้อมูลลูกค้า"
        Me.mnuArgroup.Name = "mnuArgroup"
        Me.mnuArgroup.Text = "กลุ่มลูกค้า"
        Me.mnuArlevelcode.Name = "mnuArlevelcode"
        Me.mnuArlevelcode.Text = "ระดับลูกค้า"
        Me.mnuArsectorcode.Name = "mnuArsectorcode"
        Me.mnuArsectorcode.Text = "รหัสชนิดข้อมูล"
        Me.mnuBusinesscode.Name = "mnuBusinesscode"
        Me.mnuBusinesscode.Text = "ประเภทธุรกิจ"
        Me.mnuLikecode.Name = "mnuLikecode"
        Me.mnuLikecode.Text = "สิ่งที่ชอบ"
        Me.mnuUnlikecode.Name = "mnuUnlikecode"
        Me.mnuUnlikecode.Text = "สิ่งที่ไม่ชอบ"
        Me.mnuHobby.Name = "mnuHobby"
        Me.mnuHobby.Text = "งานอดิเรก"
        Me.mnuProvince.Name = "mnuProvince"
        Me.mnuProvince.Text = "จังหวัด"
        Me.mnuNationality.Name = "mnuNationality"
        Me.mnuNationality.Text = "สัญชาติ"
        Me.mnuOrigin.Name = "mnuOrigin"
        Me.mnuOrigin.Text = "เชื้อชาติ"
        Me.mnuRelegation.Name = "mnuRelegation"
        Me.mnuRelegation.Text = "ศาสนา"
        Me.mnuOccupation.Name = "mnuOccupation"
        Me.mnuOccupation.Text = "อาชีพ"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnShowcallcenter)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnArcode)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnCellcenter)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnArappoint)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnQuotation)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnTask)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnServicecard)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnCallcenterinfomation)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        '
        'ToolsBtnShowcallcenter
        '
        Me.ToolsBtnShowcallcenter.Name = "ToolsBtnShowcallcenter"
        Me.ToolsBtnShowcallcenter.Text = "ข่าวสารสินค้าและบริการ"
        '
        'ToolsBtnArcode
        '
        Me.ToolsBtnArcode.Name = "ToolsBtnArcode"
        Me.ToolsBtnArcode.Text = "ประวัติลูกค้า"
        '
        'ToolsBtnCellcenter
        '
        Me.ToolsBtnCellcenter.Name = "ToolsBtnCellcenter"
        Me.ToolsBtnCellcenter.Text = "บันทึกการติดต่อ"
        '
        'ToolsBtnArappoint
        '
        Me.ToolsBtnArappoint.Name = "ToolsBtnArappoint"
        Me.ToolsBtnArappoint.Text = "ตารางนัดหมาย"
        '
        'ToolsBtnQuotation
        '
        Me.ToolsBtnQuotation.Name = "ToolsBtnQuotation"
        Me.ToolsBtnQuotation.Text = "ใบเสนอราคา"
        '
        'ToolsBtnTask
        '
        Me.ToolsBtnTask.Name = "ToolsBtnTask"
        Me.ToolsBtnTask.Text = "บันทึกงาน"
        '
        'ToolsBtnServicecard
        '
        Me.ToolsBtnServicecard.Name = "ToolsBtnServicecard"
        Me.ToolsBtnServicecard.Text = "การให้บริการ"
        '
        'ToolsBtnCallcenterinfomation
        '
        Me.ToolsBtnCallcenterinfomation.Name = "ToolsBtnCallcenterinfomation"
        Me.ToolsBtnCallcenterinfomation.Text = "ข้อมูลสินค้าและบริการ"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnMakplan)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnMessage)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnDirectmail)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnNote)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        '
        'ToolsBtnMakplan
        '
        Me.ToolsBtnMakplan.Name = "ToolsBtnMakplan"
        Me.ToolsBtnMakplan.Text = "แผนการตลาด"
        '
        'ToolsBtnMessage
        '
        Me.ToolsBtnMessage.Name = "ToolsBtnMessage"
        Me.ToolsBtnMessage.Text = "ข่าวสารองค์กร"
        '
        'ToolsBtnDirectmail
        '
        Me.ToolsBtnDirectmail.Name = "ToolsBtnDirectmail"
        Me.ToolsBtnDirectmail.Text = "Direct mail"
        '
        'ToolsBtnNote
        '
        Me.ToolsBtnNote.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuNote, Me.mnuRepnote})
        Me.ToolsBtnNote.Name = "ToolsBtnNote"
        Me.ToolsBtnNote.Text = "กระดาษโน๊ต"
        Me.mnuNote.Name = "mnuNote"
        Me.mnuNote.Text = "บันทึกกระดาษโน๊ต"
        Me.mnuRepnote.Name = "mnuRepnote"
        Me.mnuRepnote.Text = "รายงานกระดาษโน๊ต"
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepAR)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepcallcenter)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepappoint)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepquotation)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnReptask)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepservicecard)
        Me.RibbonPanel4.Name = "RibbonPanel4"
        '
        'ToolsBtnRepAR
        '
        Me.ToolsBtnRepAR.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuReparcode, Me.mnuReparcodeanalysis})
        Me.ToolsBtnRepAR.Name = "ToolsBtnRepAR"
        Me.ToolsBtnRepAR.Text = "รายงานลูกค้า"
        Me.mnuReparcode.Name = "mnuReparcode"
        Me.mnuReparcode.Text = "รายงานประวัติลูกค้า"
        Me.mnuReparcodeanalysis.Name = "mnuReparcodeanalysis"
        Me.mnuReparcodeanalysis.Text = "รายงานประวัติลูกค้าเชิงวิเคราะห์"
        '
        'ToolsBtnRepcallcenter
        '
        Me.ToolsBtnRepcallcenter.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRepcallcenter, Me.mnuRepcallcenterdetail, Me.mnuRepcallcenteranalysis, Me.mnuReptrack})
        Me.ToolsBtnRepcallcenter.Name = "ToolsBtnRepcallcenter"
        Me.ToolsBtnRepcallcenter.Text = "รายงานการติดต่อ"
        Me.mnuRepcallcenter.Name = "mnuRepcallcenter"
        Me.mnuRepcallcenter.Text = "รายงานสรุปการติดต่อ"
        Me.mnuRepcallcenterdetail.Name = "mnuRepcallcenterdetail"
        Me.mnuRepcallcenterdetail.Text = "รายงานรายละเอียดการติดต่อ"
        Me.mnuRepcallcenteranalysis.Name = "mnuRepcallcenteranalysis"
        Me.mnuRepcallcenteranalysis.Text = "รายงานสรุปการติดต่อเชิงวิเคราะห์"
        Me.mnuReptrack.Name = "mnuReptrack"
        Me.mnuReptrack.Text = "รายงานข้อมูลการติดตาม"
        '
        'ToolsBtnRepappoint
        '
        Me.ToolsBtnRepappoint.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRepappoint, Me.mnuRepappointdetail, Me.mnuRepappointanalysis})
        Me.ToolsBtnRepappoint.Name = "ToolsBtnRepappoint"
        Me.ToolsBtnRepappoint.Text = "รายงานการนัดหมาย"
        Me.mnuRepappoint.Name = "mnuRepappoint"
        Me.mnuRepappoint.Text = "รายงานสรุปการนัดหมาย"
        Me.mnuRepappointdetail.Name = "mnuRepappointdetail"
        Me.mnuRepappointdetail.Text = "รายงานรายละเอียดการนัดหมาย"
        Me.mnuRepappointanalysis.Name = "mnuRepappointanalysis"
        Me.mnuRepappointanalysis.Text = "รายงานการนัดหมายเชิงวิเคราะห์"
        '
        'ToolsBtnRepquotation
        '
        Me.ToolsBtnRepquotation.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRepquotation, Me.mnuRepquotationdetail, Me.mnuRepquotationanalysis})
        Me.ToolsBtnRepquotation.Name = "ToolsBtnRepquotation"
        Me.ToolsBtnRepquotation.Text = "รายงานใบเสนอราคา"
        Me.mnuRepquotation.Name = "mnuRepquotation"
        Me.mnuRepquotation.Text = "รายงานสรุปใบเสนอราคา"
        Me.mnuRepquotationdetail.Name = "mnuRepquotationdetail"
        Me.mnuRepquotationdetail.Text = "รายงานรายละเอียดใบเสนอราคา"
        Me.mnuRepquotationanalysis.Name = "mnuRepquotationanalysis"
        Me.mnuRepquotationanalysis.Text = "รายงานสรุปใบเสนอราคาและยอดขายเชิงวิเคราะห์"
        '
        'ToolsBtnReptask
        '
        Me.ToolsBtnReptask.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuReptask, Me.mnuReptaskdetail, Me.mnuReptaskanalysis})
        Me.ToolsBtnReptask.Name = "ToolsBtnReptask"
        Me.ToolsBtnReptask.Text = "รายงานงาน"
        Me.mnuReptask.Name = "mnuReptask"
        Me.mnuReptask.Text = "รายงานสรุปงาน"
        Me.mnuReptaskdetail.Name = "mnuReptaskdetail"
        Me.mnuReptaskdetail.Text = "รายงานรายละเอียดงาน"
        Me.mnuReptaskanalysis.Name = "mnuReptaskanalysis"
        Me.mnuReptaskanalysis.Text = "รายงานสรุปงานเชิงวิเคราะห์"
        '
        'ToolsBtnRepservicecard
        '
        Me.ToolsBtnRepservicecard.Name = "ToolsBtnRepservicecard"
        Me.ToolsBtnRepservicecard.Text = "รายงานการให้บริการ"
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnProgramlog)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnDocno)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnCompany)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnPermit)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnUserlogin)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnBackup)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        '
        'ToolsBtnProgramlog
        '
        Me.ToolsBtnProgramlog.Name = "ToolsBtnProgramlog"
        Me.ToolsBtnProgramlog.Text = "Program Log"
        '
        'ToolsBtnDocno
        '
        Me.ToolsBtnDocno.Name = "ToolsBtnDocno"
        Me.ToolsBtnDocno.Text = "เลขที่เอกสาร"
        '
        'ToolsBtnCompany
        '
        Me.ToolsBtnCompany.Name = "ToolsBtnCompany"
        Me.ToolsBtnCompany.Text = "ตั้งค่าเริ่มต้นระบบ"
        '
        'ToolsBtnPermit
        '
        Me.ToolsBtnPermit.Name = "ToolsBtnPermit"
        Me.ToolsBtnPermit.Text = "สิทธิการใช้งาน"
        '
        'ToolsBtnUserlogin
        '
        Me.ToolsBtnUserlogin.Name = "ToolsBtnUserlogin"
        Me.ToolsBtnUserlogin.Text = "เปลี่ยนผู้ใช้งาน"
        '
        'ToolsBtnBackup
        '
        Me.ToolsBtnBackup.Name = "ToolsBtnBackup"
        Me.ToolsBtnBackup.Text = "สำรองข้อมูล"
        '
        'StartButton
        '
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemConn, Me.ButtonItemLogin, Me.ButtonItemCal, Me.ButtonItemHelp, Me.ButtonItemAbout, Me.ButtonItemColor, Me.ButtonItemWeb, Me.ButtonItemUnregis})
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemExit})
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2, Me.ItemContainer3})
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.StartButton.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Text = "AldeVio"
        Me.ButtonItemConn.Name = "ButtonItemConn"
        Me.ButtonItemConn.Text = "เชื่อมต่อฐานข้อมูล"
        Me.ButtonItemLogin.Name = "ButtonItemLogin"
        Me.ButtonItemLogin.Text = "เปลี่ยนผู้ใช้งาน"
        Me.ButtonItemCal.Name = "ButtonItemCal"
        Me.ButtonItemCal.Text = "เครื่องคิดเลข"
        Me.ButtonItemHelp.Name = "ButtonItemHelp"
        Me.ButtonItemHelp.Text = "คู่มือการใช้งาน"
        Me.ButtonItemAbout.Name = "ButtonItemAbout"
        Me.ButtonItemAbout.Text = "เกี่ยวกับโปรแกรม"
        Me.ButtonItemColor.Name = "ButtonItemColor"
        Me.ButtonItemColor.Text = "เปลี่ยนสีหน้าจอ"
        Me.ButtonItemWeb.Name = "ButtonItemWeb"
        Me.ButtonItemWeb.Text = "เว็บไซต์"
        Me.ButtonItemUnregis.Name = "ButtonItemUnregis"
        Me.ButtonItemUnregis.Text = "ยกเลิกการลงทะเบียน"
        Me.ButtonItemExit.Name = "ButtonItemExit"
        Me.ButtonItemExit.Text = "ออกจากโปรแกรม"
        Me.ControlBtnLang.Name = "ControlBtnLang"
        Me.ControlBtnLang.Text = "ภาษา"
        Me.ControlBtnHelp.Name = "ControlBtnHelp"
        Me.ControlBtnHelp.Text = "คู่มือ"
        Me.ControlBtnCal.Name = "ControlBtnCal"
        Me.ControlBtnCal.Text = "เครื่องคิดเลข"
        Me.ControlBtnAbout.Name = "ControlBtnAbout"
        Me.ControlBtnAbout.Text = "เกี่ยวกับ"
        Me.ControlBtnHide.Name = "ControlBtnHide"
        Me.ControlBtnHide.Text = "ซ่อน"
        Me.ControlBtnExit.Name = "ControlBtnExit"
        Me.ControlBtnExit.Text = "ออก"
        '
        'MainRibbonControl
        '
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel1)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel2)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel3)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel4)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel5)
        Me.MainRibbonControl.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StartButton, Me.ControlBtnLang, Me.ControlBtnHelp, Me.ControlBtnCal, Me.ControlBtnAbout, Me.ControlBtnHide, Me.ControlBtnExit})
        Me.MainRibbonControl.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.RibbonTabItem1, Me.RibbonTabItem2, Me.RibbonTabItem3, Me.RibbonTabItem4, Me.RibbonTabItem5})
        Me.MainRibbonControl.Name = "MainRibbonControl"
        '
        'ExplorerBar
        '
        Me.MainGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnQ1, Me.BtnQ2, Me.BtnQ3, Me.BtnQ4, Me.BtnQ5, Me.BtnQ6})
        Me.MainGroup.Name = "MainGroup"
        Me.MainGroup.Text = "เมนูลัด"
        Me.BtnQ1.Name = "BtnQ1"
        Me.BtnQ1.Text = "ประวัติลูกค้า"
        Me.BtnQ2.Name = "BtnQ2"
        Me.BtnQ2.Text = "บันทึกการติดต่อ"
        Me.BtnQ3.Name = "BtnQ3"
        Me.BtnQ3.Text = "ติดตามลูกค้า"
        Me.BtnQ4.Name = "BtnQ4"
        Me.BtnQ4.Text = "Fast Data Links"
        Me.BtnQ5.Name = "BtnQ5"
        Me.BtnQ5.Text = "Phone Lists"
        Me.BtnQ6.Name = "BtnQ6"
        Me.BtnQ6.Text = "Dash board"
        Me.UtilityGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnQConnect, Me.BtnQLogin})
        Me.UtilityGroup.Name = "UtilityGroup"
        Me.UtilityGroup.Text = "เครื่องมือ"
        Me.BtnQConnect.Name = "BtnQConnect"
        Me.BtnQConnect.Text = "เชื่อมต่อฐานข้อมูล"
        Me.BtnQLogin.Name = "BtnQLogin"
        Me.BtnQLogin.Text = "เข้าสู่ระบบ"
        Me.ExplorerBar.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MainGroup, Me.UtilityGroup})
        Me.ExplorerBar.Name = "ExplorerBar"
        '
        'MainStatus
        '
        Me.MainStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataStatus, Me.UserStatus, Me.LangStatus})
        Me.MainStatus.Name = "MainStatus"
        Me.DataStatus.Name = "DataStatus"
        Me.UserStatus.Name = "UserStatus"
        Me.LangStatus.Name = "LangStatus"
        '
        'WebBrowser
        '
        Me.WebBrowser.Visible = False
        Me.WebBrowser.Name = "WebBrowser"
        '
        'Timers
        '
        Me.TimerClose.Interval = 2000
        Me.TimerShowLang.Interval = 1000
        Me.TimerShowLang.Enabled = True
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black
        '
        'Frm_main
        '
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.IsMdiContainer = True
        Me.Controls.Add(Me.WebBrowser)
        Me.Controls.Add(Me.ExplorerBar)
        Me.Controls.Add(Me.MainStatus)
        Me.Controls.Add(Me.MainRibbonControl)
        Me.KeyPreview = True
        Me.Name = "Frm_main"
        Me.Text = "AldeVio CRM"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Shows the language in use in the status strip.
    ''' </summary>
    Private Sub ShowLang()
        LangStatus.Text = "[ Language : " & myLanguage & " ]"
    End Sub

End Class
