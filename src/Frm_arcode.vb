<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so methods in this class can handle these components' events through
    ''' Handles clauses; like any reference field, each one stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A DevExpress repository item is an editor template that grid columns can use for in-place
    ''' editing; the calc edit gives a calculator drop-down for numeric input.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents Usercode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Contactdes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnSendmail1 As System.Windows.Forms.Button
    Friend WithEvents BtnSendmail2 As System.Windows.Forms.Button
    ''' <summary>
    ''' A DevExpress GridControl shows its data through a view such as a GridView.
    ''' </summary>
    Friend WithEvents GridControlComments As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewComments As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Arcommentsitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arcomments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Remoteservice As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' The DataSet fields start as Nothing, so a DataSet must be created before anything fills or
    ''' reads it.
    ''' </summary>
    Private dsHistory As DataSet

    ''' <summary>
    ''' A distinct field from dsHistory, so filling one DataSet does not fill the other unless both
    ''' refer to one instance.
    ''' </summary>
    Private dsHistoryMain As DataSet
End Class
