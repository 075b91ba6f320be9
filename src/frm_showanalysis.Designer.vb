Partial Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_showanalysis))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim Pie3DSeriesLabel1 As DevExpress.XtraCharts.Pie3DSeriesLabel = New DevExpress.XtraCharts.Pie3DSeriesLabel()
        Dim PiePointOptions1 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions()
        Dim Pie3DSeriesView1 As DevExpress.XtraCharts.Pie3DSeriesView = New DevExpress.XtraCharts.Pie3DSeriesView()
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SimpleDiagram3D1 As DevExpress.XtraCharts.SimpleDiagram3D = New DevExpress.XtraCharts.SimpleDiagram3D()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Pie3DSeriesLabel2 As DevExpress.XtraCharts.Pie3DSeriesLabel = New DevExpress.XtraCharts.Pie3DSeriesLabel()
        Dim PiePointOptions2 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions()
        Dim Pie3DSeriesView2 As DevExpress.XtraCharts.Pie3DSeriesView = New DevExpress.XtraCharts.Pie3DSeriesView()
        Dim Pie3DSeriesLabel3 As DevExpress.XtraCharts.Pie3DSeriesLabel = New DevExpress.XtraCharts.Pie3DSeriesLabel()
        Dim PiePointOptions3 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions()
        Dim Pie3DSeriesView3 As DevExpress.XtraCharts.Pie3DSeriesView = New DevExpress.XtraCharts.Pie3DSeriesView()
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel4 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions4 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SideBySideBarSeriesLabel5 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions5 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim XyDiagram4 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series5 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions6 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions7 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim LineSeriesView2 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim XyDiagram5 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series6 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel6 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions8 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SideBySideBarSeriesLabel7 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions9 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SimpleDiagram3D2 As DevExpress.XtraCharts.SimpleDiagram3D = New DevExpress.XtraCharts.SimpleDiagram3D()
        Dim Series7 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Pie3DSeriesLabel4 As DevExpress.XtraCharts.Pie3DSeriesLabel = New DevExpress.XtraCharts.Pie3DSeriesLabel()
        Dim PiePointOptions4 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions()
        Dim Pie3DSeriesView4 As DevExpress.XtraCharts.Pie3DSeriesView = New DevExpress.XtraCharts.Pie3DSeriesView()
        Dim Pie3DSeriesLabel5 As DevExpress.XtraCharts.Pie3DSeriesLabel = New DevExpress.XtraCharts.Pie3DSeriesLabel()
        Dim PiePointOptions5 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions()
        Dim Pie3DSeriesView5 As DevExpress.XtraCharts.Pie3DSeriesView = New DevExpress.XtraCharts.Pie3DSeriesView()
        Dim XyDiagram6 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series8 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel8 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions10 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim Pie3DSeriesLabel6 As DevExpress.XtraCharts.Pie3DSeriesLabel = New DevExpress.XtraCharts.Pie3DSeriesLabel()
        Dim PiePointOptions6 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions()
        Dim Pie3DSeriesView6 As DevExpress.XtraCharts.Pie3DSeriesView = New DevExpress.XtraCharts.Pie3DSeriesView()
        Dim SimpleDiagram3D3 As DevExpress.XtraCharts.SimpleDiagram3D = New DevExpress.XtraCharts.SimpleDiagram3D()
        Dim Series9 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim Pie3DSeriesLabel7 As DevExpress.XtraCharts.Pie3DSeriesLabel = New DevExpress.XtraCharts.Pie3DSeriesLabel()
        Dim PiePointOptions7 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions()
        Dim Pie3DSeriesView7 As DevExpress.XtraCharts.Pie3DSeriesView = New DevExpress.XtraCharts.Pie3DSeriesView()
        Dim Pie3DSeriesLabel8 As DevExpress.XtraCharts.Pie3DSeriesLabel = New DevExpress.XtraCharts.Pie3DSeriesLabel()
        Dim PiePointOptions8 As DevExpress.XtraCharts.PiePointOptions = New DevExpress.XtraCharts.PiePointOptions()
        Dim Pie3DSeriesView8 As DevExpress.XtraCharts.Pie3DSeriesView = New DevExpress.XtraCharts.Pie3DSeriesView()
        Dim XyDiagram7 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series10 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel3 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions11 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim LineSeriesView3 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim PointSeriesLabel4 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions12 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim LineSeriesView4 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim XyDiagram8 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series11 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel5 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions13 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim LineSeriesView5 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim PointSeriesLabel6 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions14 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim LineSeriesView6 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ChartQstcode = New DevExpress.XtraCharts.ChartControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChartQsale = New DevExpress.XtraCharts.ChartControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChartQStatus = New DevExpress.XtraCharts.ChartControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChartCallmedia = New DevExpress.XtraCharts.ChartControl()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ChartCallyear = New DevExpress.XtraCharts.ChartControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChartCallstcode = New DevExpress.XtraCharts.ChartControl()
        Me.ChartCallsector = New DevExpress.XtraCharts.ChartControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LabelSum = New System.Windows.Forms.Label()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Totalall = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ChartArsale = New DevExpress.XtraCharts.ChartControl()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ChartARSector = New DevExpress.XtraCharts.ChartControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ChartLeadSale = New DevExpress.XtraCharts.ChartControl()
        Me.ChartLeadQuan = New DevExpress.XtraCharts.ChartControl()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GridControlLead = New DevExpress.XtraGrid.GridControl()
        Me.GridViewLead = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.PrintForm = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.ChartQstcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartQsale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartQStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SimpleDiagram3D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.ChartCallmedia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartCallyear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartCallstcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartCallsector, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SimpleDiagram3D2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartArsale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartARSector, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SimpleDiagram3D3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Pie3DSeriesView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.ChartLeadSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartLeadQuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlLead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewLead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 1
        Me.ToolStrip.Text = "เพิ่ม"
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
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ChartQstcode)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ChartQsale)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ChartQStatus)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  Marketing statistic  "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ChartQstcode
        '
        Me.ChartQstcode.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartQstcode.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram1.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartQstcode.Diagram = XyDiagram1
        Me.ChartQstcode.Location = New System.Drawing.Point(8, 251)
        Me.ChartQstcode.Name = "ChartQstcode"
        Me.ChartQstcode.PaletteName = "Aspect"
        SideBySideBarSeriesLabel1.LineVisible = True
        PointOptions1.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel1.PointOptions = PointOptions1
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series1.Name = "Series 1"
        Series1.ShowInLegend = False
        Me.ChartQstcode.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Pie3DSeriesLabel1.LineVisible = True
        PiePointOptions1.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PiePointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        Pie3DSeriesLabel1.PointOptions = PiePointOptions1
        Me.ChartQstcode.SeriesTemplate.Label = Pie3DSeriesLabel1
        Me.ChartQstcode.SeriesTemplate.View = Pie3DSeriesView1
        Me.ChartQstcode.Size = New System.Drawing.Size(818, 242)
        Me.ChartQstcode.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(366, 496)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "กราฟยอดขายตามสินค้า"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(569, 235)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "กราฟยอดขายประจำเดือน"
        '
        'ChartQsale
        '
        Me.ChartQsale.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartQsale.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram2.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisY.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartQsale.Diagram = XyDiagram2
        Me.ChartQsale.Location = New System.Drawing.Point(422, 7)
        Me.ChartQsale.Name = "ChartQsale"
        Me.ChartQsale.PaletteName = "Office"
        SideBySideBarSeriesLabel2.LineVisible = True
        PointOptions2.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel2.PointOptions = PointOptions2
        Series2.Label = SideBySideBarSeriesLabel2
        Series2.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series2.Name = "Series 1"
        Series2.ShowInLegend = False
        Me.ChartQsale.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        SideBySideBarSeriesLabel3.LineVisible = True
        PointOptions3.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel3.PointOptions = PointOptions3
        Me.ChartQsale.SeriesTemplate.Label = SideBySideBarSeriesLabel3
        Me.ChartQsale.Size = New System.Drawing.Size(404, 225)
        Me.ChartQsale.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(143, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "กราฟสถานะใบเสนอราคา"
        '
        'ChartQStatus
        '
        Me.ChartQStatus.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartQStatus.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        SimpleDiagram3D1.RotationMatrixSerializable = "1;0;0;0;0;0.5;-0.866025403784439;0;0;0.866025403784439;0.5;0;0;0;0;1"
        Me.ChartQStatus.Diagram = SimpleDiagram3D1
        Me.ChartQStatus.Location = New System.Drawing.Point(8, 6)
        Me.ChartQStatus.Name = "ChartQStatus"
        Pie3DSeriesLabel2.LineVisible = True
        PiePointOptions2.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PiePointOptions2.PercentOptions.ValueAsPercent = False
        PiePointOptions2.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        Pie3DSeriesLabel2.PointOptions = PiePointOptions2
        Series3.Label = Pie3DSeriesLabel2
        Series3.Name = "Series 1"
        Series3.ShowInLegend = False
        Series3.View = Pie3DSeriesView2
        Me.ChartQStatus.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series3}
        Pie3DSeriesLabel3.LineVisible = True
        PiePointOptions3.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PiePointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        Pie3DSeriesLabel3.PointOptions = PiePointOptions3
        Me.ChartQStatus.SeriesTemplate.Label = Pie3DSeriesLabel3
        Me.ChartQStatus.SeriesTemplate.View = Pie3DSeriesView3
        Me.ChartQStatus.Size = New System.Drawing.Size(404, 226)
        Me.ChartQStatus.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.ChartCallmedia)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.ChartCallyear)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.ChartCallstcode)
        Me.TabPage2.Controls.Add(Me.ChartCallsector)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(834, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contact statistic"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(147, 496)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "กราฟการติดต่อประจำเดือน"
        '
        'ChartCallmedia
        '
        Me.ChartCallmedia.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartCallmedia.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram3.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram3.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisX.Range.SideMarginsEnabled = True
        XyDiagram3.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram3.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram3.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisY.Range.SideMarginsEnabled = True
        XyDiagram3.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartCallmedia.Diagram = XyDiagram3
        Me.ChartCallmedia.Location = New System.Drawing.Point(422, 251)
        Me.ChartCallmedia.Name = "ChartCallmedia"
        Me.ChartCallmedia.PaletteName = "Office"
        SideBySideBarSeriesLabel4.LineVisible = True
        PointOptions4.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel4.PointOptions = PointOptions4
        Series4.Label = SideBySideBarSeriesLabel4
        Series4.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series4.Name = "Series 1"
        Series4.ShowInLegend = False
        Me.ChartCallmedia.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series4}
        SideBySideBarSeriesLabel5.LineVisible = True
        PointOptions5.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel5.PointOptions = PointOptions5
        Me.ChartCallmedia.SeriesTemplate.Label = SideBySideBarSeriesLabel5
        Me.ChartCallmedia.Size = New System.Drawing.Size(404, 242)
        Me.ChartCallmedia.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(580, 496)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "กราฟการติดต่อตามสื่อ"
        '
        'ChartCallyear
        '
        Me.ChartCallyear.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartCallyear.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram4.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram4.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram4.AxisX.Range.SideMarginsEnabled = True
        XyDiagram4.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram4.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram4.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram4.AxisY.Range.SideMarginsEnabled = True
        XyDiagram4.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartCallyear.Diagram = XyDiagram4
        Me.ChartCallyear.Location = New System.Drawing.Point(6, 251)
        Me.ChartCallyear.Name = "ChartCallyear"
        Me.ChartCallyear.PaletteName = "Civic"
        PointSeriesLabel1.LineVisible = True
        PointOptions6.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointSeriesLabel1.PointOptions = PointOptions6
        Series5.Label = PointSeriesLabel1
        Series5.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series5.Name = "Series 1"
        Series5.ShowInLegend = False
        Series5.View = LineSeriesView1
        Me.ChartCallyear.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series5}
        PointSeriesLabel2.LineVisible = True
        PointOptions7.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions7.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointSeriesLabel2.PointOptions = PointOptions7
        Me.ChartCallyear.SeriesTemplate.Label = PointSeriesLabel2
        Me.ChartCallyear.SeriesTemplate.View = LineSeriesView2
        Me.ChartCallyear.Size = New System.Drawing.Size(404, 242)
        Me.ChartCallyear.TabIndex = 29
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(559, 235)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "กราฟการติดต่อตามชนิดข้อมูล"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(132, 235)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "กราฟการติดต่อตามประเภท"
        '
        'ChartCallstcode
        '
        Me.ChartCallstcode.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartCallstcode.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram5.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram5.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram5.AxisX.Range.SideMarginsEnabled = True
        XyDiagram5.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram5.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram5.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram5.AxisY.Range.SideMarginsEnabled = True
        XyDiagram5.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartCallstcode.Diagram = XyDiagram5
        Me.ChartCallstcode.Location = New System.Drawing.Point(6, 7)
        Me.ChartCallstcode.Name = "ChartCallstcode"
        Me.ChartCallstcode.PaletteName = "Module"
        SideBySideBarSeriesLabel6.LineVisible = True
        PointOptions8.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions8.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel6.PointOptions = PointOptions8
        Series6.Label = SideBySideBarSeriesLabel6
        Series6.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series6.Name = "Series 1"
        Series6.ShowInLegend = False
        Me.ChartCallstcode.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series6}
        SideBySideBarSeriesLabel7.LineVisible = True
        PointOptions9.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions9.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel7.PointOptions = PointOptions9
        Me.ChartCallstcode.SeriesTemplate.Label = SideBySideBarSeriesLabel7
        Me.ChartCallstcode.Size = New System.Drawing.Size(404, 225)
        Me.ChartCallstcode.TabIndex = 26
        '
        'ChartCallsector
        '
        Me.ChartCallsector.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartCallsector.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        SimpleDiagram3D2.RotationMatrixSerializable = "1;0;0;0;0;0.5;-0.866025403784439;0;0;0.866025403784439;0.5;0;0;0;0;1"
        Me.ChartCallsector.Diagram = SimpleDiagram3D2
        Me.ChartCallsector.Location = New System.Drawing.Point(424, 6)
        Me.ChartCallsector.Name = "ChartCallsector"
        Pie3DSeriesLabel4.LineVisible = True
        PiePointOptions4.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PiePointOptions4.PercentOptions.ValueAsPercent = False
        PiePointOptions4.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        Pie3DSeriesLabel4.PointOptions = PiePointOptions4
        Series7.Label = Pie3DSeriesLabel4
        Series7.Name = "Series 1"
        Series7.ShowInLegend = False
        Series7.View = Pie3DSeriesView4
        Me.ChartCallsector.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series7}
        Pie3DSeriesLabel5.LineVisible = True
        PiePointOptions5.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PiePointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        Pie3DSeriesLabel5.PointOptions = PiePointOptions5
        Me.ChartCallsector.SeriesTemplate.Label = Pie3DSeriesLabel5
        Me.ChartCallsector.SeriesTemplate.View = Pie3DSeriesView5
        Me.ChartCallsector.Size = New System.Drawing.Size(404, 226)
        Me.ChartCallsector.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.LabelSum)
        Me.TabPage3.Controls.Add(Me.GridControl)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.ChartArsale)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.ChartARSector)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(834, 514)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Customer statistic"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'LabelSum
        '
        Me.LabelSum.AutoSize = True
        Me.LabelSum.ForeColor = System.Drawing.Color.Red
        Me.LabelSum.Location = New System.Drawing.Point(517, 226)
        Me.LabelSum.Name = "LabelSum"
        Me.LabelSum.Size = New System.Drawing.Size(113, 13)
        Me.LabelSum.TabIndex = 35
        Me.LabelSum.Text = "ยอดขายล่าสุดตามลูกค้า"
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(418, 6)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.GridControl.Size = New System.Drawing.Size(408, 217)
        Me.GridControl.TabIndex = 34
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
        Me.GridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseFont = True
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Days, Me.Docno, Me.Arname, Me.Totalall})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowFilter = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowDetailButtons = False
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Days
        '
        Me.Days.Caption = "วันที่"
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowEdit = False
        Me.Days.OptionsColumn.AllowFocus = False
        Me.Days.Visible = True
        Me.Days.VisibleIndex = 0
        Me.Days.Width = 80
        '
        'Docno
        '
        Me.Docno.Caption = "เอกสาร"
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.OptionsColumn.AllowEdit = False
        Me.Docno.OptionsColumn.AllowFocus = False
        Me.Docno.Visible = True
        Me.Docno.VisibleIndex = 1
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
        Me.Arname.Width = 156
        '
        'Totalall
        '
        Me.Totalall.Caption = "ยอดขาย"
        Me.Totalall.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.Totalall.FieldName = "Totalall"
        Me.Totalall.Name = "Totalall"
        Me.Totalall.OptionsColumn.AllowEdit = False
        Me.Totalall.OptionsColumn.AllowFocus = False
        Me.Totalall.Visible = True
        Me.Totalall.VisibleIndex = 3
        Me.Totalall.Width = 95
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Green
        Me.Label9.Location = New System.Drawing.Point(359, 496)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(141, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "กราฟแสดงยอดขายตามลูกค้า"
        '
        'ChartArsale
        '
        Me.ChartArsale.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartArsale.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram6.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram6.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram6.AxisX.Range.SideMarginsEnabled = True
        XyDiagram6.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram6.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram6.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram6.AxisY.Range.SideMarginsEnabled = True
        XyDiagram6.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartArsale.Diagram = XyDiagram6
        Me.ChartArsale.Location = New System.Drawing.Point(8, 242)
        Me.ChartArsale.Name = "ChartArsale"
        Me.ChartArsale.PaletteName = "Metro"
        SideBySideBarSeriesLabel8.LineVisible = True
        PointOptions10.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions10.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel8.PointOptions = PointOptions10
        Series8.Label = SideBySideBarSeriesLabel8
        Series8.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series8.Name = "Series 1"
        Series8.ShowInLegend = False
        Me.ChartArsale.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series8}
        Pie3DSeriesLabel6.LineVisible = True
        PiePointOptions6.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PiePointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        Pie3DSeriesLabel6.PointOptions = PiePointOptions6
        Me.ChartArsale.SeriesTemplate.Label = Pie3DSeriesLabel6
        Me.ChartArsale.SeriesTemplate.View = Pie3DSeriesView6
        Me.ChartArsale.Size = New System.Drawing.Size(818, 251)
        Me.ChartArsale.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(115, 226)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(183, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "กราฟแสดงจำนวนลูกค้าตามชนิดข้อมูล"
        '
        'ChartARSector
        '
        Me.ChartARSector.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartARSector.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        SimpleDiagram3D3.RotationMatrixSerializable = "1;0;0;0;0;0.5;-0.866025403784439;0;0;0.866025403784439;0.5;0;0;0;0;1"
        Me.ChartARSector.Diagram = SimpleDiagram3D3
        Me.ChartARSector.Location = New System.Drawing.Point(8, 6)
        Me.ChartARSector.Name = "ChartARSector"
        Me.ChartARSector.PaletteName = "Concourse"
        Pie3DSeriesLabel7.LineVisible = True
        PiePointOptions7.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PiePointOptions7.PercentOptions.ValueAsPercent = False
        PiePointOptions7.PointView = DevExpress.XtraCharts.PointView.ArgumentAndValues
        PiePointOptions7.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Percent
        Pie3DSeriesLabel7.PointOptions = PiePointOptions7
        Series9.Label = Pie3DSeriesLabel7
        Series9.Name = "Series 1"
        Series9.ShowInLegend = False
        Series9.View = Pie3DSeriesView7
        Me.ChartARSector.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series9}
        Pie3DSeriesLabel8.LineVisible = True
        PiePointOptions8.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PiePointOptions8.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        Pie3DSeriesLabel8.PointOptions = PiePointOptions8
        Me.ChartARSector.SeriesTemplate.Label = Pie3DSeriesLabel8
        Me.ChartARSector.SeriesTemplate.View = Pie3DSeriesView8
        Me.ChartARSector.Size = New System.Drawing.Size(404, 217)
        Me.ChartARSector.TabIndex = 2
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.ChartLeadSale)
        Me.TabPage4.Controls.Add(Me.ChartLeadQuan)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.GridControlLead)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(834, 514)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Lead statistic"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(529, 493)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "แสดงจำนวนที่ขาย"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(529, 235)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(99, 13)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "แสดงจำนวนทั้งหมด"
        '
        'ChartLeadSale
        '
        Me.ChartLeadSale.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartLeadSale.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram7.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram7.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram7.AxisX.Range.SideMarginsEnabled = True
        XyDiagram7.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram7.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram7.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram7.AxisY.Range.SideMarginsEnabled = True
        XyDiagram7.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartLeadSale.Diagram = XyDiagram7
        Me.ChartLeadSale.Location = New System.Drawing.Point(300, 257)
        Me.ChartLeadSale.Name = "ChartLeadSale"
        Me.ChartLeadSale.PaletteName = "Civic"
        PointSeriesLabel3.LineVisible = True
        PointOptions11.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions11.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointSeriesLabel3.PointOptions = PointOptions11
        Series10.Label = PointSeriesLabel3
        Series10.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series10.Name = "Series 1"
        Series10.ShowInLegend = False
        LineSeriesView3.Color = System.Drawing.Color.Blue
        Series10.View = LineSeriesView3
        Me.ChartLeadSale.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series10}
        PointSeriesLabel4.LineVisible = True
        PointOptions12.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions12.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointSeriesLabel4.PointOptions = PointOptions12
        Me.ChartLeadSale.SeriesTemplate.Label = PointSeriesLabel4
        Me.ChartLeadSale.SeriesTemplate.View = LineSeriesView4
        Me.ChartLeadSale.Size = New System.Drawing.Size(528, 228)
        Me.ChartLeadSale.TabIndex = 43
        '
        'ChartLeadQuan
        '
        Me.ChartLeadQuan.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartLeadQuan.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram8.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram8.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram8.AxisX.Range.SideMarginsEnabled = True
        XyDiagram8.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram8.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram8.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram8.AxisY.Range.SideMarginsEnabled = True
        XyDiagram8.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartLeadQuan.Diagram = XyDiagram8
        Me.ChartLeadQuan.Location = New System.Drawing.Point(298, 5)
        Me.ChartLeadQuan.Name = "ChartLeadQuan"
        Me.ChartLeadQuan.PaletteName = "Civic"
        PointSeriesLabel5.LineVisible = True
        PointOptions13.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions13.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointSeriesLabel5.PointOptions = PointOptions13
        Series11.Label = PointSeriesLabel5
        Series11.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Series11.Name = "Series 1"
        Series11.ShowInLegend = False
        Series11.View = LineSeriesView5
        Me.ChartLeadQuan.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series11}
        PointSeriesLabel6.LineVisible = True
        PointOptions14.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions14.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointSeriesLabel6.PointOptions = PointOptions14
        Me.ChartLeadQuan.SeriesTemplate.Label = PointSeriesLabel6
        Me.ChartLeadQuan.SeriesTemplate.View = LineSeriesView6
        Me.ChartLeadQuan.Size = New System.Drawing.Size(528, 221)
        Me.ChartLeadQuan.TabIndex = 42
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Green
        Me.Label15.Location = New System.Drawing.Point(10, 477)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "% การขาย :"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Green
        Me.Label14.Location = New System.Drawing.Point(98, 477)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(82, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "%"
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(109, 444)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "XXX.XX"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(109, 411)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "XXX.XX"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(10, 444)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "รวมปิดการขาย :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(10, 411)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "รวมจำนวน :"
        '
        'GridControlLead
        '
        Me.GridControlLead.Location = New System.Drawing.Point(8, 6)
        Me.GridControlLead.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlLead.MainView = Me.GridViewLead
        Me.GridControlLead.Name = "GridControlLead"
        Me.GridControlLead.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RepositoryItemCalcEdit1, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4})
        Me.GridControlLead.Size = New System.Drawing.Size(282, 380)
        Me.GridControlLead.TabIndex = 35
        Me.GridControlLead.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewLead})
        '
        'GridViewLead
        '
        Me.GridViewLead.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLead.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLead.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewLead.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewLead.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewLead.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewLead.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewLead.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewLead.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLead.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewLead.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewLead.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewLead.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewLead.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewLead.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewLead.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewLead.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewLead.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLead.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLead.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewLead.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewLead.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewLead.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewLead.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewLead.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewLead.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewLead.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewLead.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewLead.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewLead.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewLead.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewLead.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewLead.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewLead.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewLead.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewLead.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLead.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLead.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewLead.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewLead.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewLead.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLead.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLead.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewLead.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewLead.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewLead.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLead.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLead.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewLead.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewLead.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewLead.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewLead.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewLead.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewLead.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLead.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLead.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewLead.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewLead.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewLead.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewLead.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewLead.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLead.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLead.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewLead.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLead.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewLead.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewLead.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewLead.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewLead.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLead.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewLead.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewLead.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewLead.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewLead.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewLead.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewLead.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewLead.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewLead.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewLead.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewLead.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewLead.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewLead.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewLead.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewLead.Appearance.Row.Options.UseBackColor = True
        Me.GridViewLead.Appearance.Row.Options.UseForeColor = True
        Me.GridViewLead.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewLead.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewLead.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewLead.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewLead.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewLead.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewLead.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewLead.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewLead.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3})
        Me.GridViewLead.GridControl = Me.GridControlLead
        Me.GridViewLead.Name = "GridViewLead"
        Me.GridViewLead.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewLead.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewLead.OptionsCustomization.AllowFilter = False
        Me.GridViewLead.OptionsCustomization.AllowGroup = False
        Me.GridViewLead.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewLead.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewLead.OptionsView.ShowDetailButtons = False
        Me.GridViewLead.OptionsView.ShowGroupPanel = False
        Me.GridViewLead.OptionsView.ShowIndicator = False
        Me.GridViewLead.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewLead.PaintStyleName = "Office2003"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ประจำเดือน"
        Me.GridColumn1.FieldName = "Leadmonth"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 92
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "จำนวน"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.GridColumn2.FieldName = "Leadquan"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 95
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "ปิดการขาย"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemTextEdit4
        Me.GridColumn3.FieldName = "Leadsale"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 93
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemTextEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'PrintForm
        '
        Me.PrintForm.DocumentName = "document"
        Me.PrintForm.Form = Me
        Me.PrintForm.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm.PrinterSettings = CType(resources.GetObject("PrintForm.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm.PrintFileName = Nothing
        '
        'Frm_showanalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_showanalysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "AldeVio Dash board"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartQstcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartQsale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SimpleDiagram3D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartQStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartCallmedia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartCallyear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartCallstcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SimpleDiagram3D2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartCallsector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartArsale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SimpleDiagram3D3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Pie3DSeriesView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartARSector, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(XyDiagram7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartLeadSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartLeadQuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlLead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewLead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
