<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_arhistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arhistory))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtIDCardNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtVisaNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboSex = New System.Windows.Forms.ComboBox()
        Me.ComboMarrystatus = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtChildNo = New DevExpress.XtraEditors.CalcEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboEducation = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtIncomepermonth = New DevExpress.XtraEditors.CalcEdit()
        Me.ComboNationality = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboOrigin = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboRelegation = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboOccupation = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtHistorylinkID = New DevExpress.XtraEditors.CalcEdit()
        Me.ComboHobby = New System.Windows.Forms.ComboBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtChildNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtIncomepermonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtHistorylinkID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(88, 238)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "เลขที่บัตรประชาชน"
        '
        'TxtIDCardNo
        '
        Me.TxtIDCardNo.Location = New System.Drawing.Point(201, 234)
        Me.TxtIDCardNo.MaxLength = 30
        Me.TxtIDCardNo.Name = "TxtIDCardNo"
        Me.TxtIDCardNo.Size = New System.Drawing.Size(288, 20)
        Me.TxtIDCardNo.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 262)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 127
        Me.Label7.Text = "เลขที่ Visa"
        '
        'TxtVisaNo
        '
        Me.TxtVisaNo.Location = New System.Drawing.Point(201, 258)
        Me.TxtVisaNo.MaxLength = 30
        Me.TxtVisaNo.Name = "TxtVisaNo"
        Me.TxtVisaNo.Size = New System.Drawing.Size(288, 20)
        Me.TxtVisaNo.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(88, 288)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 129
        Me.Label8.Text = "งานอดิเรก"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(617, 31)
        Me.ToolStrip.TabIndex = 162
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(88, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 164
        Me.Label11.Text = "เพศ"
        '
        'ComboSex
        '
        Me.ComboSex.FormattingEnabled = True
        Me.ComboSex.Items.AddRange(New Object() {"M = ชาย", "F = หญิง"})
        Me.ComboSex.Location = New System.Drawing.Point(201, 6)
        Me.ComboSex.Name = "ComboSex"
        Me.ComboSex.Size = New System.Drawing.Size(166, 21)
        Me.ComboSex.TabIndex = 0
        '
        'ComboMarrystatus
        '
        Me.ComboMarrystatus.FormattingEnabled = True
        Me.ComboMarrystatus.Items.AddRange(New Object() {"1 = โสด", "2 = สมรส", "3 = หม้าย", "4 = หย่า", "5 = อื่นๆ"})
        Me.ComboMarrystatus.Location = New System.Drawing.Point(201, 32)
        Me.ComboMarrystatus.Name = "ComboMarrystatus"
        Me.ComboMarrystatus.Size = New System.Drawing.Size(167, 21)
        Me.ComboMarrystatus.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(88, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "สถานะภาพการสมรส"
        '
        'TxtChildNo
        '
        Me.TxtChildNo.Location = New System.Drawing.Point(201, 57)
        Me.TxtChildNo.Name = "TxtChildNo"
        Me.TxtChildNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtChildNo.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtChildNo.Properties.NullText = "0"
        Me.TxtChildNo.Size = New System.Drawing.Size(166, 20)
        Me.TxtChildNo.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(88, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 489
        Me.Label4.Text = "จำนวนบุตร"
        '
        'ComboEducation
        '
        Me.ComboEducation.FormattingEnabled = True
        Me.ComboEducation.Items.AddRange(New Object() {"1 = ประถมศึกษา", "2 = มัธยมศึกษา", "3 = อนุปริญญา", "4 = ปริญญาตรี", "5 = ปริญญาโท", "6 = ปริญญาเอก"})
        Me.ComboEducation.Location = New System.Drawing.Point(201, 81)
        Me.ComboEducation.Name = "ComboEducation"
        Me.ComboEducation.Size = New System.Drawing.Size(167, 21)
        Me.ComboEducation.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(88, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 490
        Me.Label9.Text = "ระดับการศึกษา"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(88, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 493
        Me.Label10.Text = "รายได้ต่อเดือน"
        '
        'TxtIncomepermonth
        '
        Me.TxtIncomepermonth.Location = New System.Drawing.Point(201, 106)
        Me.TxtIncomepermonth.Name = "TxtIncomepermonth"
        Me.TxtIncomepermonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtIncomepermonth.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtIncomepermonth.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtIncomepermonth.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtIncomepermonth.Properties.EditFormat.FormatString = "n2"
        Me.TxtIncomepermonth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtIncomepermonth.Properties.NullText = "0.00"
        Me.TxtIncomepermonth.Size = New System.Drawing.Size(166, 20)
        Me.TxtIncomepermonth.TabIndex = 4
        '
        'ComboNationality
        '
        Me.ComboNationality.FormattingEnabled = True
        Me.ComboNationality.Location = New System.Drawing.Point(201, 130)
        Me.ComboNationality.Name = "ComboNationality"
        Me.ComboNationality.Size = New System.Drawing.Size(288, 21)
        Me.ComboNationality.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(88, 134)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 494
        Me.Label12.Text = "สัญชาติ"
        '
        'ComboOrigin
        '
        Me.ComboOrigin.FormattingEnabled = True
        Me.ComboOrigin.Location = New System.Drawing.Point(201, 157)
        Me.ComboOrigin.Name = "ComboOrigin"
        Me.ComboOrigin.Size = New System.Drawing.Size(288, 21)
        Me.ComboOrigin.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(88, 161)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 13)
        Me.Label14.TabIndex = 496
        Me.Label14.Text = "เชื้อชาติ"
        '
        'ComboRelegation
        '
        Me.ComboRelegation.FormattingEnabled = True
        Me.ComboRelegation.Location = New System.Drawing.Point(201, 184)
        Me.ComboRelegation.Name = "ComboRelegation"
        Me.ComboRelegation.Size = New System.Drawing.Size(288, 21)
        Me.ComboRelegation.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(88, 188)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 498
        Me.Label2.Text = "ศาสนา"
        '
        'ComboOccupation
        '
        Me.ComboOccupation.FormattingEnabled = True
        Me.ComboOccupation.Location = New System.Drawing.Point(201, 209)
        Me.ComboOccupation.Name = "ComboOccupation"
        Me.ComboOccupation.Size = New System.Drawing.Size(288, 21)
        Me.ComboOccupation.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(88, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 500
        Me.Label3.Text = "อาชีพ"
        '
        'TxtHistorylinkID
        '
        Me.TxtHistorylinkID.Location = New System.Drawing.Point(506, 6)
        Me.TxtHistorylinkID.Name = "TxtHistorylinkID"
        Me.TxtHistorylinkID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtHistorylinkID.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtHistorylinkID.Properties.NullText = "0"
        Me.TxtHistorylinkID.Size = New System.Drawing.Size(72, 20)
        Me.TxtHistorylinkID.TabIndex = 501
        Me.TxtHistorylinkID.Visible = False
        '
        'ComboHobby
        '
        Me.ComboHobby.FormattingEnabled = True
        Me.ComboHobby.Location = New System.Drawing.Point(201, 284)
        Me.ComboHobby.Name = "ComboHobby"
        Me.ComboHobby.Size = New System.Drawing.Size(288, 21)
        Me.ComboHobby.TabIndex = 502
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(617, 352)
        Me.TabControl.TabIndex = 504
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.ComboHobby)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtHistorylinkID)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ComboOccupation)
        Me.TabPage1.Controls.Add(Me.TxtIDCardNo)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.ComboRelegation)
        Me.TabPage1.Controls.Add(Me.TxtVisaNo)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.ComboOrigin)
        Me.TabPage1.Controls.Add(Me.ComboSex)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ComboNationality)
        Me.TabPage1.Controls.Add(Me.ComboMarrystatus)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtChildNo)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtIncomepermonth)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.ComboEducation)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(609, 326)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลประวัติส่วนตัว"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(565, 284)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'Frm_arhistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 383)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_arhistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "บันทึกประวัติส่วนตัว"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtChildNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtIncomepermonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtHistorylinkID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtHistorylinkID As DevExpress.XtraEditors.CalcEdit
    Public WithEvents TxtIDCardNo As System.Windows.Forms.TextBox
    Public WithEvents TxtVisaNo As System.Windows.Forms.TextBox
    Public WithEvents ComboSex As System.Windows.Forms.ComboBox
    Public WithEvents ComboMarrystatus As System.Windows.Forms.ComboBox
    Public WithEvents TxtChildNo As DevExpress.XtraEditors.CalcEdit
    Public WithEvents ComboEducation As System.Windows.Forms.ComboBox
    Public WithEvents TxtIncomepermonth As DevExpress.XtraEditors.CalcEdit
    Public WithEvents ComboNationality As System.Windows.Forms.ComboBox
    Public WithEvents ComboOrigin As System.Windows.Forms.ComboBox
    Public WithEvents ComboRelegation As System.Windows.Forms.ComboBox
    Public WithEvents ComboOccupation As System.Windows.Forms.ComboBox
    Public WithEvents ComboHobby As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
