Partial Class Frm_calendar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_calendar))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.LabelApportstatus = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.LabelLocation = New System.Windows.Forms.Label
        Me.LabelFax = New System.Windows.Forms.Label
        Me.LabelDocno = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.LabelSubject = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelMobile = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.LabelDate = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.LabelTel = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.LabelArname = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtCurrday = New DevExpress.XtraEditors.DateEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboCurrmonth = New System.Windows.Forms.ComboBox
        Me.TxtCurryear = New System.Windows.Forms.TextBox
        Me.GridControlCalendar = New DevExpress.XtraGrid.GridControl
        Me.GridViewCalendar = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Mon = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Tue = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Wed = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Thu = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Fri = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Sat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Sun = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridControlCurrday = New DevExpress.XtraGrid.GridControl
        Me.GridViewCurrday = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Times = New DevExpress.XtraGrid.Columns.GridColumn
        Me.S = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
        Me.Subject = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Appointstatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.PanelDay = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel = New System.Windows.Forms.Panel
        Me.LabelCurrmonth = New System.Windows.Forms.Label
        Me.Lb37 = New System.Windows.Forms.Label
        Me.Btn37 = New System.Windows.Forms.Button
        Me.Lb36 = New System.Windows.Forms.Label
        Me.Btn36 = New System.Windows.Forms.Button
        Me.Lb35 = New System.Windows.Forms.Label
        Me.Btn35 = New System.Windows.Forms.Button
        Me.Lb34 = New System.Windows.Forms.Label
        Me.Btn34 = New System.Windows.Forms.Button
        Me.Lb33 = New System.Windows.Forms.Label
        Me.Btn33 = New System.Windows.Forms.Button
        Me.Lb32 = New System.Windows.Forms.Label
        Me.Btn32 = New System.Windows.Forms.Button
        Me.Lb31 = New System.Windows.Forms.Label
        Me.Btn31 = New System.Windows.Forms.Button
        Me.Lb30 = New System.Windows.Forms.Label
        Me.Btn30 = New System.Windows.Forms.Button
        Me.Lb29 = New System.Windows.Forms.Label
        Me.Btn29 = New System.Windows.Forms.Button
        Me.Lb28 = New System.Windows.Forms.Label
        Me.Btn28 = New System.Windows.Forms.Button
        Me.Lb27 = New System.Windows.Forms.Label
        Me.Btn27 = New System.Windows.Forms.Button
        Me.Lb26 = New System.Windows.Forms.Label
        Me.Btn26 = New System.Windows.Forms.Button
        Me.Lb25 = New System.Windows.Forms.Label
        Me.Btn25 = New System.Windows.Forms.Button
        Me.Lb24 = New System.Windows.Forms.Label
        Me.Btn24 = New System.Windows.Forms.Button
        Me.Lb23 = New System.Windows.Forms.Label
        Me.Btn23 = New System.Windows.Forms.Button
        Me.Lb22 = New System.Windows.Forms.Label
        Me.Btn22 = New System.Windows.Forms.Button
        Me.Lb21 = New System.Windows.Forms.Label
        Me.Btn21 = New System.Windows.Forms.Button
        Me.Lb20 = New System.Windows.Forms.Label
        Me.Btn20 = New System.Windows.Forms.Button
        Me.Lb19 = New System.Windows.Forms.Label
        Me.Btn19 = New System.Windows.Forms.Button
        Me.Lb18 = New System.Windows.Forms.Label
        Me.Btn18 = New System.Windows.Forms.Button
        Me.Lb17 = New System.Windows.Forms.Label
        Me.Btn17 = New System.Windows.Forms.Button
        Me.Lb16 = New System.Windows.Forms.Label
        Me.Btn16 = New System.Windows.Forms.Button
        Me.Lb15 = New System.Windows.Forms.Label
        Me.Btn15 = New System.Windows.Forms.Button
        Me.Lb14 = New System.Windows.Forms.Label
        Me.Btn14 = New System.Windows.Forms.Button
        Me.Lb13 = New System.Windows.Forms.Label
        Me.Btn13 = New System.Windows.Forms.Button
        Me.Lb12 = New System.Windows.Forms.Label
        Me.Btn12 = New System.Windows.Forms.Button
        Me.Lb11 = New System.Windows.Forms.Label
        Me.Btn11 = New System.Windows.Forms.Button
        Me.Lb10 = New System.Windows.Forms.Label
        Me.Btn10 = New System.Windows.Forms.Button
        Me.Lb09 = New System.Windows.Forms.Label
        Me.Btn09 = New System.Windows.Forms.Button
        Me.Lb08 = New System.Windows.Forms.Label
        Me.Btn08 = New System.Windows.Forms.Button
        Me.Lb07 = New System.Windows.Forms.Label
        Me.Btn07 = New System.Windows.Forms.Button
        Me.Lb06 = New System.Windows.Forms.Label
        Me.Btn06 = New System.Windows.Forms.Button
        Me.Lb05 = New System.Windows.Forms.Label
        Me.Btn05 = New System.Windows.Forms.Button
        Me.Lb04 = New System.Windows.Forms.Label
        Me.Btn04 = New System.Windows.Forms.Button
        Me.Lb03 = New System.Windows.Forms.Label
        Me.Btn03 = New System.Windows.Forms.Button
        Me.Lb02 = New System.Windows.Forms.Label
        Me.Btn02 = New System.Windows.Forms.Button
        Me.Lb01 = New System.Windows.Forms.Label
        Me.Btn01 = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintForm = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCurrday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCurrday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCurrday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCurrday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.PanelDay.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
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
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.TxtCurrday)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.ComboCurrmonth)
        Me.TabPage1.Controls.Add(Me.TxtCurryear)
        Me.TabPage1.Controls.Add(Me.GridControlCalendar)
        Me.TabPage1.Controls.Add(Me.GridControlCurrday)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Day View"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.LabelApportstatus)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.LabelLocation)
        Me.GroupBox1.Controls.Add(Me.LabelFax)
        Me.GroupBox1.Controls.Add(Me.LabelDocno)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.LabelSubject)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.LabelMobile)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.LabelDate)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.LabelTel)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.LabelArname)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Location = New System.Drawing.Point(564, 219)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(262, 287)
        Me.GroupBox1.TabIndex = 441
        Me.GroupBox1.TabStop = False
        '
        'PictureBox
        '
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), System.Drawing.Image)
        Me.PictureBox.Location = New System.Drawing.Point(206, 231)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox.TabIndex = 441
        Me.PictureBox.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(5, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 423
        Me.Label10.Text = "เลขที่เอกสาร"
        '
        'LabelApportstatus
        '
        Me.LabelApportstatus.AutoSize = True
        Me.LabelApportstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelApportstatus.Location = New System.Drawing.Point(72, 244)
        Me.LabelApportstatus.Name = "LabelApportstatus"
        Me.LabelApportstatus.Size = New System.Drawing.Size(35, 13)
        Me.LabelApportstatus.TabIndex = 438
        Me.LabelApportstatus.Text = "XXXX"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(5, 244)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 13)
        Me.Label25.TabIndex = 437
        Me.Label25.Text = "สถานะ"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(6, 116)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 13)
        Me.Label27.TabIndex = 440
        Me.Label27.Text = "สถานที่"
        '
        'LabelLocation
        '
        Me.LabelLocation.AutoSize = True
        Me.LabelLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelLocation.Location = New System.Drawing.Point(72, 116)
        Me.LabelLocation.Name = "LabelLocation"
        Me.LabelLocation.Size = New System.Drawing.Size(35, 13)
        Me.LabelLocation.TabIndex = 439
        Me.LabelLocation.Text = "XXXX"
        '
        'LabelFax
        '
        Me.LabelFax.AutoSize = True
        Me.LabelFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelFax.Location = New System.Drawing.Point(72, 218)
        Me.LabelFax.Name = "LabelFax"
        Me.LabelFax.Size = New System.Drawing.Size(35, 13)
        Me.LabelFax.TabIndex = 436
        Me.LabelFax.Text = "XXXX"
        '
        'LabelDocno
        '
        Me.LabelDocno.AutoSize = True
        Me.LabelDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelDocno.Location = New System.Drawing.Point(71, 16)
        Me.LabelDocno.Name = "LabelDocno"
        Me.LabelDocno.Size = New System.Drawing.Size(35, 13)
        Me.LabelDocno.TabIndex = 425
        Me.LabelDocno.Text = "XXXX"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(5, 218)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 434
        Me.Label21.Text = "แฟกซ์"
        '
        'LabelSubject
        '
        Me.LabelSubject.AutoSize = True
        Me.LabelSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelSubject.Location = New System.Drawing.Point(10, 66)
        Me.LabelSubject.Name = "LabelSubject"
        Me.LabelSubject.Size = New System.Drawing.Size(35, 13)
        Me.LabelSubject.TabIndex = 426
        Me.LabelSubject.Text = "XXXX"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(5, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 13)
        Me.Label11.TabIndex = 424
        Me.Label11.Text = "หัวข้อการนัด"
        '
        'LabelMobile
        '
        Me.LabelMobile.AutoSize = True
        Me.LabelMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelMobile.Location = New System.Drawing.Point(72, 194)
        Me.LabelMobile.Name = "LabelMobile"
        Me.LabelMobile.Size = New System.Drawing.Size(35, 13)
        Me.LabelMobile.TabIndex = 435
        Me.LabelMobile.Text = "XXXX"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(5, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 427
        Me.Label14.Text = "วันที่ - เวลา"
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelDate.Location = New System.Drawing.Point(72, 92)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(35, 13)
        Me.LabelDate.TabIndex = 428
        Me.LabelDate.Text = "XXXX"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(6, 194)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 13)
        Me.Label20.TabIndex = 433
        Me.Label20.Text = "มือถือ"
        '
        'LabelTel
        '
        Me.LabelTel.AutoSize = True
        Me.LabelTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelTel.Location = New System.Drawing.Point(72, 167)
        Me.LabelTel.Name = "LabelTel"
        Me.LabelTel.Size = New System.Drawing.Size(35, 13)
        Me.LabelTel.TabIndex = 432
        Me.LabelTel.Text = "XXXX"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(5, 167)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 430
        Me.Label17.Text = "โทรศัพท์"
        '
        'LabelArname
        '
        Me.LabelArname.AutoSize = True
        Me.LabelArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelArname.Location = New System.Drawing.Point(72, 140)
        Me.LabelArname.Name = "LabelArname"
        Me.LabelArname.Size = New System.Drawing.Size(35, 13)
        Me.LabelArname.TabIndex = 431
        Me.LabelArname.Text = "XXXX"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(5, 140)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 429
        Me.Label16.Text = "ชื่อลูกค้า"
        '
        'TxtCurrday
        '
        Me.TxtCurrday.EditValue = Nothing
        Me.TxtCurrday.Location = New System.Drawing.Point(677, 193)
        Me.TxtCurrday.Name = "TxtCurrday"
        Me.TxtCurrday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCurrday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.TxtCurrday.Size = New System.Drawing.Size(149, 20)
        Me.TxtCurrday.TabIndex = 0
        Me.TxtCurrday.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(708, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "ปี"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(561, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 422
        Me.Label8.Text = "เดือน"
        '
        'ComboCurrmonth
        '
        Me.ComboCurrmonth.FormattingEnabled = True
        Me.ComboCurrmonth.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.ComboCurrmonth.Location = New System.Drawing.Point(612, 12)
        Me.ComboCurrmonth.Name = "ComboCurrmonth"
        Me.ComboCurrmonth.Size = New System.Drawing.Size(90, 21)
        Me.ComboCurrmonth.TabIndex = 2
        Me.ComboCurrmonth.Text = "01"
        '
        'TxtCurryear
        '
        Me.TxtCurryear.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCurryear.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCurryear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCurryear.Location = New System.Drawing.Point(738, 13)
        Me.TxtCurryear.MaxLength = 4
        Me.TxtCurryear.Name = "TxtCurryear"
        Me.TxtCurryear.Size = New System.Drawing.Size(88, 20)
        Me.TxtCurryear.TabIndex = 3
        Me.TxtCurryear.Text = "2551"
        '
        'GridControlCalendar
        '
        Me.GridControlCalendar.Location = New System.Drawing.Point(564, 43)
        Me.GridControlCalendar.MainView = Me.GridViewCalendar
        Me.GridControlCalendar.Name = "GridControlCalendar"
        Me.GridControlCalendar.Size = New System.Drawing.Size(262, 170)
        Me.GridControlCalendar.TabIndex = 5
        Me.GridControlCalendar.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCalendar})
        '
        'GridViewCalendar
        '
        Me.GridViewCalendar.Appearance.FocusedCell.BackColor = System.Drawing.Color.CornflowerBlue
        Me.GridViewCalendar.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.CornflowerBlue
        Me.GridViewCalendar.Appearance.FocusedCell.BorderColor = System.Drawing.Color.CornflowerBlue
        Me.GridViewCalendar.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCalendar.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Transparent
        Me.GridViewCalendar.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCalendar.Appearance.FocusedCell.Options.UseBorderColor = True
        Me.GridViewCalendar.Appearance.FocusedCell.Options.UseFont = True
        Me.GridViewCalendar.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCalendar.Appearance.FocusedRow.BackColor = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.FocusedRow.BorderColor = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCalendar.Appearance.FocusedRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCalendar.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCalendar.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.GridViewCalendar.Appearance.FocusedRow.Options.UseFont = True
        Me.GridViewCalendar.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCalendar.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCalendar.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Green
        Me.GridViewCalendar.Appearance.GroupPanel.Options.UseFont = True
        Me.GridViewCalendar.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCalendar.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.HideSelectionRow.BackColor2 = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.HideSelectionRow.BorderColor = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCalendar.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCalendar.Appearance.HideSelectionRow.Options.UseBorderColor = True
        Me.GridViewCalendar.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCalendar.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCalendar.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCalendar.Appearance.Row.Options.UseFont = True
        Me.GridViewCalendar.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCalendar.Appearance.SelectedRow.BackColor = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.SelectedRow.BorderColor = System.Drawing.Color.White
        Me.GridViewCalendar.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCalendar.Appearance.SelectedRow.Options.UseBorderColor = True
        Me.GridViewCalendar.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Mon, Me.Tue, Me.Wed, Me.Thu, Me.Fri, Me.Sat, Me.Sun})
        Me.GridViewCalendar.GridControl = Me.GridControlCalendar
        Me.GridViewCalendar.Name = "GridViewCalendar"
        Me.GridViewCalendar.OptionsBehavior.AllowPartialRedrawOnScrolling = False
        Me.GridViewCalendar.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCalendar.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GridViewCalendar.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCalendar.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewCalendar.OptionsCustomization.AllowFilter = False
        Me.GridViewCalendar.OptionsCustomization.AllowGroup = False
        Me.GridViewCalendar.OptionsCustomization.AllowSort = False
        Me.GridViewCalendar.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.GridViewCalendar.OptionsSelection.UseIndicatorForSelection = False
        Me.GridViewCalendar.OptionsView.ShowIndicator = False
        '
        'Mon
        '
        Me.Mon.Caption = "จ"
        Me.Mon.FieldName = "Mon"
        Me.Mon.Name = "Mon"
        Me.Mon.OptionsColumn.AllowEdit = False
        Me.Mon.OptionsColumn.ReadOnly = True
        Me.Mon.Visible = True
        Me.Mon.VisibleIndex = 0
        '
        'Tue
        '
        Me.Tue.Caption = "อ"
        Me.Tue.FieldName = "Tue"
        Me.Tue.Name = "Tue"
        Me.Tue.OptionsColumn.AllowEdit = False
        Me.Tue.OptionsColumn.ReadOnly = True
        Me.Tue.Visible = True
        Me.Tue.VisibleIndex = 1
        '
        'Wed
        '
        Me.Wed.Caption = "พ"
        Me.Wed.FieldName = "Wed"
        Me.Wed.Name = "Wed"
        Me.Wed.OptionsColumn.AllowEdit = False
        Me.Wed.OptionsColumn.ReadOnly = True
        Me.Wed.Visible = True
        Me.Wed.VisibleIndex = 2
        '
        'Thu
        '
        Me.Thu.Caption = "พฤ"
        Me.Thu.FieldName = "Thu"
        Me.Thu.Name = "Thu"
        Me.Thu.OptionsColumn.AllowEdit = False
        Me.Thu.OptionsColumn.ReadOnly = True
        Me.Thu.Visible = True
        Me.Thu.VisibleIndex = 3
        '
        'Fri
        '
        Me.Fri.Caption = "ศ"
        Me.Fri.FieldName = "Fri"
        Me.Fri.Name = "Fri"
        Me.Fri.OptionsColumn.AllowEdit = False
        Me.Fri.OptionsColumn.ReadOnly = True
        Me.Fri.Visible = True
        Me.Fri.VisibleIndex = 4
        '
        'Sat
        '
        Me.Sat.Caption = "ส"
        Me.Sat.FieldName = "Sat"
        Me.Sat.Name = "Sat"
        Me.Sat.OptionsColumn.AllowEdit = False
        Me.Sat.OptionsColumn.ReadOnly = True
        Me.Sat.Visible = True
        Me.Sat.VisibleIndex = 5
        '
        'Sun
        '
        Me.Sun.Caption = "อา"
        Me.Sun.FieldName = "Sun"
        Me.Sun.Name = "Sun"
        Me.Sun.OptionsColumn.AllowEdit = False
        Me.Sun.OptionsColumn.ReadOnly = True
        Me.Sun.Visible = True
        Me.Sun.VisibleIndex = 6
        '
        'GridControlCurrday
        '
        Me.GridControlCurrday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GridControlCurrday.Location = New System.Drawing.Point(8, 12)
        Me.GridControlCurrday.MainView = Me.GridViewCurrday
        Me.GridControlCurrday.Name = "GridControlCurrday"
        Me.GridControlCurrday.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1})
        Me.GridControlCurrday.Size = New System.Drawing.Size(550, 494)
        Me.GridControlCurrday.TabIndex = 4
        Me.GridControlCurrday.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCurrday})
        '
        'GridViewCurrday
        '
        Me.GridViewCurrday.Appearance.FocusedCell.BackColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.FocusedCell.BackColor2 = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.FocusedCell.BorderColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.GridViewCurrday.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCurrday.Appearance.FocusedCell.Options.UseBorderColor = True
        Me.GridViewCurrday.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCurrday.Appearance.FocusedRow.BackColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.FocusedRow.BorderColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCurrday.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCurrday.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCurrday.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.GridViewCurrday.Appearance.FocusedRow.Options.UseFont = True
        Me.GridViewCurrday.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCurrday.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCurrday.Appearance.GroupPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCurrday.Appearance.GroupPanel.Options.UseFont = True
        Me.GridViewCurrday.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCurrday.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCurrday.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewCurrday.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCurrday.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.HideSelectionRow.BackColor2 = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.HideSelectionRow.BorderColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCurrday.Appearance.HideSelectionRow.Options.UseBorderColor = True
        Me.GridViewCurrday.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridViewCurrday.Appearance.Preview.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridViewCurrday.Appearance.Preview.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridViewCurrday.Appearance.Preview.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCurrday.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCurrday.Appearance.Preview.Options.UseBorderColor = True
        Me.GridViewCurrday.Appearance.Preview.Options.UseFont = True
        Me.GridViewCurrday.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridViewCurrday.Appearance.Row.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridViewCurrday.Appearance.Row.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridViewCurrday.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewCurrday.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCurrday.Appearance.Row.Options.UseBorderColor = True
        Me.GridViewCurrday.Appearance.Row.Options.UseFont = True
        Me.GridViewCurrday.Appearance.SelectedRow.BackColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.SelectedRow.BackColor2 = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.SelectedRow.BorderColor = System.Drawing.Color.Blue
        Me.GridViewCurrday.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCurrday.Appearance.SelectedRow.Options.UseBorderColor = True
        Me.GridViewCurrday.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Times, Me.S, Me.Subject, Me.Days, Me.Docno, Me.Appointstatus})
        Me.GridViewCurrday.GridControl = Me.GridControlCurrday
        Me.GridViewCurrday.GroupPanelText = "01 มกราคม 2551"
        Me.GridViewCurrday.Name = "GridViewCurrday"
        Me.GridViewCurrday.OptionsBehavior.Editable = False
        Me.GridViewCurrday.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCurrday.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewCurrday.OptionsCustomization.AllowFilter = False
        Me.GridViewCurrday.OptionsCustomization.AllowGroup = False
        Me.GridViewCurrday.OptionsCustomization.AllowRowSizing = True
        Me.GridViewCurrday.OptionsCustomization.AllowSort = False
        Me.GridViewCurrday.RowHeight = 50
        '
        'Times
        '
        Me.Times.Caption = "เวลา"
        Me.Times.FieldName = "Times"
        Me.Times.Name = "Times"
        Me.Times.OptionsColumn.AllowEdit = False
        Me.Times.OptionsColumn.AllowFocus = False
        Me.Times.Visible = True
        Me.Times.VisibleIndex = 0
        Me.Times.Width = 67
        '
        'S
        '
        Me.S.Caption = " "
        Me.S.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.S.FieldName = "S"
        Me.S.Name = "S"
        Me.S.OptionsColumn.AllowEdit = False
        Me.S.OptionsColumn.AllowFocus = False
        Me.S.UnboundType = DevExpress.Data.UnboundColumnType.[Object]
        Me.S.Visible = True
        Me.S.VisibleIndex = 1
        Me.S.Width = 21
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
        '
        'Subject
        '
        Me.Subject.Caption = "หัวข้อการนัดหมาย"
        Me.Subject.FieldName = "Subject"
        Me.Subject.Name = "Subject"
        Me.Subject.OptionsColumn.AllowEdit = False
        Me.Subject.OptionsColumn.AllowFocus = False
        Me.Subject.Visible = True
        Me.Subject.VisibleIndex = 2
        Me.Subject.Width = 326
        '
        'Days
        '
        Me.Days.Caption = "Days"
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        '
        'Docno
        '
        Me.Docno.Caption = "Docno"
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        '
        'Appointstatus
        '
        Me.Appointstatus.Caption = "Appointstatus"
        Me.Appointstatus.FieldName = "Appointstatus"
        Me.Appointstatus.Name = "Appointstatus"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PanelDay)
        Me.TabPage2.Controls.Add(Me.Panel)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(834, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Month View"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PanelDay
        '
        Me.PanelDay.BackColor = System.Drawing.Color.Green
        Me.PanelDay.Controls.Add(Me.Label7)
        Me.PanelDay.Controls.Add(Me.Label6)
        Me.PanelDay.Controls.Add(Me.Label5)
        Me.PanelDay.Controls.Add(Me.Label4)
        Me.PanelDay.Controls.Add(Me.Label3)
        Me.PanelDay.Controls.Add(Me.Label2)
        Me.PanelDay.Controls.Add(Me.Label1)
        Me.PanelDay.Location = New System.Drawing.Point(8, 7)
        Me.PanelDay.Name = "PanelDay"
        Me.PanelDay.Size = New System.Drawing.Size(818, 32)
        Me.PanelDay.TabIndex = 349
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Green
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(740, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "อาทิตย์"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Green
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(627, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "เสาร์"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Green
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(513, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "ศุกร์"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Green
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(385, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "พฤหัสบดี"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Green
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(282, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "พุธ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Green
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(163, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "อังคาร"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Green
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(41, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "จันทร์"
        '
        'Panel
        '
        Me.Panel.BackColor = System.Drawing.Color.LightYellow
        Me.Panel.Controls.Add(Me.LabelCurrmonth)
        Me.Panel.Controls.Add(Me.Lb37)
        Me.Panel.Controls.Add(Me.Btn37)
        Me.Panel.Controls.Add(Me.Lb36)
        Me.Panel.Controls.Add(Me.Btn36)
        Me.Panel.Controls.Add(Me.Lb35)
        Me.Panel.Controls.Add(Me.Btn35)
        Me.Panel.Controls.Add(Me.Lb34)
        Me.Panel.Controls.Add(Me.Btn34)
        Me.Panel.Controls.Add(Me.Lb33)
        Me.Panel.Controls.Add(Me.Btn33)
        Me.Panel.Controls.Add(Me.Lb32)
        Me.Panel.Controls.Add(Me.Btn32)
        Me.Panel.Controls.Add(Me.Lb31)
        Me.Panel.Controls.Add(Me.Btn31)
        Me.Panel.Controls.Add(Me.Lb30)
        Me.Panel.Controls.Add(Me.Btn30)
        Me.Panel.Controls.Add(Me.Lb29)
        Me.Panel.Controls.Add(Me.Btn29)
        Me.Panel.Controls.Add(Me.Lb28)
        Me.Panel.Controls.Add(Me.Btn28)
        Me.Panel.Controls.Add(Me.Lb27)
        Me.Panel.Controls.Add(Me.Btn27)
        Me.Panel.Controls.Add(Me.Lb26)
        Me.Panel.Controls.Add(Me.Btn26)
        Me.Panel.Controls.Add(Me.Lb25)
        Me.Panel.Controls.Add(Me.Btn25)
        Me.Panel.Controls.Add(Me.Lb24)
        Me.Panel.Controls.Add(Me.Btn24)
        Me.Panel.Controls.Add(Me.Lb23)
        Me.Panel.Controls.Add(Me.Btn23)
        Me.Panel.Controls.Add(Me.Lb22)
        Me.Panel.Controls.Add(Me.Btn22)
        Me.Panel.Controls.Add(Me.Lb21)
        Me.Panel.Controls.Add(Me.Btn21)
        Me.Panel.Controls.Add(Me.Lb20)
        Me.Panel.Controls.Add(Me.Btn20)
        Me.Panel.Controls.Add(Me.Lb19)
        Me.Panel.Controls.Add(Me.Btn19)
        Me.Panel.Controls.Add(Me.Lb18)
        Me.Panel.Controls.Add(Me.Btn18)
        Me.Panel.Controls.Add(Me.Lb17)
        Me.Panel.Controls.Add(Me.Btn17)
        Me.Panel.Controls.Add(Me.Lb16)
        Me.Panel.Controls.Add(Me.Btn16)
        Me.Panel.Controls.Add(Me.Lb15)
        Me.Panel.Controls.Add(Me.Btn15)
        Me.Panel.Controls.Add(Me.Lb14)
        Me.Panel.Controls.Add(Me.Btn14)
        Me.Panel.Controls.Add(Me.Lb13)
        Me.Panel.Controls.Add(Me.Btn13)
        Me.Panel.Controls.Add(Me.Lb12)
        Me.Panel.Controls.Add(Me.Btn12)
        Me.Panel.Controls.Add(Me.Lb11)
        Me.Panel.Controls.Add(Me.Btn11)
        Me.Panel.Controls.Add(Me.Lb10)
        Me.Panel.Controls.Add(Me.Btn10)
        Me.Panel.Controls.Add(Me.Lb09)
        Me.Panel.Controls.Add(Me.Btn09)
        Me.Panel.Controls.Add(Me.Lb08)
        Me.Panel.Controls.Add(Me.Btn08)
        Me.Panel.Controls.Add(Me.Lb07)
        Me.Panel.Controls.Add(Me.Btn07)
        Me.Panel.Controls.Add(Me.Lb06)
        Me.Panel.Controls.Add(Me.Btn06)
        Me.Panel.Controls.Add(Me.Lb05)
        Me.Panel.Controls.Add(Me.Btn05)
        Me.Panel.Controls.Add(Me.Lb04)
        Me.Panel.Controls.Add(Me.Btn04)
        Me.Panel.Controls.Add(Me.Lb03)
        Me.Panel.Controls.Add(Me.Btn03)
        Me.Panel.Controls.Add(Me.Lb02)
        Me.Panel.Controls.Add(Me.Btn02)
        Me.Panel.Controls.Add(Me.Lb01)
        Me.Panel.Controls.Add(Me.Btn01)
        Me.Panel.Location = New System.Drawing.Point(8, 45)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(818, 462)
        Me.Panel.TabIndex = 348
        '
        'LabelCurrmonth
        '
        Me.LabelCurrmonth.BackColor = System.Drawing.Color.Green
        Me.LabelCurrmonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelCurrmonth.ForeColor = System.Drawing.Color.White
        Me.LabelCurrmonth.Location = New System.Drawing.Point(470, 412)
        Me.LabelCurrmonth.Name = "LabelCurrmonth"
        Me.LabelCurrmonth.Size = New System.Drawing.Size(342, 23)
        Me.LabelCurrmonth.TabIndex = 417
        Me.LabelCurrmonth.Text = "XXX"
        Me.LabelCurrmonth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lb37
        '
        Me.Lb37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb37.ForeColor = System.Drawing.Color.Blue
        Me.Lb37.Location = New System.Drawing.Point(204, 388)
        Me.Lb37.Name = "Lb37"
        Me.Lb37.Size = New System.Drawing.Size(28, 19)
        Me.Lb37.TabIndex = 416
        Me.Lb37.Text = "37"
        Me.Lb37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn37
        '
        Me.Btn37.BackColor = System.Drawing.Color.LightYellow
        Me.Btn37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn37.ForeColor = System.Drawing.Color.Black
        Me.Btn37.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn37.Location = New System.Drawing.Point(122, 388)
        Me.Btn37.Name = "Btn37"
        Me.Btn37.Size = New System.Drawing.Size(110, 71)
        Me.Btn37.TabIndex = 415
        Me.Btn37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn37.UseVisualStyleBackColor = False
        '
        'Lb36
        '
        Me.Lb36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb36.ForeColor = System.Drawing.Color.Blue
        Me.Lb36.Location = New System.Drawing.Point(88, 388)
        Me.Lb36.Name = "Lb36"
        Me.Lb36.Size = New System.Drawing.Size(28, 19)
        Me.Lb36.TabIndex = 414
        Me.Lb36.Text = "36"
        Me.Lb36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn36
        '
        Me.Btn36.BackColor = System.Drawing.Color.LightYellow
        Me.Btn36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn36.ForeColor = System.Drawing.Color.Black
        Me.Btn36.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn36.Location = New System.Drawing.Point(6, 388)
        Me.Btn36.Name = "Btn36"
        Me.Btn36.Size = New System.Drawing.Size(110, 71)
        Me.Btn36.TabIndex = 413
        Me.Btn36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn36.UseVisualStyleBackColor = False
        '
        'Lb35
        '
        Me.Lb35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb35.ForeColor = System.Drawing.Color.Blue
        Me.Lb35.Location = New System.Drawing.Point(784, 311)
        Me.Lb35.Name = "Lb35"
        Me.Lb35.Size = New System.Drawing.Size(28, 19)
        Me.Lb35.TabIndex = 412
        Me.Lb35.Text = "35"
        Me.Lb35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn35
        '
        Me.Btn35.BackColor = System.Drawing.Color.LightYellow
        Me.Btn35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn35.ForeColor = System.Drawing.Color.Black
        Me.Btn35.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn35.Location = New System.Drawing.Point(702, 311)
        Me.Btn35.Name = "Btn35"
        Me.Btn35.Size = New System.Drawing.Size(110, 71)
        Me.Btn35.TabIndex = 411
        Me.Btn35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn35.UseVisualStyleBackColor = False
        '
        'Lb34
        '
        Me.Lb34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb34.ForeColor = System.Drawing.Color.Blue
        Me.Lb34.Location = New System.Drawing.Point(668, 311)
        Me.Lb34.Name = "Lb34"
        Me.Lb34.Size = New System.Drawing.Size(28, 19)
        Me.Lb34.TabIndex = 410
        Me.Lb34.Text = "34"
        Me.Lb34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn34
        '
        Me.Btn34.BackColor = System.Drawing.Color.LightYellow
        Me.Btn34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn34.ForeColor = System.Drawing.Color.Black
        Me.Btn34.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn34.Location = New System.Drawing.Point(586, 311)
        Me.Btn34.Name = "Btn34"
        Me.Btn34.Size = New System.Drawing.Size(110, 71)
        Me.Btn34.TabIndex = 409
        Me.Btn34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn34.UseVisualStyleBackColor = False
        '
        'Lb33
        '
        Me.Lb33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb33.ForeColor = System.Drawing.Color.Blue
        Me.Lb33.Location = New System.Drawing.Point(552, 311)
        Me.Lb33.Name = "Lb33"
        Me.Lb33.Size = New System.Drawing.Size(28, 19)
        Me.Lb33.TabIndex = 408
        Me.Lb33.Text = "33"
        Me.Lb33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn33
        '
        Me.Btn33.BackColor = System.Drawing.Color.LightYellow
        Me.Btn33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn33.ForeColor = System.Drawing.Color.Black
        Me.Btn33.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn33.Location = New System.Drawing.Point(470, 311)
        Me.Btn33.Name = "Btn33"
        Me.Btn33.Size = New System.Drawing.Size(110, 71)
        Me.Btn33.TabIndex = 407
        Me.Btn33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn33.UseVisualStyleBackColor = False
        '
        'Lb32
        '
        Me.Lb32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb32.ForeColor = System.Drawing.Color.Blue
        Me.Lb32.Location = New System.Drawing.Point(436, 311)
        Me.Lb32.Name = "Lb32"
        Me.Lb32.Size = New System.Drawing.Size(28, 19)
        Me.Lb32.TabIndex = 406
        Me.Lb32.Text = "32"
        Me.Lb32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn32
        '
        Me.Btn32.BackColor = System.Drawing.Color.LightYellow
        Me.Btn32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn32.ForeColor = System.Drawing.Color.Black
        Me.Btn32.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn32.Location = New System.Drawing.Point(354, 311)
        Me.Btn32.Name = "Btn32"
        Me.Btn32.Size = New System.Drawing.Size(110, 71)
        Me.Btn32.TabIndex = 405
        Me.Btn32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn32.UseVisualStyleBackColor = False
        '
        'Lb31
        '
        Me.Lb31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb31.ForeColor = System.Drawing.Color.Blue
        Me.Lb31.Location = New System.Drawing.Point(320, 311)
        Me.Lb31.Name = "Lb31"
        Me.Lb31.Size = New System.Drawing.Size(28, 19)
        Me.Lb31.TabIndex = 404
        Me.Lb31.Text = "31"
        Me.Lb31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn31
        '
        Me.Btn31.BackColor = System.Drawing.Color.LightYellow
        Me.Btn31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn31.ForeColor = System.Drawing.Color.Black
        Me.Btn31.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn31.Location = New System.Drawing.Point(238, 311)
        Me.Btn31.Name = "Btn31"
        Me.Btn31.Size = New System.Drawing.Size(110, 71)
        Me.Btn31.TabIndex = 403
        Me.Btn31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn31.UseVisualStyleBackColor = False
        '
        'Lb30
        '
        Me.Lb30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb30.ForeColor = System.Drawing.Color.Blue
        Me.Lb30.Location = New System.Drawing.Point(204, 311)
        Me.Lb30.Name = "Lb30"
        Me.Lb30.Size = New System.Drawing.Size(28, 19)
        Me.Lb30.TabIndex = 402
        Me.Lb30.Text = "30"
        Me.Lb30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn30
        '
        Me.Btn30.BackColor = System.Drawing.Color.LightYellow
        Me.Btn30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn30.ForeColor = System.Drawing.Color.Black
        Me.Btn30.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn30.Location = New System.Drawing.Point(122, 311)
        Me.Btn30.Name = "Btn30"
        Me.Btn30.Size = New System.Drawing.Size(110, 71)
        Me.Btn30.TabIndex = 401
        Me.Btn30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn30.UseVisualStyleBackColor = False
        '
        'Lb29
        '
        Me.Lb29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb29.ForeColor = System.Drawing.Color.Blue
        Me.Lb29.Location = New System.Drawing.Point(88, 311)
        Me.Lb29.Name = "Lb29"
        Me.Lb29.Size = New System.Drawing.Size(28, 19)
        Me.Lb29.TabIndex = 400
        Me.Lb29.Text = "29"
        Me.Lb29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn29
        '
        Me.Btn29.BackColor = System.Drawing.Color.LightYellow
        Me.Btn29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn29.ForeColor = System.Drawing.Color.Black
        Me.Btn29.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn29.Location = New System.Drawing.Point(6, 311)
        Me.Btn29.Name = "Btn29"
        Me.Btn29.Size = New System.Drawing.Size(110, 71)
        Me.Btn29.TabIndex = 399
        Me.Btn29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn29.UseVisualStyleBackColor = False
        '
        'Lb28
        '
        Me.Lb28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb28.ForeColor = System.Drawing.Color.Blue
        Me.Lb28.Location = New System.Drawing.Point(784, 234)
        Me.Lb28.Name = "Lb28"
        Me.Lb28.Size = New System.Drawing.Size(28, 19)
        Me.Lb28.TabIndex = 398
        Me.Lb28.Text = "28"
        Me.Lb28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn28
        '
        Me.Btn28.BackColor = System.Drawing.Color.LightYellow
        Me.Btn28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn28.ForeColor = System.Drawing.Color.Black
        Me.Btn28.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn28.Location = New System.Drawing.Point(702, 234)
        Me.Btn28.Name = "Btn28"
        Me.Btn28.Size = New System.Drawing.Size(110, 71)
        Me.Btn28.TabIndex = 397
        Me.Btn28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn28.UseVisualStyleBackColor = False
        '
        'Lb27
        '
        Me.Lb27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb27.ForeColor = System.Drawing.Color.Blue
        Me.Lb27.Location = New System.Drawing.Point(668, 234)
        Me.Lb27.Name = "Lb27"
        Me.Lb27.Size = New System.Drawing.Size(28, 19)
        Me.Lb27.TabIndex = 396
        Me.Lb27.Text = "27"
        Me.Lb27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn27
        '
        Me.Btn27.BackColor = System.Drawing.Color.LightYellow
        Me.Btn27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn27.ForeColor = System.Drawing.Color.Black
        Me.Btn27.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn27.Location = New System.Drawing.Point(586, 234)
        Me.Btn27.Name = "Btn27"
        Me.Btn27.Size = New System.Drawing.Size(110, 71)
        Me.Btn27.TabIndex = 395
        Me.Btn27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn27.UseVisualStyleBackColor = False
        '
        'Lb26
        '
        Me.Lb26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb26.ForeColor = System.Drawing.Color.Blue
        Me.Lb26.Location = New System.Drawing.Point(552, 234)
        Me.Lb26.Name = "Lb26"
        Me.Lb26.Size = New System.Drawing.Size(28, 19)
        Me.Lb26.TabIndex = 394
        Me.Lb26.Text = "26"
        Me.Lb26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn26
        '
        Me.Btn26.BackColor = System.Drawing.Color.LightYellow
        Me.Btn26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn26.ForeColor = System.Drawing.Color.Black
        Me.Btn26.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn26.Location = New System.Drawing.Point(470, 234)
        Me.Btn26.Name = "Btn26"
        Me.Btn26.Size = New System.Drawing.Size(110, 71)
        Me.Btn26.TabIndex = 393
        Me.Btn26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn26.UseVisualStyleBackColor = False
        '
        'Lb25
        '
        Me.Lb25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb25.ForeColor = System.Drawing.Color.Blue
        Me.Lb25.Location = New System.Drawing.Point(436, 234)
        Me.Lb25.Name = "Lb25"
        Me.Lb25.Size = New System.Drawing.Size(28, 19)
        Me.Lb25.TabIndex = 392
        Me.Lb25.Text = "25"
        Me.Lb25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn25
        '
        Me.Btn25.BackColor = System.Drawing.Color.LightYellow
        Me.Btn25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn25.ForeColor = System.Drawing.Color.Black
        Me.Btn25.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn25.Location = New System.Drawing.Point(354, 234)
        Me.Btn25.Name = "Btn25"
        Me.Btn25.Size = New System.Drawing.Size(110, 71)
        Me.Btn25.TabIndex = 391
        Me.Btn25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn25.UseVisualStyleBackColor = False
        '
        'Lb24
        '
        Me.Lb24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb24.ForeColor = System.Drawing.Color.Blue
        Me.Lb24.Location = New System.Drawing.Point(320, 234)
        Me.Lb24.Name = "Lb24"
        Me.Lb24.Size = New System.Drawing.Size(28, 19)
        Me.Lb24.TabIndex = 390
        Me.Lb24.Text = "24"
        Me.Lb24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn24
        '
        Me.Btn24.BackColor = System.Drawing.Color.LightYellow
        Me.Btn24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn24.ForeColor = System.Drawing.Color.Black
        Me.Btn24.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn24.Location = New System.Drawing.Point(238, 234)
        Me.Btn24.Name = "Btn24"
        Me.Btn24.Size = New System.Drawing.Size(110, 71)
        Me.Btn24.TabIndex = 389
        Me.Btn24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn24.UseVisualStyleBackColor = False
        '
        'Lb23
        '
        Me.Lb23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb23.ForeColor = System.Drawing.Color.Blue
        Me.Lb23.Location = New System.Drawing.Point(204, 234)
        Me.Lb23.Name = "Lb23"
        Me.Lb23.Size = New System.Drawing.Size(28, 19)
        Me.Lb23.TabIndex = 388
        Me.Lb23.Text = "23"
        Me.Lb23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn23
        '
        Me.Btn23.BackColor = System.Drawing.Color.LightYellow
        Me.Btn23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn23.ForeColor = System.Drawing.Color.Black
        Me.Btn23.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn23.Location = New System.Drawing.Point(122, 234)
        Me.Btn23.Name = "Btn23"
        Me.Btn23.Size = New System.Drawing.Size(110, 71)
        Me.Btn23.TabIndex = 387
        Me.Btn23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn23.UseVisualStyleBackColor = False
        '
        'Lb22
        '
        Me.Lb22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb22.ForeColor = System.Drawing.Color.Blue
        Me.Lb22.Location = New System.Drawing.Point(88, 234)
        Me.Lb22.Name = "Lb22"
        Me.Lb22.Size = New System.Drawing.Size(28, 19)
        Me.Lb22.TabIndex = 386
        Me.Lb22.Text = "22"
        Me.Lb22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn22
        '
        Me.Btn22.BackColor = System.Drawing.Color.LightYellow
        Me.Btn22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn22.ForeColor = System.Drawing.Color.Black
        Me.Btn22.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn22.Location = New System.Drawing.Point(6, 234)
        Me.Btn22.Name = "Btn22"
        Me.Btn22.Size = New System.Drawing.Size(110, 71)
        Me.Btn22.TabIndex = 385
        Me.Btn22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn22.UseVisualStyleBackColor = False
        '
        'Lb21
        '
        Me.Lb21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb21.ForeColor = System.Drawing.Color.Blue
        Me.Lb21.Location = New System.Drawing.Point(784, 157)
        Me.Lb21.Name = "Lb21"
        Me.Lb21.Size = New System.Drawing.Size(28, 19)
        Me.Lb21.TabIndex = 384
        Me.Lb21.Text = "21"
        Me.Lb21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn21
        '
        Me.Btn21.BackColor = System.Drawing.Color.LightYellow
        Me.Btn21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn21.ForeColor = System.Drawing.Color.Black
        Me.Btn21.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn21.Location = New System.Drawing.Point(702, 157)
        Me.Btn21.Name = "Btn21"
        Me.Btn21.Size = New System.Drawing.Size(110, 71)
        Me.Btn21.TabIndex = 383
        Me.Btn21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn21.UseVisualStyleBackColor = False
        '
        'Lb20
        '
        Me.Lb20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb20.ForeColor = System.Drawing.Color.Blue
        Me.Lb20.Location = New System.Drawing.Point(668, 157)
        Me.Lb20.Name = "Lb20"
        Me.Lb20.Size = New System.Drawing.Size(28, 19)
        Me.Lb20.TabIndex = 382
        Me.Lb20.Text = "20"
        Me.Lb20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn20
        '
        Me.Btn20.BackColor = System.Drawing.Color.LightYellow
        Me.Btn20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn20.ForeColor = System.Drawing.Color.Black
        Me.Btn20.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn20.Location = New System.Drawing.Point(586, 157)
        Me.Btn20.Name = "Btn20"
        Me.Btn20.Size = New System.Drawing.Size(110, 71)
        Me.Btn20.TabIndex = 381
        Me.Btn20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn20.UseVisualStyleBackColor = False
        '
        'Lb19
        '
        Me.Lb19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb19.ForeColor = System.Drawing.Color.Blue
        Me.Lb19.Location = New System.Drawing.Point(552, 157)
        Me.Lb19.Name = "Lb19"
        Me.Lb19.Size = New System.Drawing.Size(28, 19)
        Me.Lb19.TabIndex = 380
        Me.Lb19.Text = "19"
        Me.Lb19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn19
        '
        Me.Btn19.BackColor = System.Drawing.Color.LightYellow
        Me.Btn19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn19.ForeColor = System.Drawing.Color.Black
        Me.Btn19.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn19.Location = New System.Drawing.Point(470, 157)
        Me.Btn19.Name = "Btn19"
        Me.Btn19.Size = New System.Drawing.Size(110, 71)
        Me.Btn19.TabIndex = 379
        Me.Btn19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn19.UseVisualStyleBackColor = False
        '
        'Lb18
        '
        Me.Lb18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb18.ForeColor = System.Drawing.Color.Blue
        Me.Lb18.Location = New System.Drawing.Point(436, 157)
        Me.Lb18.Name = "Lb18"
        Me.Lb18.Size = New System.Drawing.Size(28, 19)
        Me.Lb18.TabIndex = 378
        Me.Lb18.Text = "18"
        Me.Lb18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn18
        '
        Me.Btn18.BackColor = System.Drawing.Color.LightYellow
        Me.Btn18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn18.ForeColor = System.Drawing.Color.Black
        Me.Btn18.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn18.Location = New System.Drawing.Point(354, 157)
        Me.Btn18.Name = "Btn18"
        Me.Btn18.Size = New System.Drawing.Size(110, 71)
        Me.Btn18.TabIndex = 377
        Me.Btn18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn18.UseVisualStyleBackColor = False
        '
        'Lb17
        '
        Me.Lb17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb17.ForeColor = System.Drawing.Color.Blue
        Me.Lb17.Location = New System.Drawing.Point(320, 157)
        Me.Lb17.Name = "Lb17"
        Me.Lb17.Size = New System.Drawing.Size(28, 19)
        Me.Lb17.TabIndex = 376
        Me.Lb17.Text = "17"
        Me.Lb17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn17
        '
        Me.Btn17.BackColor = System.Drawing.Color.LightYellow
        Me.Btn17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn17.ForeColor = System.Drawing.Color.Black
        Me.Btn17.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn17.Location = New System.Drawing.Point(238, 157)
        Me.Btn17.Name = "Btn17"
        Me.Btn17.Size = New System.Drawing.Size(110, 71)
        Me.Btn17.TabIndex = 375
        Me.Btn17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn17.UseVisualStyleBackColor = False
        '
        'Lb16
        '
        Me.Lb16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb16.ForeColor = System.Drawing.Color.Blue
        Me.Lb16.Location = New System.Drawing.Point(204, 157)
        Me.Lb16.Name = "Lb16"
        Me.Lb16.Size = New System.Drawing.Size(28, 19)
        Me.Lb16.TabIndex = 374
        Me.Lb16.Text = "16"
        Me.Lb16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn16
        '
        Me.Btn16.BackColor = System.Drawing.Color.LightYellow
        Me.Btn16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn16.ForeColor = System.Drawing.Color.Black
        Me.Btn16.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn16.Location = New System.Drawing.Point(122, 157)
        Me.Btn16.Name = "Btn16"
        Me.Btn16.Size = New System.Drawing.Size(110, 71)
        Me.Btn16.TabIndex = 373
        Me.Btn16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn16.UseVisualStyleBackColor = False
        '
        'Lb15
        '
        Me.Lb15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb15.ForeColor = System.Drawing.Color.Blue
        Me.Lb15.Location = New System.Drawing.Point(88, 157)
        Me.Lb15.Name = "Lb15"
        Me.Lb15.Size = New System.Drawing.Size(28, 19)
        Me.Lb15.TabIndex = 372
        Me.Lb15.Text = "15"
        Me.Lb15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn15
        '
        Me.Btn15.BackColor = System.Drawing.Color.LightYellow
        Me.Btn15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn15.ForeColor = System.Drawing.Color.Black
        Me.Btn15.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn15.Location = New System.Drawing.Point(6, 157)
        Me.Btn15.Name = "Btn15"
        Me.Btn15.Size = New System.Drawing.Size(110, 71)
        Me.Btn15.TabIndex = 371
        Me.Btn15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn15.UseVisualStyleBackColor = False
        '
        'Lb14
        '
        Me.Lb14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb14.ForeColor = System.Drawing.Color.Blue
        Me.Lb14.Location = New System.Drawing.Point(784, 80)
        Me.Lb14.Name = "Lb14"
        Me.Lb14.Size = New System.Drawing.Size(28, 19)
        Me.Lb14.TabIndex = 370
        Me.Lb14.Text = "14"
        Me.Lb14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn14
        '
        Me.Btn14.BackColor = System.Drawing.Color.LightYellow
        Me.Btn14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn14.ForeColor = System.Drawing.Color.Black
        Me.Btn14.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn14.Location = New System.Drawing.Point(702, 80)
        Me.Btn14.Name = "Btn14"
        Me.Btn14.Size = New System.Drawing.Size(110, 71)
        Me.Btn14.TabIndex = 369
        Me.Btn14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn14.UseVisualStyleBackColor = False
        '
        'Lb13
        '
        Me.Lb13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb13.ForeColor = System.Drawing.Color.Blue
        Me.Lb13.Location = New System.Drawing.Point(668, 80)
        Me.Lb13.Name = "Lb13"
        Me.Lb13.Size = New System.Drawing.Size(28, 19)
        Me.Lb13.TabIndex = 368
        Me.Lb13.Text = "13"
        Me.Lb13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn13
        '
        Me.Btn13.BackColor = System.Drawing.Color.LightYellow
        Me.Btn13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn13.ForeColor = System.Drawing.Color.Black
        Me.Btn13.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn13.Location = New System.Drawing.Point(586, 80)
        Me.Btn13.Name = "Btn13"
        Me.Btn13.Size = New System.Drawing.Size(110, 71)
        Me.Btn13.TabIndex = 367
        Me.Btn13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn13.UseVisualStyleBackColor = False
        '
        'Lb12
        '
        Me.Lb12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb12.ForeColor = System.Drawing.Color.Blue
        Me.Lb12.Location = New System.Drawing.Point(552, 80)
        Me.Lb12.Name = "Lb12"
        Me.Lb12.Size = New System.Drawing.Size(28, 19)
        Me.Lb12.TabIndex = 366
        Me.Lb12.Text = "12"
        Me.Lb12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn12
        '
        Me.Btn12.BackColor = System.Drawing.Color.LightYellow
        Me.Btn12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn12.ForeColor = System.Drawing.Color.Black
        Me.Btn12.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn12.Location = New System.Drawing.Point(470, 80)
        Me.Btn12.Name = "Btn12"
        Me.Btn12.Size = New System.Drawing.Size(110, 71)
        Me.Btn12.TabIndex = 365
        Me.Btn12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn12.UseVisualStyleBackColor = False
        '
        'Lb11
        '
        Me.Lb11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb11.ForeColor = System.Drawing.Color.Blue
        Me.Lb11.Location = New System.Drawing.Point(436, 80)
        Me.Lb11.Name = "Lb11"
        Me.Lb11.Size = New System.Drawing.Size(28, 19)
        Me.Lb11.TabIndex = 364
        Me.Lb11.Text = "11"
        Me.Lb11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn11
        '
        Me.Btn11.BackColor = System.Drawing.Color.LightYellow
        Me.Btn11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn11.ForeColor = System.Drawing.Color.Black
        Me.Btn11.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn11.Location = New System.Drawing.Point(354, 80)
        Me.Btn11.Name = "Btn11"
        Me.Btn11.Size = New System.Drawing.Size(110, 71)
        Me.Btn11.TabIndex = 363
        Me.Btn11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn11.UseVisualStyleBackColor = False
        '
        'Lb10
        '
        Me.Lb10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb10.ForeColor = System.Drawing.Color.Blue
        Me.Lb10.Location = New System.Drawing.Point(320, 80)
        Me.Lb10.Name = "Lb10"
        Me.Lb10.Size = New System.Drawing.Size(28, 19)
        Me.Lb10.TabIndex = 362
        Me.Lb10.Text = "10"
        Me.Lb10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn10
        '
        Me.Btn10.BackColor = System.Drawing.Color.LightYellow
        Me.Btn10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn10.ForeColor = System.Drawing.Color.Black
        Me.Btn10.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn10.Location = New System.Drawing.Point(238, 80)
        Me.Btn10.Name = "Btn10"
        Me.Btn10.Size = New System.Drawing.Size(110, 71)
        Me.Btn10.TabIndex = 361
        Me.Btn10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn10.UseVisualStyleBackColor = False
        '
        'Lb09
        '
        Me.Lb09.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb09.ForeColor = System.Drawing.Color.Blue
        Me.Lb09.Location = New System.Drawing.Point(204, 80)
        Me.Lb09.Name = "Lb09"
        Me.Lb09.Size = New System.Drawing.Size(28, 19)
        Me.Lb09.TabIndex = 360
        Me.Lb09.Text = "09"
        Me.Lb09.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn09
        '
        Me.Btn09.BackColor = System.Drawing.Color.LightYellow
        Me.Btn09.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn09.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn09.ForeColor = System.Drawing.Color.Black
        Me.Btn09.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn09.Location = New System.Drawing.Point(122, 80)
        Me.Btn09.Name = "Btn09"
        Me.Btn09.Size = New System.Drawing.Size(110, 71)
        Me.Btn09.TabIndex = 359
        Me.Btn09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn09.UseVisualStyleBackColor = False
        '
        'Lb08
        '
        Me.Lb08.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb08.ForeColor = System.Drawing.Color.Blue
        Me.Lb08.Location = New System.Drawing.Point(88, 80)
        Me.Lb08.Name = "Lb08"
        Me.Lb08.Size = New System.Drawing.Size(28, 19)
        Me.Lb08.TabIndex = 358
        Me.Lb08.Text = "08"
        Me.Lb08.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn08
        '
        Me.Btn08.BackColor = System.Drawing.Color.LightYellow
        Me.Btn08.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn08.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn08.ForeColor = System.Drawing.Color.Black
        Me.Btn08.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn08.Location = New System.Drawing.Point(6, 80)
        Me.Btn08.Name = "Btn08"
        Me.Btn08.Size = New System.Drawing.Size(110, 71)
        Me.Btn08.TabIndex = 357
        Me.Btn08.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn08.UseVisualStyleBackColor = False
        '
        'Lb07
        '
        Me.Lb07.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb07.ForeColor = System.Drawing.Color.Blue
        Me.Lb07.Location = New System.Drawing.Point(784, 3)
        Me.Lb07.Name = "Lb07"
        Me.Lb07.Size = New System.Drawing.Size(28, 19)
        Me.Lb07.TabIndex = 356
        Me.Lb07.Text = "07"
        Me.Lb07.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn07
        '
        Me.Btn07.BackColor = System.Drawing.Color.LightYellow
        Me.Btn07.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn07.ForeColor = System.Drawing.Color.Black
        Me.Btn07.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn07.Location = New System.Drawing.Point(702, 3)
        Me.Btn07.Name = "Btn07"
        Me.Btn07.Size = New System.Drawing.Size(110, 71)
        Me.Btn07.TabIndex = 355
        Me.Btn07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn07.UseVisualStyleBackColor = False
        '
        'Lb06
        '
        Me.Lb06.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb06.ForeColor = System.Drawing.Color.Blue
        Me.Lb06.Location = New System.Drawing.Point(668, 3)
        Me.Lb06.Name = "Lb06"
        Me.Lb06.Size = New System.Drawing.Size(28, 19)
        Me.Lb06.TabIndex = 354
        Me.Lb06.Text = "06"
        Me.Lb06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn06
        '
        Me.Btn06.BackColor = System.Drawing.Color.LightYellow
        Me.Btn06.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn06.ForeColor = System.Drawing.Color.Black
        Me.Btn06.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn06.Location = New System.Drawing.Point(586, 3)
        Me.Btn06.Name = "Btn06"
        Me.Btn06.Size = New System.Drawing.Size(110, 71)
        Me.Btn06.TabIndex = 353
        Me.Btn06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn06.UseVisualStyleBackColor = False
        '
        'Lb05
        '
        Me.Lb05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb05.ForeColor = System.Drawing.Color.Blue
        Me.Lb05.Location = New System.Drawing.Point(552, 3)
        Me.Lb05.Name = "Lb05"
        Me.Lb05.Size = New System.Drawing.Size(28, 19)
        Me.Lb05.TabIndex = 352
        Me.Lb05.Text = "05"
        Me.Lb05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn05
        '
        Me.Btn05.BackColor = System.Drawing.Color.LightYellow
        Me.Btn05.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn05.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn05.ForeColor = System.Drawing.Color.Black
        Me.Btn05.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn05.Location = New System.Drawing.Point(470, 3)
        Me.Btn05.Name = "Btn05"
        Me.Btn05.Size = New System.Drawing.Size(110, 71)
        Me.Btn05.TabIndex = 351
        Me.Btn05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn05.UseVisualStyleBackColor = False
        '
        'Lb04
        '
        Me.Lb04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb04.ForeColor = System.Drawing.Color.Blue
        Me.Lb04.Location = New System.Drawing.Point(436, 3)
        Me.Lb04.Name = "Lb04"
        Me.Lb04.Size = New System.Drawing.Size(28, 19)
        Me.Lb04.TabIndex = 350
        Me.Lb04.Text = "04"
        Me.Lb04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn04
        '
        Me.Btn04.BackColor = System.Drawing.Color.LightYellow
        Me.Btn04.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn04.ForeColor = System.Drawing.Color.Black
        Me.Btn04.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn04.Location = New System.Drawing.Point(354, 3)
        Me.Btn04.Name = "Btn04"
        Me.Btn04.Size = New System.Drawing.Size(110, 71)
        Me.Btn04.TabIndex = 349
        Me.Btn04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn04.UseVisualStyleBackColor = False
        '
        'Lb03
        '
        Me.Lb03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb03.ForeColor = System.Drawing.Color.Blue
        Me.Lb03.Location = New System.Drawing.Point(320, 3)
        Me.Lb03.Name = "Lb03"
        Me.Lb03.Size = New System.Drawing.Size(28, 19)
        Me.Lb03.TabIndex = 348
        Me.Lb03.Text = "03"
        Me.Lb03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn03
        '
        Me.Btn03.BackColor = System.Drawing.Color.LightYellow
        Me.Btn03.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn03.ForeColor = System.Drawing.Color.Black
        Me.Btn03.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn03.Location = New System.Drawing.Point(238, 3)
        Me.Btn03.Name = "Btn03"
        Me.Btn03.Size = New System.Drawing.Size(110, 71)
        Me.Btn03.TabIndex = 347
        Me.Btn03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn03.UseVisualStyleBackColor = False
        '
        'Lb02
        '
        Me.Lb02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb02.ForeColor = System.Drawing.Color.Blue
        Me.Lb02.Location = New System.Drawing.Point(204, 3)
        Me.Lb02.Name = "Lb02"
        Me.Lb02.Size = New System.Drawing.Size(28, 19)
        Me.Lb02.TabIndex = 346
        Me.Lb02.Text = "02"
        Me.Lb02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn02
        '
        Me.Btn02.BackColor = System.Drawing.Color.LightYellow
        Me.Btn02.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn02.ForeColor = System.Drawing.Color.Black
        Me.Btn02.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn02.Location = New System.Drawing.Point(122, 3)
        Me.Btn02.Name = "Btn02"
        Me.Btn02.Size = New System.Drawing.Size(110, 71)
        Me.Btn02.TabIndex = 345
        Me.Btn02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn02.UseVisualStyleBackColor = False
        '
        'Lb01
        '
        Me.Lb01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lb01.ForeColor = System.Drawing.Color.Blue
        Me.Lb01.Location = New System.Drawing.Point(88, 3)
        Me.Lb01.Name = "Lb01"
        Me.Lb01.Size = New System.Drawing.Size(28, 19)
        Me.Lb01.TabIndex = 344
        Me.Lb01.Text = "01"
        Me.Lb01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Btn01
        '
        Me.Btn01.BackColor = System.Drawing.Color.LightYellow
        Me.Btn01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btn01.ForeColor = System.Drawing.Color.Black
        Me.Btn01.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btn01.Location = New System.Drawing.Point(6, 3)
        Me.Btn01.Name = "Btn01"
        Me.Btn01.Size = New System.Drawing.Size(110, 71)
        Me.Btn01.TabIndex = 343
        Me.Btn01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn01.UseVisualStyleBackColor = False
        '
        'PrintForm
        '
        Me.PrintForm.DocumentName = "document"
        Me.PrintForm.Form = Me
        Me.PrintForm.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm.PrinterSettings = CType(resources.GetObject("PrintForm.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm.PrintFileName = Nothing
        '
        'Frm_calendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_calendar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตารางนัดหมาย"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCurrday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCurrday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCurrday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCurrday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.PanelDay.ResumeLayout(False)
        Me.PanelDay.PerformLayout()
        Me.Panel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
