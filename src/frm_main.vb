<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_main : Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Thai message text that ends in a space, so text joined after it stays separated. It is a
    ''' per-instance field, so each form instance holds its own copy.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Thai message text with a trailing space, kept beside mErrorMsg as a second fixed prefix that
    ''' other text can be appended to.
    ''' </summary>
    Dim mConnectMsg As String = "ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "

    ''' <summary>
    ''' The control fields below have no initializers and stay Nothing until InitializeComponent
    ''' assigns them. Any code in this constructor that touches a control must therefore come after
    ''' that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form still releases its window handle and child controls
        ' even if disposing the component container throws.
        Try
            ' When disposing is False, the call comes from finalization. Other managed objects may
            ' already be finalized then, so the container is only disposed on an explicit Dispose.
            ' The null check covers a form that registered no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs on every path, whichever value disposing has, so base cleanup is never
            ' skipped.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared WithEvents so that Handles clauses can bind to it. Assigning
    ''' a new object to such a field moves its handlers onto the new object, so replacing a control
    ''' does not leave its events unwired.
    ''' </summary>
    Friend WithEvents MainRibbonControl As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents ToolsBtnCodegen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuStcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel5 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents ToolsBtnProgramlog As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnDocno As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCompany As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnPermit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnUserlogin As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnBackup As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RibbonTabItem1 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonTabItem5 As DevComponents.DotNetBar.RibbonTabItem
    ''' <summary>
    ''' The Office2007StartButton hosts the nested ItemContainer and ButtonItem entries that follow.
    ''' Those entries appear in the ribbon's application menu rather than on a tab panel.
    ''' </summary>
    Friend WithEvents StartButton As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItemConn As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemLogin As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemCal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemWeb As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnCal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnExit As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' A StatusStrip with one ToolStripStatusLabel, which gives the form a single status text area
    ''' along the bottom edge.
    ''' </summary>
    Friend WithEvents MainStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents LangStatus As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The ExplorerBar holds two ExplorerBarGroupItem sections. Each button item below one of them
    ''' is shown only while its group is expanded.
    ''' </summary>
    Friend WithEvents ExplorerBar As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents MainGroup As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents BtnQ1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UtilityGroup As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents BtnQConnect As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQLogin As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' Three separate Windows.Forms Timers. Their Tick events are raised on the UI thread, so
    ''' handlers can touch controls directly without marshalling.
    ''' </summary>
    Friend WithEvents TimerLogin As System.Windows.Forms.Timer
    Friend WithEvents TimerClose As System.Windows.Forms.Timer
    Friend WithEvents TimerShowLang As System.Windows.Forms.Timer
    Friend WithEvents ControlBtnHide As DevComponents.DotNetBar.ButtonItem
    ''' <summary>
    ''' A NotifyIcon only appears in the tray once its Visible property is set. Because it is a
    ''' component, it needs disposing so its icon does not linger after the form closes.
    ''' </summary>
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents RibbonPanel4 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem4 As DevComponents.DotNetBar.RibbonTabItem
    ''' <summary>
    ''' The ButtonX fields and the mnu ButtonItem fields that follow are separate objects of
    ''' different types. A ButtonItem is shown only where some container includes it in its item
    ''' list.
    ''' </summary>
    Friend WithEvents ToolsBtnRepAR As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuReparcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReparcodeanalysis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepcallcenter As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepcallcenter As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepcallcenterdetail As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepcallcenteranalysis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReptrack As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepappoint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepappoint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepappointdetail As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepappointanalysis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepquotation As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepquotation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepquotationdetail As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepquotationanalysis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnReptask As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuReptask As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReptaskdetail As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReptaskanalysis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepservicecard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCallcenterinfomation As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuNote As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepnote As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ6 As DevComponents.DotNetBar.ButtonItem

End Class
