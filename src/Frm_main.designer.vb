Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    Public WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents ButtonItemUnregis As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnLang As DevComponents.DotNetBar.ButtonItem

    Private WithEvents DefaultLookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents mnuMediacode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuTaskcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuContactcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuAppointcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuProblemcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuDepartment As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuSaleteam As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuPersoncode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuPersontarget As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuTrackcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnShowcallcenter As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnArbasic As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuArgroup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuArlevelcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuArsectorcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuBusinesscode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuLikecode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuUnlikecode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuHobby As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuProvince As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuOrigin As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuNationality As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRelegation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuOccupation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TimerShow As System.Windows.Forms.Timer
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem2 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ToolsBtnArcode As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnQuotation As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnArappoint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCellcenter As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnTask As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnServicecard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RibbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem3 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ToolsBtnMakplan As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnMessage As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnNote As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnDirectmail As DevComponents.DotNetBar.ButtonX
End Class
