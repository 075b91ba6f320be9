<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_personcode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_personcode))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtPasswords = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnOpenfile = New System.Windows.Forms.Button
        Me.TxtPersonpictpath = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Picture = New System.Windows.Forms.PictureBox
        Me.TxtPersonmail = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.BtnCopy = New System.Windows.Forms.Button
        Me.TxtPersonlawaddr2 = New System.Windows.Forms.TextBox
        Me.TxtPersonlawaddr1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtPersonaddr2 = New System.Windows.Forms.TextBox
        Me.TxtPositions = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtPersonaddr1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtPersonnickname = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtPersonname = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnSeekcode = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtPersoncode = New System.Windows.Forms.TextBox
        Me.TxtPersontitle = New System.Windows.Forms.TextBox
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtPersontel = New System.Windows.Forms.TextBox
        Me.TxtPersonmobile = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtSaleteam = New System.Windows.Forms.TextBox
        Me.BtnSeekteam = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboPrguser = New System.Windows.Forms.ComboBox
        Me.ComboPersonlevel = New System.Windows.Forms.ComboBox
        Me.ComboDepartment = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolStrip.SuspendLayout()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'TxtPasswords
        '
        Me.TxtPasswords.Location = New System.Drawing.Point(101, 331)
        Me.TxtPasswords.MaxLength = 15
        Me.TxtPasswords.Name = "TxtPasswords"
        Me.TxtPasswords.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPasswords.Size = New System.Drawing.Size(184, 20)
        Me.TxtPasswords.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 334)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "รหัสผ่าน"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 227
        Me.Label1.Text = "แผนก"
        '
        'BtnOpenfile
        '
        Me.BtnOpenfile.Image = CType(resources.GetObject("BtnOpenfile.Image"), System.Drawing.Image)
        Me.BtnOpenfile.Location = New System.Drawing.Point(799, 249)
        Me.BtnOpenfile.Name = "BtnOpenfile"
        Me.BtnOpenfile.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenfile.TabIndex = 226
        Me.BtnOpenfile.TabStop = False
        Me.BtnOpenfile.UseVisualStyleBackColor = True
        '
        'TxtPersonpictpath
        '
        Me.TxtPersonpictpath.AcceptsReturn = True
        Me.TxtPersonpictpath.Location = New System.Drawing.Point(101, 252)
        Me.TxtPersonpictpath.MaxLength = 100
        Me.TxtPersonpictpath.Name = "TxtPersonpictpath"
        Me.TxtPersonpictpath.Size = New System.Drawing.Size(692, 20)
        Me.TxtPersonpictpath.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 255)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 13)
        Me.Label19.TabIndex = 225
        Me.Label19.Text = "แฟ้มรูปภาพ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 307)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 224
        Me.Label12.Text = "สิทธิใช้โปรแกรม"
        '
        'Picture
        '
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture.Location = New System.Drawing.Point(633, 30)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(193, 213)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture.TabIndex = 223
        Me.Picture.TabStop = False
        '
        'TxtPersonmail
        '
        Me.TxtPersonmail.Location = New System.Drawing.Point(100, 226)
        Me.TxtPersonmail.MaxLength = 100
        Me.TxtPersonmail.Name = "TxtPersonmail"
        Me.TxtPersonmail.Size = New System.Drawing.Size(495, 20)
        Me.TxtPersonmail.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 229)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 222
        Me.Label9.Text = "E-Mail"
        '
        'BtnCopy
        '
        Me.BtnCopy.Image = CType(resources.GetObject("BtnCopy.Image"), System.Drawing.Image)
        Me.BtnCopy.Location = New System.Drawing.Point(603, 120)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy.TabIndex = 221
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.UseVisualStyleBackColor = True
        '
        'TxtPersonlawaddr2
        '
        Me.TxtPersonlawaddr2.Location = New System.Drawing.Point(351, 148)
        Me.TxtPersonlawaddr2.MaxLength = 100
        Me.TxtPersonlawaddr2.Name = "TxtPersonlawaddr2"
        Me.TxtPersonlawaddr2.Size = New System.Drawing.Size(246, 20)
        Me.TxtPersonlawaddr2.TabIndex = 10
        '
        'TxtPersonlawaddr1
        '
        Me.TxtPersonlawaddr1.Location = New System.Drawing.Point(101, 148)
        Me.TxtPersonlawaddr1.MaxLength = 100
        Me.TxtPersonlawaddr1.Name = "TxtPersonlawaddr1"
        Me.TxtPersonlawaddr1.Size = New System.Drawing.Size(244, 20)
        Me.TxtPersonlawaddr1.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 220
        Me.Label8.Text = "ที่อยู่ตามบัตร"
        '
        'TxtPersonaddr2
        '
        Me.TxtPersonaddr2.Location = New System.Drawing.Point(351, 122)
        Me.TxtPersonaddr2.MaxLength = 100
        Me.TxtPersonaddr2.Name = "TxtPersonaddr2"
        Me.TxtPersonaddr2.Size = New System.Drawing.Size(246, 20)
        Me.TxtPersonaddr2.TabIndex = 8
        '
        'TxtPositions
        '
        Me.TxtPositions.Location = New System.Drawing.Point(351, 95)
        Me.TxtPositions.MaxLength = 80
        Me.TxtPositions.Name = "TxtPositions"
        Me.TxtPositions.Size = New System.Drawing.Size(246, 20)
        Me.TxtPositions.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(290, 98)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 219
        Me.Label7.Text = "ตำแหน่ง"
        '
        'TxtPersonaddr1
        '
        Me.TxtPersonaddr1.Location = New System.Drawing.Point(101, 122)
        Me.TxtPersonaddr1.MaxLength = 100
        Me.TxtPersonaddr1.Name = "TxtPersonaddr1"
        Me.TxtPersonaddr1.Size = New System.Drawing.Size(244, 20)
        Me.TxtPersonaddr1.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 218
        Me.Label6.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'TxtPersonnickname
        '
        Me.TxtPersonnickname.Location = New System.Drawing.Point(100, 69)
        Me.TxtPersonnickname.MaxLength = 80
        Me.TxtPersonnickname.Name = "TxtPersonnickname"
        Me.TxtPersonnickname.Size = New System.Drawing.Size(185, 20)
        Me.TxtPersonnickname.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 217
        Me.Label4.Text = "ชื่อเล่น"
        '
        'TxtPersonname
        '
        Me.TxtPersonname.AcceptsReturn = True
        Me.TxtPersonname.Location = New System.Drawing.Point(349, 43)
        Me.TxtPersonname.MaxLength = 80
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.Size = New System.Drawing.Size(246, 20)
        Me.TxtPersonname.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(290, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 216
        Me.Label2.Text = "ชื่อ"
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(324, 15)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 213
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 214
        Me.Label13.Text = "รหัสพนักงาน"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 215
        Me.Label3.Text = "คำนำหน้าชื่อ"
        '
        'TxtPersoncode
        '
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncode.Location = New System.Drawing.Point(100, 17)
        Me.TxtPersoncode.MaxLength = 15
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(184, 20)
        Me.TxtPersoncode.TabIndex = 1
        '
        'TxtPersontitle
        '
        Me.TxtPersontitle.Location = New System.Drawing.Point(100, 43)
        Me.TxtPersontitle.MaxLength = 30
        Me.TxtPersontitle.Name = "TxtPersontitle"
        Me.TxtPersontitle.Size = New System.Drawing.Size(184, 20)
        Me.TxtPersontitle.TabIndex = 2
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'Apphoneext
        '
        Me.Apphoneext.Caption = "เบอร์ต่อ"
        Me.Apphoneext.FieldName = "Apphoneext"
        Me.Apphoneext.Name = "Apphoneext"
        Me.Apphoneext.Visible = True
        Me.Apphoneext.VisibleIndex = 2
        Me.Apphoneext.Width = 200
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 177)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 230
        Me.Label10.Text = "โทรศัพท์"
        '
        'TxtPersontel
        '
        Me.TxtPersontel.Location = New System.Drawing.Point(101, 174)
        Me.TxtPersontel.MaxLength = 100
        Me.TxtPersontel.Name = "TxtPersontel"
        Me.TxtPersontel.Size = New System.Drawing.Size(495, 20)
        Me.TxtPersontel.TabIndex = 11
        '
        'TxtPersonmobile
        '
        Me.TxtPersonmobile.Location = New System.Drawing.Point(101, 200)
        Me.TxtPersonmobile.MaxLength = 100
        Me.TxtPersonmobile.Name = "TxtPersonmobile"
        Me.TxtPersonmobile.Size = New System.Drawing.Size(495, 20)
        Me.TxtPersonmobile.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 203)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 233
        Me.Label11.Text = "มือถือ"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 281)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 13)
        Me.Label14.TabIndex = 234
        Me.Label14.Text = "รหัสทีมขาย"
        '
        'TxtSaleteam
        '
        Me.TxtSaleteam.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSaleteam.Location = New System.Drawing.Point(101, 278)
        Me.TxtSaleteam.MaxLength = 15
        Me.TxtSaleteam.Name = "TxtSaleteam"
        Me.TxtSaleteam.Size = New System.Drawing.Size(184, 20)
        Me.TxtSaleteam.TabIndex = 15
        '
        'BtnSeekteam
        '
        Me.BtnSeekteam.Image = CType(resources.GetObject("BtnSeekteam.Image"), System.Drawing.Image)
        Me.BtnSeekteam.Location = New System.Drawing.Point(291, 276)
        Me.BtnSeekteam.Name = "BtnSeekteam"
        Me.BtnSeekteam.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekteam.TabIndex = 236
        Me.BtnSeekteam.TabStop = False
        Me.BtnSeekteam.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(291, 334)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 237
        Me.Label15.Text = "ระดับผู้ใช้"
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(291, 15)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 412
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 413
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboPrguser)
        Me.TabPage1.Controls.Add(Me.ComboPersonlevel)
        Me.TabPage1.Controls.Add(Me.ComboDepartment)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.BtnOpenfile)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.BtnSeekteam)
        Me.TabPage1.Controls.Add(Me.TxtPersoncode)
        Me.TabPage1.Controls.Add(Me.TxtSaleteam)
        Me.TabPage1.Controls.Add(Me.BtnSeekcode)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtPersontitle)
        Me.TabPage1.Controls.Add(Me.TxtPersonmobile)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtPersontel)
        Me.TabPage1.Controls.Add(Me.TxtPersonname)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtPersonnickname)
        Me.TabPage1.Controls.Add(Me.TxtPasswords)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtPersonaddr1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtPositions)
        Me.TabPage1.Controls.Add(Me.TxtPersonpictpath)
        Me.TabPage1.Controls.Add(Me.TxtPersonaddr2)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtPersonlawaddr1)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtPersonlawaddr2)
        Me.TabPage1.Controls.Add(Me.Picture)
        Me.TabPage1.Controls.Add(Me.BtnCopy)
        Me.TabPage1.Controls.Add(Me.TxtPersonmail)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลรหัสพนักงาน"
        '
        'ComboPrguser
        '
        Me.ComboPrguser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrguser.FormattingEnabled = True
        Me.ComboPrguser.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboPrguser.Location = New System.Drawing.Point(101, 304)
        Me.ComboPrguser.Name = "ComboPrguser"
        Me.ComboPrguser.Size = New System.Drawing.Size(184, 21)
        Me.ComboPrguser.TabIndex = 415
        '
        'ComboPersonlevel
        '
        Me.ComboPersonlevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPersonlevel.FormattingEnabled = True
        Me.ComboPersonlevel.Items.AddRange(New Object() {"N = Normal User", "A = Advance User"})
        Me.ComboPersonlevel.Location = New System.Drawing.Point(351, 331)
        Me.ComboPersonlevel.Name = "ComboPersonlevel"
        Me.ComboPersonlevel.Size = New System.Drawing.Size(183, 21)
        Me.ComboPersonlevel.TabIndex = 414
        '
        'ComboDepartment
        '
        Me.ComboDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDepartment.FormattingEnabled = True
        Me.ComboDepartment.Location = New System.Drawing.Point(101, 95)
        Me.ComboDepartment.Name = "ComboDepartment"
        Me.ComboDepartment.Size = New System.Drawing.Size(183, 21)
        Me.ComboDepartment.TabIndex = 413
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(786, 469)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'Frm_personcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_personcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสพนักงาน"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TxtPasswords As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnOpenfile As System.Windows.Forms.Button
    Friend WithEvents TxtPersonpictpath As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Picture As System.Windows.Forms.PictureBox
    Friend WithEvents TxtPersonmail As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents TxtPersonlawaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersonlawaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPersonaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPositions As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtPersonaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtPersonnickname As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekcode As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtPersoncode As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersontitle As System.Windows.Forms.TextBox
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Apphoneext As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtPersontel As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersonmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtSaleteam As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekteam As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPersonlevel As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPrguser As System.Windows.Forms.ComboBox
End Class
