Partial Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_reparcode))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtIncomepermonth = New DevExpress.XtraEditors.CalcEdit()
        Me.ComboCondition = New System.Windows.Forms.ComboBox()
        Me.ComboEducation = New System.Windows.Forms.ComboBox()
        Me.ComboMonth = New System.Windows.Forms.ComboBox()
        Me.ComboArprovince = New System.Windows.Forms.ComboBox()
        Me.ComboArtype = New System.Windows.Forms.ComboBox()
        Me.TxtCodeend = New System.Windows.Forms.TextBox()
        Me.BtnSeekEnd = New System.Windows.Forms.Button()
        Me.LabelEnd = New System.Windows.Forms.Label()
        Me.ComboHobby = New System.Windows.Forms.ComboBox()
        Me.ComboOccupation = New System.Windows.Forms.ComboBox()
        Me.ComboRelegation = New System.Windows.Forms.ComboBox()
        Me.ComboOrigin = New System.Windows.Forms.ComboBox()
        Me.ComboNationality = New System.Windows.Forms.ComboBox()
        Me.ComboMarrystatus = New System.Windows.Forms.ComboBox()
        Me.ComboSex = New System.Windows.Forms.ComboBox()
        Me.LabelBegin = New System.Windows.Forms.Label()
        Me.TxtCodebegin = New System.Windows.Forms.TextBox()
        Me.BtnSeekBegin = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtIncomepermonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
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
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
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
        'TxtIncomepermonth
        '
        Me.TxtIncomepermonth.Location = New System.Drawing.Point(637, 25)
        Me.TxtIncomepermonth.Name = "TxtIncomepermonth"
        Me.TxtIncomepermonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtIncomepermonth.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtIncomepermonth.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtIncomepermonth.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtIncomepermonth.Properties.EditFormat.FormatString = "n2"
        Me.TxtIncomepermonth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtIncomepermonth.Properties.NullText = "0.00"
        Me.TxtIncomepermonth.Size = New System.Drawing.Size(100, 20)
        Me.TxtIncomepermonth.TabIndex = 526
        '
        'ComboCondition
        '
        Me.ComboCondition.FormattingEnabled = True
        Me.ComboCondition.Items.AddRange(New Object() {">", "<", ">=", "<=", "=", "<>"})
        Me.ComboCondition.Location = New System.Drawing.Point(569, 25)
        Me.ComboCondition.Name = "ComboCondition"
        Me.ComboCondition.Size = New System.Drawing.Size(60, 21)
        Me.ComboCondition.TabIndex = 525
        '
        'ComboEducation
        '
        Me.ComboEducation.FormattingEnabled = True
        Me.ComboEducation.Items.AddRange(New Object() {"1 = ประถมศึกษา", "2 = มัธยมศึกษา", "3 = อนุปริญญา", "4 = ปริญญาตรี", "5 = ปริญญาโท", "6 = ปริญญาเอก"})
        Me.ComboEducation.Location = New System.Drawing.Point(570, 25)
        Me.ComboEducation.Name = "ComboEducation"
        Me.ComboEducation.Size = New System.Drawing.Size(167, 21)
        Me.ComboEducation.TabIndex = 524
        '
        'ComboMonth
        '
        Me.ComboMonth.FormattingEnabled = True
        Me.ComboMonth.Items.AddRange(New Object() {"01 = มรกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth.Location = New System.Drawing.Point(570, 25)
        Me.ComboMonth.Name = "ComboMonth"
        Me.ComboMonth.Size = New System.Drawing.Size(166, 21)
        Me.ComboMonth.TabIndex = 523
        '
        'ComboArprovince
        '
        Me.ComboArprovince.FormattingEnabled = True
        Me.ComboArprovince.Location = New System.Drawing.Point(570, 25)
        Me.ComboArprovince.Name = "ComboArprovince"
        Me.ComboArprovince.Size = New System.Drawing.Size(166, 21)
        Me.ComboArprovince.TabIndex = 522
        '
        'ComboArtype
        '
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"1 = องค์กร", "2 = บุคคล"})
        Me.ComboArtype.Location = New System.Drawing.Point(570, 25)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(166, 21)
        Me.ComboArtype.TabIndex = 520
        '
        'TxtCodeend
        '
        Me.TxtCodeend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend.Location = New System.Drawing.Point(570, 50)
        Me.TxtCodeend.MaxLength = 15
        Me.TxtCodeend.Name = "TxtCodeend"
        Me.TxtCodeend.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend.TabIndex = 511
        '
        'BtnSeekEnd
        '
        Me.BtnSeekEnd.Image = CType(resources.GetObject("BtnSeekEnd.Image"), System.Drawing.Image)
        Me.BtnSeekEnd.Location = New System.Drawing.Point(718, 49)
        Me.BtnSeekEnd.Name = "BtnSeekEnd"
        Me.BtnSeekEnd.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd.TabIndex = 512
        Me.BtnSeekEnd.TabStop = False
        Me.BtnSeekEnd.UseVisualStyleBackColor = True
        '
        'LabelEnd
        '
        Me.LabelEnd.AutoSize = True
        Me.LabelEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelEnd.Location = New System.Drawing.Point(463, 54)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(38, 13)
        Me.LabelEnd.TabIndex = 510
        Me.LabelEnd.Text = "ถึงรหัส"
        '
        'ComboHobby
        '
        Me.ComboHobby.FormattingEnabled = True
        Me.ComboHobby.Location = New System.Drawing.Point(570, 25)
        Me.ComboHobby.Name = "ComboHobby"
        Me.ComboHobby.Size = New System.Drawing.Size(166, 21)
        Me.ComboHobby.TabIndex = 509
        '
        'ComboOccupation
        '
        Me.ComboOccupation.FormattingEnabled = True
        Me.ComboOccupation.Location = New System.Drawing.Point(570, 25)
        Me.ComboOccupation.Name = "ComboOccupation"
        Me.ComboOccupation.Size = New System.Drawing.Size(166, 21)
        Me.ComboOccupation.TabIndex = 508
        '
        'ComboRelegation
        '
        Me.ComboRelegation.FormattingEnabled = True
        Me.ComboRelegation.Location = New System.Drawing.Point(570, 25)
        Me.ComboRelegation.Name = "ComboRelegation"
        Me.ComboRelegation.Size = New System.Drawing.Size(166, 21)
        Me.ComboRelegation.TabIndex = 507
        '
        'ComboOrigin
        '
        Me.ComboOrigin.FormattingEnabled = True
        Me.ComboOrigin.Location = New System.Drawing.Point(570, 25)
        Me.ComboOrigin.Name = "ComboOrigin"
        Me.ComboOrigin.Size = New System.Drawing.Size(166, 21)
        Me.ComboOrigin.TabIndex = 506
        '
        'ComboNationality
        '
        Me.ComboNationality.FormattingEnabled = True
        Me.ComboNationality.Location = New System.Drawing.Point(570, 25)
        Me.ComboNationality.Name = "ComboNationality"
        Me.ComboNationality.Size = New System.Drawing.Size(166, 21)
        Me.ComboNationality.TabIndex = 505
        '
        'ComboMarrystatus
        '
        Me.ComboMarrystatus.FormattingEnabled = True
        Me.ComboMarrystatus.Items.AddRange(New Object() {"1 = โสด", "2 = สมรส", "3 = หม้าย", "4 = หย่า", "5 = อื่นๆ"})
        Me.ComboMarrystatus.Location = New System.Drawing.Point(570, 25)
        Me.ComboMarrystatus.Name = "ComboMarrystatus"
        Me.ComboMarrystatus.Size = New System.Drawing.Size(166, 21)
        Me.ComboMarrystatus.TabIndex = 504
        '
        'ComboSex
        '
        Me.ComboSex.FormattingEnabled = True
        Me.ComboSex.Items.AddRange(New Object() {"M = ชาย", "F = หญิง"})
        Me.ComboSex.Location = New System.Drawing.Point(570, 25)
        Me.ComboSex.Name = "ComboSex"
        Me.ComboSex.Size = New System.Drawing.Size(166, 21)
        Me.ComboSex.TabIndex = 503
        '
        'LabelBegin
        '
        Me.LabelBegin.AutoSize = True
        Me.LabelBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelBegin.Location = New System.Drawing.Point(463, 29)
        Me.LabelBegin.Name = "LabelBegin"
        Me.LabelBegin.Size = New System.Drawing.Size(53, 13)
        Me.LabelBegin.TabIndex = 384
        Me.LabelBegin.Text = "ตั้งแต่รหัส"
        '
        'TxtCodebegin
        '
        Me.TxtCodebegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin.Location = New System.Drawing.Point(570, 25)
        Me.TxtCodebegin.MaxLength = 15
        Me.TxtCodebegin.Name = "TxtCodebegin"
        Me.TxtCodebegin.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin.TabIndex = 1
        '
        'BtnSeekBegin
        '
        Me.BtnSeekBegin.Image = CType(resources.GetObject("BtnSeekBegin.Image"), System.Drawing.Image)
        Me.BtnSeekBegin.Location = New System.Drawing.Point(718, 24)
        Me.BtnSeekBegin.Name = "BtnSeekBegin"
        Me.BtnSeekBegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin.TabIndex = 142
        Me.BtnSeekBegin.TabStop = False
        Me.BtnSeekBegin.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox.Controls.Add(Me.RadioButton19)
        Me.GroupBox.Controls.Add(Me.RadioButton18)
        Me.GroupBox.Controls.Add(Me.RadioButton17)
        Me.GroupBox.Controls.Add(Me.RadioButton16)
        Me.GroupBox.Controls.Add(Me.RadioButton15)
        Me.GroupBox.Controls.Add(Me.RadioButton14)
        Me.GroupBox.Controls.Add(Me.RadioButton13)
        Me.GroupBox.Controls.Add(Me.RadioButton12)
        Me.GroupBox.Controls.Add(Me.RadioButton11)
        Me.GroupBox.Controls.Add(Me.RadioButton10)
        Me.GroupBox.Controls.Add(Me.RadioButton9)
        Me.GroupBox.Controls.Add(Me.RadioButton8)
        Me.GroupBox.Controls.Add(Me.RadioButton7)
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(407, 500)
        Me.GroupBox.TabIndex = 386
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(6, 469)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(193, 17)
        Me.RadioButton19.TabIndex = 55
        Me.RadioButton19.Text = "รายงานสรุปการติดต่อตามงานอดิเรก"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(6, 444)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(181, 17)
        Me.RadioButton18.TabIndex = 54
        Me.RadioButton18.Text = "รายงานสรุปประวัติลูกค้าตามอาชีพ"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(6, 419)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(187, 17)
        Me.RadioButton17.TabIndex = 53
        Me.RadioButton17.Text = "รายงานสรุปประวัติลูกค้าตามศาสนา"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(6, 394)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(192, 17)
        Me.RadioButton16.TabIndex = 52
        Me.RadioButton16.Text = "รายงานสรุปประวัติลูกค้าตามเชื้อชาติ"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(6, 369)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(189, 17)
        Me.RadioButton15.TabIndex = 51
        Me.RadioButton15.Text = "รายงานสรุปประวัติลูกค้าตามสัญชาติ"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(6, 344)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(186, 17)
        Me.RadioButton14.TabIndex = 50
        Me.RadioButton14.Text = "รายงานสรุปประวัติลูกค้าตามรายได้"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(6, 319)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(226, 17)
        Me.RadioButton13.TabIndex = 49
        Me.RadioButton13.Text = "รายงานสรุปประวัติลูกค้าตามระดับการศึกษา"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(6, 294)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(249, 17)
        Me.RadioButton12.TabIndex = 48
        Me.RadioButton12.Text = "รายงานสรุปประวัติลูกค้าตามสถานะภาพการสมรส"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(6, 269)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(176, 17)
        Me.RadioButton11.TabIndex = 47
        Me.RadioButton11.Text = "รายงานสรุปประวัติลูกค้าตามเพศ"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(6, 244)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(188, 17)
        Me.RadioButton10.TabIndex = 46
        Me.RadioButton10.Text = "รายงานสรุปประวัติลูกค้าตามวันเกิด"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(6, 219)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(206, 17)
        Me.RadioButton9.TabIndex = 45
        Me.RadioButton9.Text = "รายงานสรุปประวัติลูกค้าตามสิ่งที่ไม่ชอบ"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(6, 194)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(193, 17)
        Me.RadioButton8.TabIndex = 44
        Me.RadioButton8.Text = "รายงานสรุปประวัติลูกค้าตามสิ่งที่ชอบ"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(6, 169)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(202, 17)
        Me.RadioButton7.TabIndex = 43
        Me.RadioButton7.Text = "รายงานสรุปประวัติลูกค้าตามชนิดข้อมูล"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(6, 144)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(220, 17)
        Me.RadioButton6.TabIndex = 42
        Me.RadioButton6.Text = "รายงานสรุปประวัติลูกค้าตามลักษณะธุระกิจ"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(6, 119)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton5.TabIndex = 41
        Me.RadioButton5.Text = "รายงานสรุปประวัติลูกค้าตามกลุ่มลูกค้า"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 94)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(186, 17)
        Me.RadioButton4.TabIndex = 40
        Me.RadioButton4.Text = "รายงานสรุปประวัติลูกค้าตามจังหวัด"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 69)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(205, 17)
        Me.RadioButton3.TabIndex = 39
        Me.RadioButton3.Text = "รายงานสรุปประวัติลูกค้าตามระดับลูกค้า"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 44)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(217, 17)
        Me.RadioButton2.TabIndex = 38
        Me.RadioButton2.Text = "รายงานสรุปประวัติลูกค้าตามประเภทลูกค้า"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(199, 17)
        Me.RadioButton1.TabIndex = 37
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปประวัติลูกค้าตามรหัสลูกค้า"
        Me.RadioButton1.UseVisualStyleBackColor = True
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
        Me.TabPage1.Controls.Add(Me.TxtIncomepermonth)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.ComboCondition)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.ComboEducation)
        Me.TabPage1.Controls.Add(Me.ComboMonth)
        Me.TabPage1.Controls.Add(Me.LabelBegin)
        Me.TabPage1.Controls.Add(Me.ComboArprovince)
        Me.TabPage1.Controls.Add(Me.BtnSeekBegin)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.TxtCodebegin)
        Me.TabPage1.Controls.Add(Me.TxtCodeend)
        Me.TabPage1.Controls.Add(Me.ComboSex)
        Me.TabPage1.Controls.Add(Me.BtnSeekEnd)
        Me.TabPage1.Controls.Add(Me.ComboMarrystatus)
        Me.TabPage1.Controls.Add(Me.LabelEnd)
        Me.TabPage1.Controls.Add(Me.ComboNationality)
        Me.TabPage1.Controls.Add(Me.ComboHobby)
        Me.TabPage1.Controls.Add(Me.ComboOrigin)
        Me.TabPage1.Controls.Add(Me.ComboOccupation)
        Me.TabPage1.Controls.Add(Me.ComboRelegation)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "เลือกรายงาน"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(790, 472)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'Frm_reparcode
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_reparcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานประวัติลูกค้า"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtIncomepermonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
