' Adds nine public drop-down lists and a calculator-style income editor to the form. On load it
' calls CreateLanguageFileNoGrid, SetLanguage, CleckPermission and ClearText in a fixed order,
' saving the form title between the second and third calls.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so methods of this class can attach to their events with Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents ComboHobby As System.Windows.Forms.ComboBox
    Public WithEvents ComboOccupation As System.Windows.Forms.ComboBox
    Public WithEvents ComboRelegation As System.Windows.Forms.ComboBox
    Public WithEvents ComboOrigin As System.Windows.Forms.ComboBox
    Public WithEvents ComboNationality As System.Windows.Forms.ComboBox
    Public WithEvents ComboMarrystatus As System.Windows.Forms.ComboBox
    Public WithEvents ComboSex As System.Windows.Forms.ComboBox
    Public WithEvents ComboEducation As System.Windows.Forms.ComboBox
    Public WithEvents ComboCondition As System.Windows.Forms.ComboBox
    Public WithEvents TxtIncomepermonth As DevExpress.XtraEditors.CalcEdit

#Region "Load Controls"
    Private Sub Frm_reparcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' Read after SetLanguage has run, so mFormtext holds whatever title that call leaves in
        ' Text.
        mFormtext = Text
        CleckPermission()
        ClearText()
    End Sub
#End Region


End Class
