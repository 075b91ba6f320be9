<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_seekarcode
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_seekarcode))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Arcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Artitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arnickname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Artel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Armobile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arprovince = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridControlContact = New DevExpress.XtraGrid.GridControl()
        Me.GridViewContact = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Arcodecontact = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.Arcontactcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSeek = New System.Windows.Forms.TextBox()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 1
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
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 54
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.GridControlContact)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtSeek)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "เงื่อนไขการค้นหา"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.CheckBox9)
        Me.GroupBox1.Location = New System.Drawing.Point(662, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 52)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ชนิดข้อมูล"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(9, 22)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox8.TabIndex = 29
        Me.CheckBox8.Text = "ข้อมูลหลัก"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(96, 22)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox9.TabIndex = 30
        Me.CheckBox9.Text = "ผู้ติดต่อ"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(6, 350)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "ข้อมูลผู้ติดต่อ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "รายละเอียดที่ต้องการค้นหา"
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(6, 123)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2})
        Me.GridControl.Size = New System.Drawing.Size(818, 224)
        Me.GridControl.TabIndex = 40
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridView.Appearance.Empty.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupRow.Options.UseFont = True
        Me.GridView.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.Preview.Options.UseBackColor = True
        Me.GridView.Appearance.Preview.Options.UseForeColor = True
        Me.GridView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.Row.Options.UseBackColor = True
        Me.GridView.Appearance.Row.Options.UseForeColor = True
        Me.GridView.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Arcode, Me.Artitle, Me.Arname, Me.Arnickname, Me.Artel, Me.Armobile, Me.Arprovince})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowFilter = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Arcode
        '
        Me.Arcode.Caption = "รหัสลูกค้า"
        Me.Arcode.FieldName = "Arcode"
        Me.Arcode.Name = "Arcode"
        Me.Arcode.OptionsColumn.AllowEdit = False
        Me.Arcode.OptionsColumn.AllowFocus = False
        Me.Arcode.Visible = True
        Me.Arcode.VisibleIndex = 0
        Me.Arcode.Width = 80
        '
        'Artitle
        '
        Me.Artitle.Caption = "คำนำหน้าชื่อ"
        Me.Artitle.FieldName = "Artitle"
        Me.Artitle.Name = "Artitle"
        Me.Artitle.OptionsColumn.AllowEdit = False
        Me.Artitle.OptionsColumn.AllowFocus = False
        Me.Artitle.Visible = True
        Me.Artitle.VisibleIndex = 1
        Me.Artitle.Width = 80
        '
        'Arname
        '
        Me.Arname.Caption = "ชื่อ"
        Me.Arname.FieldName = "Arname"
        Me.Arname.Name = "Arname"
        Me.Arname.OptionsColumn.AllowEdit = False
        Me.Arname.OptionsColumn.AllowFocus = False
        Me.Arname.Visible = True
        Me.Arname.VisibleIndex = 2
        Me.Arname.Width = 180
        '
        'Arnickname
        '
        Me.Arnickname.Caption = "ชื่อเล่น"
        Me.Arnickname.FieldName = "Arnickname"
        Me.Arnickname.Name = "Arnickname"
        Me.Arnickname.OptionsColumn.AllowEdit = False
        Me.Arnickname.OptionsColumn.AllowFocus = False
        Me.Arnickname.Visible = True
        Me.Arnickname.VisibleIndex = 3
        Me.Arnickname.Width = 110
        '
        'Artel
        '
        Me.Artel.Caption = "โทรศัพท์"
        Me.Artel.FieldName = "Artel"
        Me.Artel.Name = "Artel"
        Me.Artel.OptionsColumn.AllowEdit = False
        Me.Artel.OptionsColumn.AllowFocus = False
        Me.Artel.Visible = True
        Me.Artel.VisibleIndex = 4
        Me.Artel.Width = 100
        '
        'Armobile
        '
        Me.Armobile.Caption = "มือถือ"
        Me.Armobile.FieldName = "Armobile"
        Me.Armobile.Name = "Armobile"
        Me.Armobile.OptionsColumn.AllowEdit = False
        Me.Armobile.OptionsColumn.AllowFocus = False
        Me.Armobile.Visible = True
        Me.Armobile.VisibleIndex = 5
        Me.Armobile.Width = 100
        '
        'Arprovince
        '
        Me.Arprovince.Caption = "จังหวัด"
        Me.Arprovince.FieldName = "Arprovince"
        Me.Arprovince.Name = "Arprovince"
        Me.Arprovince.OptionsColumn.AllowEdit = False
        Me.Arprovince.OptionsColumn.AllowFocus = False
        Me.Arprovince.Visible = True
        Me.Arprovince.VisibleIndex = 6
        Me.Arprovince.Width = 120
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'GridControlContact
        '
        Me.GridControlContact.Location = New System.Drawing.Point(6, 366)
        Me.GridControlContact.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlContact.MainView = Me.GridViewContact
        Me.GridControlContact.Name = "GridControlContact"
        Me.GridControlContact.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.GridControlContact.Size = New System.Drawing.Size(818, 142)
        Me.GridControlContact.TabIndex = 39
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
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(6, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "ข้อมูลหลัก"
        '
        'TxtSeek
        '
        Me.TxtSeek.Location = New System.Drawing.Point(6, 81)
        Me.TxtSeek.Name = "TxtSeek"
        Me.TxtSeek.Size = New System.Drawing.Size(736, 20)
        Me.TxtSeek.TabIndex = 36
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeek.Location = New System.Drawing.Point(749, 68)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(75, 35)
        Me.BtnSeek.TabIndex = 38
        Me.BtnSeek.Text = "ค้น (F7)"
        Me.BtnSeek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.CheckBox10)
        Me.GroupBox.Controls.Add(Me.CheckBox2)
        Me.GroupBox.Controls.Add(Me.CheckBox1)
        Me.GroupBox.Controls.Add(Me.CheckBox7)
        Me.GroupBox.Controls.Add(Me.CheckBox3)
        Me.GroupBox.Controls.Add(Me.CheckBox4)
        Me.GroupBox.Controls.Add(Me.CheckBox5)
        Me.GroupBox.Controls.Add(Me.CheckBox6)
        Me.GroupBox.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(650, 52)
        Me.GroupBox.TabIndex = 35
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เงื่อนไข"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(405, 22)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(80, 17)
        Me.CheckBox10.TabIndex = 35
        Me.CheckBox10.Text = "เบอร์แฟกซ์"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(64, 22)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox2.TabIndex = 34
        Me.CheckBox2.Text = "ชื่อเล่น"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 22)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(39, 17)
        Me.CheckBox1.TabIndex = 33
        Me.CheckBox1.Text = "ชื่อ"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(572, 22)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox7.TabIndex = 32
        Me.CheckBox7.Text = "รหัสลูกค้า"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(147, 22)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(46, 17)
        Me.CheckBox3.TabIndex = 24
        Me.CheckBox3.Text = "ที่อยู่"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(217, 22)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(91, 17)
        Me.CheckBox4.TabIndex = 25
        Me.CheckBox4.Text = "เบอร์โทรศัพท์"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(314, 22)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox5.TabIndex = 26
        Me.CheckBox5.Text = "เบอร์มือถือ"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(500, 22)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox6.TabIndex = 27
        Me.CheckBox6.Text = "จังหวัด"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'Frm_seekarcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_seekarcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ค้นหารหัสลูกค้า"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Arcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Artitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arnickname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Artel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Armobile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arprovince As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridControlContact As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewContact As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Arcodecontact As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontacttitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactnickname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactposition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactaddr1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactaddr2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactprovince As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactpostcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontacttel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactmobile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactfax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactmail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactweb As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactcomments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactbirthday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcontactcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSeek As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
End Class
