Partial Class Frm_repquotation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repquotation))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtCode3 = New System.Windows.Forms.TextBox
        Me.BtnSeek3 = New System.Windows.Forms.Button
        Me.TxtCode2 = New System.Windows.Forms.TextBox
        Me.BtnSeek2 = New System.Windows.Forms.Button
        Me.ComboPaystatus = New System.Windows.Forms.ComboBox
        Me.ComboSaletype = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboPresalestatus = New System.Windows.Forms.ComboBox
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelDes = New System.Windows.Forms.Label
        Me.Txtdaybegin = New DevExpress.XtraEditors.DateEdit
        Me.Txtdayend = New DevExpress.XtraEditors.DateEdit
        Me.TxtCode1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSeek1 = New System.Windows.Forms.Button
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolStrip.SuspendLayout()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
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
        'TxtCode3
        '
        Me.TxtCode3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode3.Location = New System.Drawing.Point(588, 107)
        Me.TxtCode3.MaxLength = 15
        Me.TxtCode3.Name = "TxtCode3"
        Me.TxtCode3.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode3.TabIndex = 446
        '
        'BtnSeek3
        '
        Me.BtnSeek3.Image = CType(resources.GetObject("BtnSeek3.Image"), System.Drawing.Image)
        Me.BtnSeek3.Location = New System.Drawing.Point(774, 53)
        Me.BtnSeek3.Name = "BtnSeek3"
        Me.BtnSeek3.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek3.TabIndex = 447
        Me.BtnSeek3.TabStop = False
        Me.BtnSeek3.UseVisualStyleBackColor = True
        '
        'TxtCode2
        '
        Me.TxtCode2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode2.Location = New System.Drawing.Point(588, 133)
        Me.TxtCode2.MaxLength = 15
        Me.TxtCode2.Name = "TxtCode2"
        Me.TxtCode2.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode2.TabIndex = 444
        '
        'BtnSeek2
        '
        Me.BtnSeek2.Image = CType(resources.GetObject("BtnSeek2.Image"), System.Drawing.Image)
        Me.BtnSeek2.Location = New System.Drawing.Point(774, 27)
        Me.BtnSeek2.Name = "BtnSeek2"
        Me.BtnSeek2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek2.TabIndex = 445
        Me.BtnSeek2.TabStop = False
        Me.BtnSeek2.UseVisualStyleBackColor = True
        '
        'ComboPaystatus
        '
        Me.ComboPaystatus.FormattingEnabled = True
        Me.ComboPaystatus.Items.AddRange(New Object() {"1 = ชำระครบ", "2 = ยังไม่ชำระ", "3 = ชำระบางส่วน"})
        Me.ComboPaystatus.Location = New System.Drawing.Point(588, 186)
        Me.ComboPaystatus.Name = "ComboPaystatus"
        Me.ComboPaystatus.Size = New System.Drawing.Size(180, 21)
        Me.ComboPaystatus.TabIndex = 443
        '
        'ComboSaletype
        '
        Me.ComboSaletype.FormattingEnabled = True
        Me.ComboSaletype.Items.AddRange(New Object() {"1 = สด", "2 = เชื่อ", "3 = ฟรี", "4 = อื่นๆ"})
        Me.ComboSaletype.Location = New System.Drawing.Point(588, 240)
        Me.ComboSaletype.Name = "ComboSaletype"
        Me.ComboSaletype.Size = New System.Drawing.Size(180, 21)
        Me.ComboSaletype.TabIndex = 442
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(472, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 441
        Me.Label4.Text = "รหัสลูกค้า"
        '
        'ComboPresalestatus
        '
        Me.ComboPresalestatus.FormattingEnabled = True
        Me.ComboPresalestatus.Items.AddRange(New Object() {"ALL", "1 = เสนอราคา", "2 = รออนุมัติ", "3 = อนุมัติ", "4 = ไม่อนุมัติ"})
        Me.ComboPresalestatus.Location = New System.Drawing.Point(588, 213)
        Me.ComboPresalestatus.Name = "ComboPresalestatus"
        Me.ComboPresalestatus.Size = New System.Drawing.Size(180, 21)
        Me.ComboPresalestatus.TabIndex = 439
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(588, 159)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboTaxtype.TabIndex = 387
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(472, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 384
        Me.Label3.Text = "สถานะ"
        '
        'LabelDes
        '
        Me.LabelDes.AutoSize = True
        Me.LabelDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelDes.Location = New System.Drawing.Point(585, 264)
        Me.LabelDes.Name = "LabelDes"
        Me.LabelDes.Size = New System.Drawing.Size(63, 13)
        Me.LabelDes.TabIndex = 383
        Me.LabelDes.Text = "XXXXXXXX"
        Me.LabelDes.Visible = False
        '
        'Txtdaybegin
        '
        Me.Txtdaybegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdaybegin.Location = New System.Drawing.Point(588, 30)
        Me.Txtdaybegin.Name = "Txtdaybegin"
        Me.Txtdaybegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdaybegin.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdaybegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdaybegin.Size = New System.Drawing.Size(180, 20)
        Me.Txtdaybegin.TabIndex = 0
        '
        'Txtdayend
        '
        Me.Txtdayend.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdayend.Location = New System.Drawing.Point(588, 55)
        Me.Txtdayend.Name = "Txtdayend"
        Me.Txtdayend.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdayend.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdayend.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdayend.Size = New System.Drawing.Size(180, 20)
        Me.Txtdayend.TabIndex = 1
        '
        'TxtCode1
        '
        Me.TxtCode1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode1.Location = New System.Drawing.Point(588, 81)
        Me.TxtCode1.MaxLength = 15
        Me.TxtCode1.Name = "TxtCode1"
        Me.TxtCode1.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(472, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 351
        Me.Label2.Text = "ถึงวันที่"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(472, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 350
        Me.Label1.Text = "ตั้งแต่วันที่"
        '
        'BtnSeek1
        '
        Me.BtnSeek1.Image = CType(resources.GetObject("BtnSeek1.Image"), System.Drawing.Image)
        Me.BtnSeek1.Location = New System.Drawing.Point(774, 79)
        Me.BtnSeek1.Name = "BtnSeek1"
        Me.BtnSeek1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek1.TabIndex = 142
        Me.BtnSeek1.TabStop = False
        Me.BtnSeek1.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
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
        Me.GroupBox.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(393, 502)
        Me.GroupBox.TabIndex = 384
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 349)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(165, 17)
        Me.RadioButton14.TabIndex = 13
        Me.RadioButton14.Text = "พิมพ์จ่าหน้าซองสำหรับส่งสินค้า"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(12, 324)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(248, 17)
        Me.RadioButton13.TabIndex = 12
        Me.RadioButton13.Text = "รายงานสรุปยอดขายตามรหัสพนักงานขายทั้งหมด"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 299)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(188, 17)
        Me.RadioButton12.TabIndex = 11
        Me.RadioButton12.Text = "รายงานสรุปยอดขายตามรหัสทีมขาย"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 274)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(215, 17)
        Me.RadioButton11.TabIndex = 10
        Me.RadioButton11.Text = "รายงานสรุปยอดขายตามรหัสพนักงานขาย"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 249)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(250, 17)
        Me.RadioButton10.TabIndex = 9
        Me.RadioButton10.Text = "รายงานสรุปใบเสนอราคาตามสถานะการชำระเงิน"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 224)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(211, 17)
        Me.RadioButton9.TabIndex = 8
        Me.RadioButton9.Text = "รายงานสรุปใบเสนอราคาตามรหัสทีมขาย"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 199)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(238, 17)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.Text = "รายงานสรุปใบเสนอราคาตามรหัสพนักงานขาย"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 174)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(204, 17)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.Text = "รายงานสรุปใบเสนอราคาตามรหัสลูกค้า"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 149)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(252, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "รายงานสรุปใบเสนอราคาตามวันที่กำหนดส่งสินค้า"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 124)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(256, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "รายงานสรุปใบเสนอราคาตามวันที่กำหนดชำระเงิน"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 99)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(218, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "รายงานสรุปใบเสนอราคาตามชนิดการขาย"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 74)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(207, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "รายงานสรุปใบเสนอราคาตามชนิดข้อมูล"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 49)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(202, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "รายงานสรุปใบเสนอราคาตามชนิดภาษี"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(184, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปใบเสนอราคาประจำวัน"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(472, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 448
        Me.Label5.Text = "ตั้งแต่รหัส"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 386
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.BtnSeek3)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.BtnSeek2)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.BtnSeek1)
        Me.TabPage1.Controls.Add(Me.TxtCode3)
        Me.TabPage1.Controls.Add(Me.LabelDes)
        Me.TabPage1.Controls.Add(Me.ComboPaystatus)
        Me.TabPage1.Controls.Add(Me.Txtdayend)
        Me.TabPage1.Controls.Add(Me.Txtdaybegin)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtCode1)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.ComboPresalestatus)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtCode2)
        Me.TabPage1.Controls.Add(Me.ComboSaletype)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงาน"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(472, 307)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 455
        Me.Label12.Text = "ชนิดภาษี"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(472, 284)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 454
        Me.Label11.Text = "ชนิดข้อมูล"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(472, 264)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 453
        Me.Label10.Text = "ชนิดการขาย"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(472, 243)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 13)
        Me.Label9.TabIndex = 452
        Me.Label9.Text = "สถานะการชำระเงิน"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(472, 216)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 451
        Me.Label8.Text = "รหัสพนักงานขาย"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(472, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 450
        Me.Label7.Text = "รหัสทีมขาย"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(472, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 449
        Me.Label6.Text = "ถึงรหัส"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(786, 468)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 391
        Me.PictureBox1.TabStop = False
        '
        'Frm_repquotation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repquotation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานสรุปใบเสนอราคา"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
