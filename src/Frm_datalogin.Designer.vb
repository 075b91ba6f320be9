<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_datalogin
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboDatabasetype = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtAccessfile = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtServername = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtDatabasename = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtUsername = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboAuthentication = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtSQLServerversion = New System.Windows.Forms.TextBox()
        Me.CheckConnect = New System.Windows.Forms.CheckBox()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ชนิดฐานข้อมูล"
        '
        'ComboDatabasetype
        '
        Me.ComboDatabasetype.Location = New System.Drawing.Point(180, 20)
        Me.ComboDatabasetype.Name = "ComboDatabasetype"
        Me.ComboDatabasetype.Size = New System.Drawing.Size(300, 21)
        Me.ComboDatabasetype.TabIndex = 1
        Me.ComboDatabasetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDatabasetype.Items.AddRange(New Object() {"0 : Microsoft Access", "1 : Microsoft SQL Server", "2 : MySQL"})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "แฟ้มฐานข้อมูล Access"
        '
        'TxtAccessfile
        '
        Me.TxtAccessfile.Location = New System.Drawing.Point(180, 50)
        Me.TxtAccessfile.Name = "TxtAccessfile"
        Me.TxtAccessfile.Size = New System.Drawing.Size(300, 20)
        Me.TxtAccessfile.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "ชื่อเครื่องแม่ข่าย"
        '
        'TxtServername
        '
        Me.TxtServername.Location = New System.Drawing.Point(180, 80)
        Me.TxtServername.Name = "TxtServername"
        Me.TxtServername.Size = New System.Drawing.Size(300, 20)
        Me.TxtServername.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "ชื่อฐานข้อมูล"
        '
        'TxtDatabasename
        '
        Me.TxtDatabasename.Location = New System.Drawing.Point(180, 110)
        Me.TxtDatabasename.Name = "TxtDatabasename"
        Me.TxtDatabasename.Size = New System.Drawing.Size(300, 20)
        Me.TxtDatabasename.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "ชื่อผู้ใช้"
        '
        'TxtUsername
        '
        Me.TxtUsername.Location = New System.Drawing.Point(180, 140)
        Me.TxtUsername.Name = "TxtUsername"
        Me.TxtUsername.Size = New System.Drawing.Size(300, 20)
        Me.TxtUsername.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "รหัสผ่าน"
        '
        'TxtPassword
        '
        Me.TxtPassword.Location = New System.Drawing.Point(180, 170)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.Size = New System.Drawing.Size(300, 20)
        Me.TxtPassword.TabIndex = 11
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 203)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "การยืนยันตัวตน SQL Server"
        '
        'ComboAuthentication
        '
        Me.ComboAuthentication.Location = New System.Drawing.Point(180, 200)
        Me.ComboAuthentication.Name = "ComboAuthentication"
        Me.ComboAuthentication.Size = New System.Drawing.Size(300, 21)
        Me.ComboAuthentication.TabIndex = 13
        Me.ComboAuthentication.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAuthentication.Items.AddRange(New Object() {"S : SQL Server Authentication", "W : Windows Authentication"})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 233)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "รุ่น SQL Server"
        '
        'TxtSQLServerversion
        '
        Me.TxtSQLServerversion.Location = New System.Drawing.Point(180, 230)
        Me.TxtSQLServerversion.Name = "TxtSQLServerversion"
        Me.TxtSQLServerversion.Size = New System.Drawing.Size(300, 20)
        Me.TxtSQLServerversion.TabIndex = 15
        '
        'CheckConnect
        '
        Me.CheckConnect.Location = New System.Drawing.Point(180, 260)
        Me.CheckConnect.Name = "CheckConnect"
        Me.CheckConnect.Size = New System.Drawing.Size(300, 20)
        Me.CheckConnect.TabIndex = 16
        Me.CheckConnect.Text = "เชื่อมต่อฐานข้อมูลเมื่อเริ่มโปรแกรม"
        Me.CheckConnect.Checked = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(270, 295)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(100, 30)
        Me.BtnOK.TabIndex = 17
        Me.BtnOK.Text = "บันทึก (F2)"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnCancel
        '
        Me.BtnCancel.Location = New System.Drawing.Point(380, 295)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(100, 30)
        Me.BtnCancel.TabIndex = 18
        Me.BtnCancel.Text = "ยกเลิก"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'Frm_datalogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 340)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.CheckConnect)
        Me.Controls.Add(Me.TxtSQLServerversion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboAuthentication)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtPassword)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtUsername)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtDatabasename)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtServername)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtAccessfile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboDatabasetype)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_datalogin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "เชื่อมต่อฐานข้อมูล"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboDatabasetype As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtAccessfile As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtServername As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDatabasename As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboAuthentication As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtSQLServerversion As System.Windows.Forms.TextBox
    Friend WithEvents CheckConnect As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
End Class
