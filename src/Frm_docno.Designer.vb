<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_docno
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_docno))
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtTaskdocref = New System.Windows.Forms.TextBox
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripAdd = New System.Windows.Forms.ToolStripButton
        Me.TxtTaskdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtArcodecrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtArcoderef = New System.Windows.Forms.TextBox
        Me.TxtMessagedocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtMessagedocref = New System.Windows.Forms.TextBox
        Me.TxtPersoncoderun = New DevExpress.XtraEditors.CalcEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtPersoncoderef = New System.Windows.Forms.TextBox
        Me.TxtQuestiondocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtQuestiondocref = New System.Windows.Forms.TextBox
        Me.TxtNotedocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtNotedocref = New System.Windows.Forms.TextBox
        Me.TxtQuotationdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtQuotationdocref = New System.Windows.Forms.TextBox
        Me.TxtCallcenterdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtCallcenterdocref = New System.Windows.Forms.TextBox
        Me.TxtAnswerdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtAnswerdocref = New System.Windows.Forms.TextBox
        Me.TxtArappointdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtArappointdocref = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtMakplandocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtMakplandocref = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtTaskdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArcodecrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMessagedocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPersoncoderun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtQuestiondocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNotedocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtQuotationdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCallcenterdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAnswerdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArappointdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMakplandocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(25, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "เลขที่งาน"
        '
        'TxtTaskdocref
        '
        Me.TxtTaskdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTaskdocref.Location = New System.Drawing.Point(239, 122)
        Me.TxtTaskdocref.MaxLength = 20
        Me.TxtTaskdocref.Name = "TxtTaskdocref"
        Me.TxtTaskdocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtTaskdocref.TabIndex = 8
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
        'TxtTaskdocrun
        '
        Me.TxtTaskdocrun.Location = New System.Drawing.Point(356, 122)
        Me.TxtTaskdocrun.Name = "TxtTaskdocrun"
        Me.TxtTaskdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaskdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaskdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaskdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaskdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaskdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtTaskdocrun.TabIndex = 9
        '
        'TxtArcodecrun
        '
        Me.TxtArcodecrun.Location = New System.Drawing.Point(356, 19)
        Me.TxtArcodecrun.Name = "TxtArcodecrun"
        Me.TxtArcodecrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArcodecrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArcodecrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArcodecrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtArcodecrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArcodecrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtArcodecrun.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(25, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "รหัสลูกค้า"
        '
        'TxtArcoderef
        '
        Me.TxtArcoderef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcoderef.Location = New System.Drawing.Point(239, 19)
        Me.TxtArcoderef.MaxLength = 20
        Me.TxtArcoderef.Name = "TxtArcoderef"
        Me.TxtArcoderef.Size = New System.Drawing.Size(111, 20)
        Me.TxtArcoderef.TabIndex = 0
        '
        'TxtMessagedocrun
        '
        Me.TxtMessagedocrun.Location = New System.Drawing.Point(356, 148)
        Me.TxtMessagedocrun.Name = "TxtMessagedocrun"
        Me.TxtMessagedocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMessagedocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMessagedocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMessagedocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtMessagedocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMessagedocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtMessagedocrun.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(25, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "เลขที่ข่าวสาร"
        '
        'TxtMessagedocref
        '
        Me.TxtMessagedocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMessagedocref.Location = New System.Drawing.Point(239, 148)
        Me.TxtMessagedocref.MaxLength = 20
        Me.TxtMessagedocref.Name = "TxtMessagedocref"
        Me.TxtMessagedocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtMessagedocref.TabIndex = 10
        '
        'TxtPersoncoderun
        '
        Me.TxtPersoncoderun.Location = New System.Drawing.Point(356, 44)
        Me.TxtPersoncoderun.Name = "TxtPersoncoderun"
        Me.TxtPersoncoderun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPersoncoderun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPersoncoderun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPersoncoderun.Properties.EditFormat.FormatString = "n2"
        Me.TxtPersoncoderun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPersoncoderun.Size = New System.Drawing.Size(129, 20)
        Me.TxtPersoncoderun.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(25, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "รหัสพนักงาน"
        '
        'TxtPersoncoderef
        '
        Me.TxtPersoncoderef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncoderef.Location = New System.Drawing.Point(239, 44)
        Me.TxtPersoncoderef.MaxLength = 20
        Me.TxtPersoncoderef.Name = "TxtPersoncoderef"
        Me.TxtPersoncoderef.Size = New System.Drawing.Size(111, 20)
        Me.TxtPersoncoderef.TabIndex = 2
        '
        'TxtQuestiondocrun
        '
        Me.TxtQuestiondocrun.Location = New System.Drawing.Point(356, 200)
        Me.TxtQuestiondocrun.Name = "TxtQuestiondocrun"
        Me.TxtQuestiondocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtQuestiondocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtQuestiondocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtQuestiondocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtQuestiondocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtQuestiondocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtQuestiondocrun.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "เลขที่แบบสอบถาม"
        '
        'TxtQuestiondocref
        '
        Me.TxtQuestiondocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtQuestiondocref.Location = New System.Drawing.Point(239, 200)
        Me.TxtQuestiondocref.MaxLength = 20
        Me.TxtQuestiondocref.Name = "TxtQuestiondocref"
        Me.TxtQuestiondocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtQuestiondocref.TabIndex = 14
        '
        'TxtNotedocrun
        '
        Me.TxtNotedocrun.Location = New System.Drawing.Point(356, 174)
        Me.TxtNotedocrun.Name = "TxtNotedocrun"
        Me.TxtNotedocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtNotedocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtNotedocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtNotedocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtNotedocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtNotedocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtNotedocrun.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 177)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 13)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "เลขที่กระดาษโน๊ต"
        '
        'TxtNotedocref
        '
        Me.TxtNotedocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNotedocref.Location = New System.Drawing.Point(239, 174)
        Me.TxtNotedocref.MaxLength = 20
        Me.TxtNotedocref.Name = "TxtNotedocref"
        Me.TxtNotedocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtNotedocref.TabIndex = 12
        '
        'TxtQuotationdocrun
        '
        Me.TxtQuotationdocrun.Location = New System.Drawing.Point(356, 70)
        Me.TxtQuotationdocrun.Name = "TxtQuotationdocrun"
        Me.TxtQuotationdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtQuotationdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtQuotationdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtQuotationdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtQuotationdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtQuotationdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtQuotationdocrun.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(25, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 13)
        Me.Label14.TabIndex = 81
        Me.Label14.Text = "เลขที่เอกสารใบเสนอราคา"
        '
        'TxtQuotationdocref
        '
        Me.TxtQuotationdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtQuotationdocref.Location = New System.Drawing.Point(239, 70)
        Me.TxtQuotationdocref.MaxLength = 20
        Me.TxtQuotationdocref.Name = "TxtQuotationdocref"
        Me.TxtQuotationdocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtQuotationdocref.TabIndex = 4
        '
        'TxtCallcenterdocrun
        '
        Me.TxtCallcenterdocrun.Location = New System.Drawing.Point(356, 96)
        Me.TxtCallcenterdocrun.Name = "TxtCallcenterdocrun"
        Me.TxtCallcenterdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCallcenterdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCallcenterdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCallcenterdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtCallcenterdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCallcenterdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtCallcenterdocrun.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(25, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 13)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "เลขที่เอกสารการติดต่อ"
        '
        'TxtCallcenterdocref
        '
        Me.TxtCallcenterdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCallcenterdocref.Location = New System.Drawing.Point(239, 96)
        Me.TxtCallcenterdocref.MaxLength = 20
        Me.TxtCallcenterdocref.Name = "TxtCallcenterdocref"
        Me.TxtCallcenterdocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtCallcenterdocref.TabIndex = 6
        '
        'TxtAnswerdocrun
        '
        Me.TxtAnswerdocrun.Location = New System.Drawing.Point(356, 226)
        Me.TxtAnswerdocrun.Name = "TxtAnswerdocrun"
        Me.TxtAnswerdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtAnswerdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtAnswerdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAnswerdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtAnswerdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAnswerdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtAnswerdocrun.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(25, 229)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(129, 13)
        Me.Label19.TabIndex = 99
        Me.Label19.Text = "เลขที่การตอบแบบสอบถาม"
        '
        'TxtAnswerdocref
        '
        Me.TxtAnswerdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAnswerdocref.Location = New System.Drawing.Point(239, 226)
        Me.TxtAnswerdocref.MaxLength = 20
        Me.TxtAnswerdocref.Name = "TxtAnswerdocref"
        Me.TxtAnswerdocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtAnswerdocref.TabIndex = 16
        '
        'TxtArappointdocrun
        '
        Me.TxtArappointdocrun.Location = New System.Drawing.Point(356, 278)
        Me.TxtArappointdocrun.Name = "TxtArappointdocrun"
        Me.TxtArappointdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArappointdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArappointdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArappointdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtArappointdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArappointdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtArappointdocrun.TabIndex = 21
        '
        'TxtArappointdocref
        '
        Me.TxtArappointdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArappointdocref.Location = New System.Drawing.Point(239, 278)
        Me.TxtArappointdocref.MaxLength = 20
        Me.TxtArappointdocref.Name = "TxtArappointdocref"
        Me.TxtArappointdocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtArappointdocref.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(25, 281)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "เลขที่การนัดหมาย"
        '
        'TxtMakplandocrun
        '
        Me.TxtMakplandocrun.Location = New System.Drawing.Point(356, 252)
        Me.TxtMakplandocrun.Name = "TxtMakplandocrun"
        Me.TxtMakplandocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMakplandocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMakplandocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMakplandocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtMakplandocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMakplandocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtMakplandocrun.TabIndex = 19
        '
        'TxtMakplandocref
        '
        Me.TxtMakplandocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMakplandocref.Location = New System.Drawing.Point(239, 252)
        Me.TxtMakplandocref.MaxLength = 20
        Me.TxtMakplandocref.Name = "TxtMakplandocref"
        Me.TxtMakplandocref.Size = New System.Drawing.Size(111, 20)
        Me.TxtMakplandocref.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 255)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 13)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "เลขที่เอกสารแผนการตลาด"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 388
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtArappointdocrun)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.TxtArappointdocref)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtCallcenterdocref)
        Me.TabPage1.Controls.Add(Me.TxtMakplandocrun)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TxtMakplandocref)
        Me.TabPage1.Controls.Add(Me.TxtCallcenterdocrun)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtMessagedocrun)
        Me.TabPage1.Controls.Add(Me.TxtAnswerdocrun)
        Me.TabPage1.Controls.Add(Me.TxtMessagedocref)
        Me.TabPage1.Controls.Add(Me.TxtAnswerdocref)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TxtQuotationdocref)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtTaskdocrun)
        Me.TabPage1.Controls.Add(Me.TxtQuotationdocrun)
        Me.TabPage1.Controls.Add(Me.TxtTaskdocref)
        Me.TabPage1.Controls.Add(Me.TxtPersoncoderef)
        Me.TabPage1.Controls.Add(Me.TxtQuestiondocrun)
        Me.TabPage1.Controls.Add(Me.TxtPersoncoderun)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtQuestiondocref)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TxtNotedocref)
        Me.TabPage1.Controls.Add(Me.TxtArcoderef)
        Me.TabPage1.Controls.Add(Me.TxtNotedocrun)
        Me.TabPage1.Controls.Add(Me.TxtArcodecrun)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ตั้งค่ารายละเอียดกิจการ"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(786, 468)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 386
        Me.PictureBox1.TabStop = False
        '
        'Frm_docno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_docno"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าเลขที่เอกสาร"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtTaskdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArcodecrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMessagedocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPersoncoderun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtQuestiondocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNotedocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtQuotationdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCallcenterdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAnswerdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArappointdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMakplandocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTaskdocref As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtTaskdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtArcodecrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtArcoderef As System.Windows.Forms.TextBox
    Friend WithEvents TxtMessagedocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtMessagedocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersoncoderun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtPersoncoderef As System.Windows.Forms.TextBox
    Friend WithEvents TxtQuestiondocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtQuestiondocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtNotedocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtNotedocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtQuotationdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtQuotationdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtCallcenterdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtCallcenterdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtAnswerdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtAnswerdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtMakplandocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtMakplandocref As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtArappointdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtArappointdocref As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
