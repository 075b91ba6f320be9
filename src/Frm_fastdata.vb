<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_fastdata
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields visible across the assembly, and WithEvents lets any Handles
    ''' clause naming a field attach to whatever object the field holds at that moment; assigning a
    ''' new object moves those handlers to it.
    ''' </summary>
    Friend WithEvents TxtAppointendday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Nothing in these two DateEdit declarations keeps the begin date on or before the end date,
    ''' so any such check has to read both editors' values in code.
    ''' </summary>
    Friend WithEvents TxtAppointbeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' A GridControl shows rows only through the view set as its MainView, so the control and
    ''' GridViewAppoint work as a pair.
    ''' </summary>
    Friend WithEvents GridControlAppoint As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAppoint As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A GridColumn shows up only after it is added to a view's Columns collection, and its data
    ''' binding comes from its FieldName, not from this field's name.
    ''' </summary>
    Friend WithEvents AppointDocno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Subject As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Appointstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The detail grid is a separate control with its own view, and no master-detail link between
    ''' the two grids is declared here.
    ''' </summary>
    Friend WithEvents GridControlAppointdetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAppointdetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AppointItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Appointdetail As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are in-place editors that change how cells look and edit only once a
    ''' column's ColumnEdit points to them, and one item can serve several columns.
    ''' </summary>
    Friend WithEvents RepositoryItemButtonEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LabelAppointdes As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents LabelAppointlevel As System.Windows.Forms.Label
    Friend WithEvents LabelAppointlocation As System.Windows.Forms.Label
    Friend WithEvents LabelAppointsector As System.Windows.Forms.Label
    ''' <summary>
    ''' TabPage6 is declared apart from the other pages, but declaration order sets nothing on
    ''' screen. A TabControl shows its pages in the order of its TabPages collection.
    ''' </summary>
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents BtnSeekMessage As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSeekMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' A cleared DateEdit holds Nothing in EditValue, so code that reads this date has to handle
    ''' the empty case.
    ''' </summary>
    Friend WithEvents TxtSeekmessageday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GridControlMessageDetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewMessagedetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridControlMessage As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewMessage As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MessageDocno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Beginday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Endday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Messagesubject As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Declaration order of the two checkboxes has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox

End Class
