<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_company
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_company))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripAdd = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboShowtoday = New System.Windows.Forms.ComboBox
        Me.TxtCompanymail = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtCompanyfax = New System.Windows.Forms.TextBox
        Me.ComboFormcolor = New System.Windows.Forms.ComboBox
        Me.TxtCompanyweb = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboSeekauto = New System.Windows.Forms.ComboBox
        Me.TxtCompanytax = New System.Windows.Forms.TextBox
        Me.TxtCompanytel = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtCompanyaddr2 = New System.Windows.Forms.TextBox
        Me.TxtCompanyreg = New System.Windows.Forms.TextBox
        Me.TxtCompanyaddr1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtCompanyname = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCompanySname = New System.Windows.Forms.TextBox
        Me.ComboSettax = New System.Windows.Forms.ComboBox
        Me.TxtLogclear = New DevExpress.XtraEditors.CalcEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboClearText = New System.Windows.Forms.ComboBox
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboRunningdigit = New System.Windows.Forms.ComboBox
        Me.ComboRunningdoc = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtLogclear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripAdd, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripAdd
        '
        Me.ToolStripAdd.Image = CType(resources.GetObject("ToolStripAdd.Image"), System.Drawing.Image)
        Me.ToolStripAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripAdd.Name = "ToolStripAdd"
        Me.ToolStripAdd.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripAdd.Text = "บันทึก (F2)"
        Me.ToolStripAdd.ToolTipText = "บันทึกข้อมูล"
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(786, 468)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 386
        Me.PictureBoxBg.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 387
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.PictureBoxBg)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ComboShowtoday)
        Me.TabPage1.Controls.Add(Me.TxtCompanymail)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.TxtCompanyfax)
        Me.TabPage1.Controls.Add(Me.ComboFormcolor)
        Me.TabPage1.Controls.Add(Me.TxtCompanyweb)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.ComboSeekauto)
        Me.TabPage1.Controls.Add(Me.TxtCompanytax)
        Me.TabPage1.Controls.Add(Me.TxtCompanytel)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TxtCompanyaddr2)
        Me.TabPage1.Controls.Add(Me.TxtCompanyreg)
        Me.TabPage1.Controls.Add(Me.TxtCompanyaddr1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtCompanyname)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtCompanySname)
        Me.TabPage1.Controls.Add(Me.ComboSettax)
        Me.TabPage1.Controls.Add(Me.TxtLogclear)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.ComboClearText)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ComboRunningdigit)
        Me.TabPage1.Controls.Add(Me.ComboRunningdoc)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ตั้งค่ารายละเอียดกิจการ"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(22, 361)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 13)
        Me.Label10.TabIndex = 192
        Me.Label10.Text = "แสดง Show Today "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "ชื่อกิจการ"
        '
        'ComboShowtoday
        '
        Me.ComboShowtoday.FormattingEnabled = True
        Me.ComboShowtoday.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboShowtoday.Location = New System.Drawing.Point(199, 358)
        Me.ComboShowtoday.Name = "ComboShowtoday"
        Me.ComboShowtoday.Size = New System.Drawing.Size(156, 21)
        Me.ComboShowtoday.TabIndex = 18
        '
        'TxtCompanymail
        '
        Me.TxtCompanymail.Location = New System.Drawing.Point(199, 172)
        Me.TxtCompanymail.MaxLength = 50
        Me.TxtCompanymail.Name = "TxtCompanymail"
        Me.TxtCompanymail.Size = New System.Drawing.Size(308, 20)
        Me.TxtCompanymail.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(361, 307)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 13)
        Me.Label29.TabIndex = 190
        Me.Label29.Text = "สีของเมนู"
        '
        'TxtCompanyfax
        '
        Me.TxtCompanyfax.Location = New System.Drawing.Point(199, 146)
        Me.TxtCompanyfax.MaxLength = 50
        Me.TxtCompanyfax.Name = "TxtCompanyfax"
        Me.TxtCompanyfax.Size = New System.Drawing.Size(308, 20)
        Me.TxtCompanyfax.TabIndex = 5
        '
        'ComboFormcolor
        '
        Me.ComboFormcolor.FormattingEnabled = True
        Me.ComboFormcolor.Items.AddRange(New Object() {"1 = Black", "2 = Silver", "3 = Blue"})
        Me.ComboFormcolor.Location = New System.Drawing.Point(542, 303)
        Me.ComboFormcolor.Name = "ComboFormcolor"
        Me.ComboFormcolor.Size = New System.Drawing.Size(156, 21)
        Me.ComboFormcolor.TabIndex = 15
        '
        'TxtCompanyweb
        '
        Me.TxtCompanyweb.Location = New System.Drawing.Point(199, 198)
        Me.TxtCompanyweb.MaxLength = 50
        Me.TxtCompanyweb.Name = "TxtCompanyweb"
        Me.TxtCompanyweb.Size = New System.Drawing.Size(308, 20)
        Me.TxtCompanyweb.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(22, 334)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(99, 13)
        Me.Label32.TabIndex = 188
        Me.Label32.Text = "ค้นหาข้อมูลอัตโนมัติ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(22, 253)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 138
        Me.Label12.Text = "ชนิดภาษี"
        '
        'ComboSeekauto
        '
        Me.ComboSeekauto.FormattingEnabled = True
        Me.ComboSeekauto.Items.AddRange(New Object() {"Y = ค้นหาข้อมูลอัตโนมัติ", "N = ไม่ค้นหา"})
        Me.ComboSeekauto.Location = New System.Drawing.Point(199, 331)
        Me.ComboSeekauto.Name = "ComboSeekauto"
        Me.ComboSeekauto.Size = New System.Drawing.Size(156, 21)
        Me.ComboSeekauto.TabIndex = 16
        '
        'TxtCompanytax
        '
        Me.TxtCompanytax.Location = New System.Drawing.Point(199, 224)
        Me.TxtCompanytax.MaxLength = 20
        Me.TxtCompanytax.Name = "TxtCompanytax"
        Me.TxtCompanytax.Size = New System.Drawing.Size(156, 20)
        Me.TxtCompanytax.TabIndex = 8
        '
        'TxtCompanytel
        '
        Me.TxtCompanytel.Location = New System.Drawing.Point(199, 120)
        Me.TxtCompanytel.MaxLength = 50
        Me.TxtCompanytel.Name = "TxtCompanytel"
        Me.TxtCompanytel.Size = New System.Drawing.Size(308, 20)
        Me.TxtCompanytel.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(22, 280)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(143, 13)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "Runing เลขที่เอกสารอัตโนมัติ"
        '
        'TxtCompanyaddr2
        '
        Me.TxtCompanyaddr2.Location = New System.Drawing.Point(199, 95)
        Me.TxtCompanyaddr2.MaxLength = 100
        Me.TxtCompanyaddr2.Name = "TxtCompanyaddr2"
        Me.TxtCompanyaddr2.Size = New System.Drawing.Size(308, 20)
        Me.TxtCompanyaddr2.TabIndex = 3
        '
        'TxtCompanyreg
        '
        Me.TxtCompanyreg.Location = New System.Drawing.Point(542, 224)
        Me.TxtCompanyreg.MaxLength = 20
        Me.TxtCompanyreg.Name = "TxtCompanyreg"
        Me.TxtCompanyreg.Size = New System.Drawing.Size(156, 20)
        Me.TxtCompanyreg.TabIndex = 9
        '
        'TxtCompanyaddr1
        '
        Me.TxtCompanyaddr1.Location = New System.Drawing.Point(199, 70)
        Me.TxtCompanyaddr1.MaxLength = 100
        Me.TxtCompanyaddr1.Name = "TxtCompanyaddr1"
        Me.TxtCompanyaddr1.Size = New System.Drawing.Size(308, 20)
        Me.TxtCompanyaddr1.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(361, 227)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 13)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "เลขทะเบียนนิติบุคคล"
        '
        'TxtCompanyname
        '
        Me.TxtCompanyname.Location = New System.Drawing.Point(199, 20)
        Me.TxtCompanyname.MaxLength = 100
        Me.TxtCompanyname.Name = "TxtCompanyname"
        Me.TxtCompanyname.Size = New System.Drawing.Size(308, 20)
        Me.TxtCompanyname.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 227)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 13)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "เลขประจำตัวผู้เสียภาษี"
        '
        'TxtCompanySname
        '
        Me.TxtCompanySname.Location = New System.Drawing.Point(199, 45)
        Me.TxtCompanySname.MaxLength = 100
        Me.TxtCompanySname.Name = "TxtCompanySname"
        Me.TxtCompanySname.Size = New System.Drawing.Size(308, 20)
        Me.TxtCompanySname.TabIndex = 1
        '
        'ComboSettax
        '
        Me.ComboSettax.FormattingEnabled = True
        Me.ComboSettax.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboSettax.Location = New System.Drawing.Point(199, 250)
        Me.ComboSettax.Name = "ComboSettax"
        Me.ComboSettax.Size = New System.Drawing.Size(156, 21)
        Me.ComboSettax.TabIndex = 10
        '
        'TxtLogclear
        '
        Me.TxtLogclear.Location = New System.Drawing.Point(542, 330)
        Me.TxtLogclear.Name = "TxtLogclear"
        Me.TxtLogclear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLogclear.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLogclear.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLogclear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLogclear.Properties.EditFormat.FormatString = "n2"
        Me.TxtLogclear.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLogclear.Size = New System.Drawing.Size(156, 20)
        Me.TxtLogclear.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(361, 253)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 141
        Me.Label13.Text = "อัตราภาษี"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(361, 334)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 13)
        Me.Label28.TabIndex = 180
        Me.Label28.Text = "จำนวนวันที่เก็บ Log"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 201)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "Website"
        '
        'ComboClearText
        '
        Me.ComboClearText.FormattingEnabled = True
        Me.ComboClearText.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboClearText.Location = New System.Drawing.Point(199, 304)
        Me.ComboClearText.Name = "ComboClearText"
        Me.ComboClearText.Size = New System.Drawing.Size(156, 21)
        Me.ComboClearText.TabIndex = 14
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(542, 250)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Size = New System.Drawing.Size(156, 20)
        Me.TxtTaxrate.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(22, 307)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(171, 13)
        Me.Label15.TabIndex = 145
        Me.Label15.Text = "ล้างข้อความหลังจากบันทึกหรือแก้ไข"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "E-Mail"
        '
        'ComboRunningdigit
        '
        Me.ComboRunningdigit.FormattingEnabled = True
        Me.ComboRunningdigit.Items.AddRange(New Object() {"3", "4", "5", "6", "7"})
        Me.ComboRunningdigit.Location = New System.Drawing.Point(542, 276)
        Me.ComboRunningdigit.Name = "ComboRunningdigit"
        Me.ComboRunningdigit.Size = New System.Drawing.Size(156, 21)
        Me.ComboRunningdigit.TabIndex = 13
        '
        'ComboRunningdoc
        '
        Me.ComboRunningdoc.FormattingEnabled = True
        Me.ComboRunningdoc.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboRunningdoc.Location = New System.Drawing.Point(199, 277)
        Me.ComboRunningdoc.Name = "ComboRunningdoc"
        Me.ComboRunningdoc.Size = New System.Drawing.Size(156, 21)
        Me.ComboRunningdoc.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(361, 279)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(175, 13)
        Me.Label18.TabIndex = 152
        Me.Label18.Text = "จน.หลักในการ Runing เลขที่เอกสาร"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "แฟกซ์"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 123)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "โทรศัพท์"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "ชื่อย่อกิจการ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "ที่อยู่"
        '
        'Frm_company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_company"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าเริ่มต้นระบบ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtLogclear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboShowtoday As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCompanymail As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyfax As System.Windows.Forms.TextBox
    Friend WithEvents ComboFormcolor As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCompanyweb As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboSeekauto As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCompanytax As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompanytel As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompanyreg As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompanyaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyname As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanySname As System.Windows.Forms.TextBox
    Friend WithEvents ComboSettax As System.Windows.Forms.ComboBox
    Friend WithEvents TxtLogclear As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboClearText As System.Windows.Forms.ComboBox
    Friend WithEvents TxtTaxrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboRunningdigit As System.Windows.Forms.ComboBox
    Friend WithEvents ComboRunningdoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
