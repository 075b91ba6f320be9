' Declares two public status-bar labels on the main form, using WithEvents so Handles clauses can
' attach to their events.
Imports DevComponents.DotNetBar

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region "บอร์ด Status"
    Public WithEvents DataStatus As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents UserStatus As System.Windows.Forms.ToolStripStatusLabel
#End Region

#Region "บอร์ด ExplorerBar"

    'กลุ่ม main

#End Region

#Region "Timer"


#End Region

End Class
