Partial Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arcode))
        Me.TxtArname.Location = New System.Drawing.Point(424, 40)
        Me.TxtArname.MaxLength = 80
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(390, 20)
        Me.TxtArname.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(335, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 438
        Me.Label9.Text = "ชื่อ"
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(121, 40)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(208, 20)
        Me.TxtArtitle.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 436
        Me.Label8.Text = "คำนำหน้าชื่อ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(335, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 434
        Me.Label3.Text = "ประเภทลูกค้า"
        '
        'ComboArtype
        '
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"1 = องค์กร", "2 = บุคคล"})
        Me.ComboArtype.Location = New System.Drawing.Point(424, 12)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(144, 21)
        Me.ComboArtype.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(335, 356)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 432
        Me.Label4.Text = "การเข้าถึงข้อมูล"
        '
        'ComboPolicylevel
        '
        Me.ComboPolicylevel.FormattingEnabled = True
        Me.ComboPolicylevel.Items.AddRange(New Object() {"1 = Public", "2 = Private"})
        Me.ComboPolicylevel.Location = New System.Drawing.Point(420, 352)
        Me.ComboPolicylevel.Name = "ComboPolicylevel"
        Me.ComboPolicylevel.Size = New System.Drawing.Size(148, 21)
        Me.ComboPolicylevel.TabIndex = 27
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(121, 12)
        Me.TxtArcode.MaxLength = 15
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(143, 20)
        Me.TxtArcode.TabIndex = 0
        '
        'TxtArnickname
        '
        Me.TxtArnickname.Location = New System.Drawing.Point(663, 12)
        Me.TxtArnickname.MaxLength = 80
        Me.TxtArnickname.Name = "TxtArnickname"
        Me.TxtArnickname.Size = New System.Drawing.Size(150, 20)
        Me.TxtArnickname.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 405
        Me.Label1.Text = "รหัสลูกค้า"
        '
        'BtnSeekAr
        '
        Me.BtnSeekAr.Image = CType(resources.GetObject("BtnSeekAr.Image"), System.Drawing.Image)
        Me.BtnSeekAr.Location = New System.Drawing.Point(302, 10)
        Me.BtnSeekAr.Name = "BtnSeekAr"
        Me.BtnSeekAr.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAr.TabIndex = 401
        Me.BtnSeekAr.TabStop = False
        Me.BtnSeekAr.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(601, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "ชื่อเล่น"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.BtnSendmail2)
        Me.TabPage2.Controls.Add(Me.ComboArcontactprovince)
        Me.TabPage2.Controls.Add(Me.TxtChkitem)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.TxtArcontactbirthday)
        Me.TabPage2.Controls.Add(Me.TxtArcontactposition)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.TxtArcontactnickname)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.TxtArcontactfax)
        Me.TabPage2.Controls.Add(Me.TxtArcontacttel)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.BtnAddHistory)
        Me.TabPage2.Controls.Add(Me.BtnAddContactitem)
        Me.TabPage2.Controls.Add(Me.TxtArcontactcomments)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.BtnWeb2)
        Me.TabPage2.Controls.Add(Me.TxtArcontactweb)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.TxtArcontactmail)
        Me.TabPage2.Controls.Add(Me.TxtArcontactmobile)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.TxtArcontactpostcode)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.TxtArcontactaddr2)
        Me.TabPage2.Controls.Add(Me.TxtArcontactaddr1)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.TxtArcontactname)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.TxtArcontacttitle)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.BtnAdjitemcontact)
        Me.TabPage2.Controls.Add(Me.BtnDeleteitemcontact)
        Me.TabPage2.Controls.Add(Me.GridControlContact)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(830, 508)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "ผู้ติดต่อ"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'BtnSendmail2
        '
        Me.BtnSendmail2.Image = CType(resources.GetObject("BtnSendmail2.Image"), System.Drawing.Image)
        Me.BtnSendmail2.Location = New System.Drawing.Point(791, 131)
        Me.BtnSendmail2.Name = "BtnSendmail2"
        Me.BtnSendmail2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSendmail2.TabIndex = 502
        Me.BtnSendmail2.TabStop = False
        Me.BtnSendmail2.UseVisualStyleBackColor = True
        '
        'ComboArcontactprovince
        '
        Me.ComboArcontactprovince.FormattingEnabled = True
        Me.ComboArcontactprovince.Location = New System.Drawing.Point(91, 84)
        Me.ComboArcontactprovince.Name = "ComboArcontactprovince"
        Me.ComboArcontactprovince.Size = New System.Drawing.Size(337, 21)
        Me.ComboArcontactprovince.TabIndex = 6
        '
        'TxtChkitem
        '
        Me.TxtChkitem.Location = New System.Drawing.Point(511, 185)
        Me.TxtChkitem.Name = "TxtChkitem"
        Me.TxtChkitem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtChkitem.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtChkitem.Properties.NullText = "0"
        Me.TxtChkitem.Size = New System.Drawing.Size(101, 20)
        Me.TxtChkitem.TabIndex = 501
        Me.TxtChkitem.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label40.Location = New System.Drawing.Point(480, 163)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(40, 13)
        Me.Label40.TabIndex = 500
        Me.Label40.Text = "วันเกิด"
        '
        'TxtArcontactbirthday
        '
        Me.TxtArcontactbirthday.Location = New System.Drawing.Point(526, 160)
        Me.TxtArcontactbirthday.Mask = "00/00/0000"
        Me.TxtArcontactbirthday.Name = "TxtArcontactbirthday"
        Me.TxtArcontactbirthday.Size = New System.Drawing.Size(86, 20)
        Me.TxtArcontactbirthday.TabIndex = 13
        Me.TxtArcontactbirthday.ValidatingType = GetType(Date)
        '
        'TxtArcontactposition
        '
        Me.TxtArcontactposition.Location = New System.Drawing.Point(454, 35)
        Me.TxtArcontactposition.MaxLength = 100
        Me.TxtArcontactposition.Name = "TxtArcontactposition"
        Me.TxtArcontactposition.Size = New System.Drawing.Size(365, 20)
        Me.TxtArcontactposition.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label38.Location = New System.Drawing.Point(374, 39)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 13)
        Me.Label38.TabIndex = 498
        Me.Label38.Text = "ตำแหน่ง"
        '
        'TxtArcontactnickname
        '
        Me.TxtArcontactnickname.Location = New System.Drawing.Point(91, 35)
        Me.TxtArcontactnickname.MaxLength = 30
        Me.TxtArcontactnickname.Name = "TxtArcontactnickname"
        Me.TxtArcontactnickname.Size = New System.Drawing.Size(277, 20)
        Me.TxtArcontactnickname.TabIndex = 2
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label39.Location = New System.Drawing.Point(17, 39)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(39, 13)
        Me.Label39.TabIndex = 497
        Me.Label39.Text = "ชื่อเล่น"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label36.Location = New System.Drawing.Point(483, 111)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(37, 13)
        Me.Label36.TabIndex = 494
        Me.Label36.Text = "แฟกซ์"
        '
        'TxtArcontactfax
        '
        Me.TxtArcontactfax.Location = New System.Drawing.Point(526, 108)
        Me.TxtArcontactfax.MaxLength = 100
        Me.TxtArcontactfax.Name = "TxtArcontactfax"
        Me.TxtArcontactfax.Size = New System.Drawing.Size(293, 20)
        Me.TxtArcontactfax.TabIndex = 9
        '
        'TxtArcontacttel
        '
        Me.TxtArcontacttel.Location = New System.Drawing.Point(91, 108)
        Me.TxtArcontacttel.MaxLength = 100
        Me.TxtArcontacttel.Name = "TxtArcontacttel"
        Me.TxtArcontacttel.Size = New System.Drawing.Size(337, 20)
        Me.TxtArcontacttel.TabIndex = 8
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label37.Location = New System.Drawing.Point(17, 112)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(48, 13)
        Me.Label37.TabIndex = 493
        Me.Label37.Text = "โทรศัพท์"
        '
        'BtnAddHistory
        '
        Me.BtnAddHistory.BackColor = System.Drawing.Color.White
        Me.BtnAddHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddHistory.ForeColor = System.Drawing.Color.Black
        Me.BtnAddHistory.Image = CType(resources.GetObject("BtnAddHistory.Image"), System.Drawing.Image)
        Me.BtnAddHistory.Location = New System.Drawing.Point(721, 159)
        Me.BtnAddHistory.Name = "BtnAddHistory"
        Me.BtnAddHistory.Size = New System.Drawing.Size(98, 49)
        Me.BtnAddHistory.TabIndex = 490
        Me.BtnAddHistory.TabStop = False
        Me.BtnAddHistory.Text = "ประวัติส่วนตัว"
        Me.BtnAddHistory.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddHistory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAddHistory.UseVisualStyleBackColor = False
        '
        'BtnAddContactitem
        '
        Me.BtnAddContactitem.BackColor = System.Drawing.Color.White
        Me.BtnAddContactitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddContactitem.ForeColor = System.Drawing.Color.Black
        Me.BtnAddContactitem.Image = CType(resources.GetObject("BtnAddContactitem.Image"), System.Drawing.Image)
        Me.BtnAddContactitem.Location = New System.Drawing.Point(618, 159)
        Me.BtnAddContactitem.Name = "BtnAddContactitem"
        Me.BtnAddContactitem.Size = New System.Drawing.Size(97, 49)
        Me.BtnAddContactitem.TabIndex = 489
        Me.BtnAddContactitem.TabStop = False
        Me.BtnAddContactitem.Text = "เพิ่มรายการ"
        Me.BtnAddContactitem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddContactitem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAddContactitem.UseVisualStyleBackColor = False
        '
        'TxtArcontactcomments
        '
        Me.TxtArcontactcomments.Location = New System.Drawing.Point(91, 185)
        Me.TxtArcontactcomments.MaxLength = 100
        Me.TxtArcontactcomments.Name = "TxtArcontactcomments"
        Me.TxtArcontactcomments.Size = New System.Drawing.Size(337, 20)
        Me.TxtArcontactcomments.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(17, 189)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 488
        Me.Label12.Text = "หมายเหตุ"
        '
        'BtnWeb2
        '
        Me.BtnWeb2.Image = CType(resources.GetObject("BtnWeb2.Image"), System.Drawing.Image)
        Me.BtnWeb2.Location = New System.Drawing.Point(433, 158)
        Me.BtnWeb2.Name = "BtnWeb2"
        Me.BtnWeb2.Size = New System.Drawing.Size(27, 23)
        Me.BtnWeb2.TabIndex = 486
        Me.BtnWeb2.TabStop = False
        Me.BtnWeb2.UseVisualStyleBackColor = True
        '
        'TxtArcontactweb
        '
        Me.TxtArcontactweb.Location = New System.Drawing.Point(91, 159)
        Me.TxtArcontactweb.MaxLength = 100
        Me.TxtArcontactweb.Name = "TxtArcontactweb"
        Me.TxtArcontactweb.Size = New System.Drawing.Size(337, 20)
        Me.TxtArcontactweb.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(17, 163)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 484
        Me.Label28.Text = "Website"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(484, 137)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(36, 13)
        Me.Label29.TabIndex = 483
        Me.Label29.Text = "E-Mail"
        '
        'TxtArcontactmail
        '
        Me.TxtArcontactmail.Location = New System.Drawing.Point(526, 133)
        Me.TxtArcontactmail.MaxLength = 100
        Me.TxtArcontactmail.Name = "TxtArcontactmail"
        Me.TxtArcontactmail.Size = New System.Drawing.Size(259, 20)
        Me.TxtArcontactmail.TabIndex = 11
        '
        'TxtArcontactmobile
        '
        Me.TxtArcontactmobile.Location = New System.Drawing.Point(91, 133)
        Me.TxtArcontactmobile.MaxLength = 100
        Me.TxtArcontactmobile.Name = "TxtArcontactmobile"
        Me.TxtArcontactmobile.Size = New System.Drawing.Size(337, 20)
        Me.TxtArcontactmobile.TabIndex = 10
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(17, 137)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 13)
        Me.Label30.TabIndex = 480
        Me.Label30.Text = "มือถือ"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(451, 87)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(69, 13)
        Me.Label31.TabIndex = 479
        Me.Label31.Text = "รหัสไปรษณีย์"
        '
        'TxtArcontactpostcode
        '
        Me.TxtArcontactpostcode.Location = New System.Drawing.Point(526, 84)
        Me.TxtArcontactpostcode.MaxLength = 100
        Me.TxtArcontactpostcode.Name = "TxtArcontactpostcode"
        Me.TxtArcontactpostcode.Size = New System.Drawing.Size(293, 20)
        Me.TxtArcontactpostcode.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(17, 88)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 13)
        Me.Label32.TabIndex = 476
        Me.Label32.Text = "จังหวัด"
        '
        'TxtArcontactaddr2
        '
        Me.TxtArcontactaddr2.Location = New System.Drawing.Point(454, 59)
        Me.TxtArcontactaddr2.MaxLength = 100
        Me.TxtArcontactaddr2.Name = "TxtArcontactaddr2"
        Me.TxtArcontactaddr2.Size = New System.Drawing.Size(365, 20)
        Me.TxtArcontactaddr2.TabIndex = 5
        '
        'TxtArcontactaddr1
        '
        Me.TxtArcontactaddr1.Location = New System.Drawing.Point(91, 59)
        Me.TxtArcontactaddr1.MaxLength = 100
        Me.TxtArcontactaddr1.Name = "TxtArcontactaddr1"
        Me.TxtArcontactaddr1.Size = New System.Drawing.Size(337, 20)
        Me.TxtArcontactaddr1.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.Location = New System.Drawing.Point(17, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(54, 13)
        Me.Label33.TabIndex = 473
        Me.Label33.Text = "ที่อยู่ติดต่อ"
        '
        'TxtArcontactname
        '
        Me.TxtArcontactname.Location = New System.Drawing.Point(454, 11)
        Me.TxtArcontactname.MaxLength = 100
        Me.TxtArcontactname.Name = "TxtArcontactname"
        Me.TxtArcontactname.Size = New System.Drawing.Size(365, 20)
        Me.TxtArcontactname.TabIndex = 1
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label34.Location = New System.Drawing.Point(374, 15)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(54, 13)
        Me.Label34.TabIndex = 472
        Me.Label34.Text = "ชื่อผู้ติดต่อ"
        '
        'TxtArcontacttitle
        '
        Me.TxtArcontacttitle.Location = New System.Drawing.Point(91, 11)
        Me.TxtArcontacttitle.MaxLength = 30
        Me.TxtArcontacttitle.Name = "TxtArcontacttitle"
        Me.TxtArcontacttitle.Size = New System.Drawing.Size(277, 20)
        Me.TxtArcontacttitle.TabIndex = 0
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label35.Location = New System.Drawing.Point(17, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(65, 13)
        Me.Label35.TabIndex = 470
        Me.Label35.Text = "คำนำหน้าชื่อ"
        '
        'BtnAdjitemcontact
        '
        Me.BtnAdjitemcontact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjitemcontact.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjitemcontact.Location = New System.Drawing.Point(44, 474)
        Me.BtnAdjitemcontact.Name = "BtnAdjitemcontact"
        Me.BtnAdjitemcontact.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjitemcontact.TabIndex = 405
        Me.BtnAdjitemcontact.TabStop = False
        Me.BtnAdjitemcontact.Text = "i"
        Me.BtnAdjitemcontact.UseVisualStyleBackColor = True
        Me.BtnAdjitemcontact.Visible = False
        '
        'BtnDeleteitemcontact
        '
        Me.BtnDeleteitemcontact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemcontact.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemcontact.Location = New System.Drawing.Point(11, 474)
        Me.BtnDeleteitemcontact.Name = "BtnDeleteitemcontact"
        Me.BtnDeleteitemcontact.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemcontact.TabIndex = 404
        Me.BtnDeleteitemcontact.TabStop = False
        Me.BtnDeleteitemcontact.Text = "-"
        Me.BtnDeleteitemcontact.UseVisualStyleBackColor = True
        '
        'GridControlContact
        '
        Me.GridControlContact.Location = New System.Drawing.Point(12, 212)
        Me.GridControlContact.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlContact.MainView = Me.GridViewContact
        Me.GridControlContact.Name = "GridControlContact"
        Me.GridControlContact.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.GridControlContact.Size = New System.Drawing.Size(808, 256)
        Me.GridControlContact.TabIndex = 15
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
        Me.GridViewContact.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Arcontactitem, Me.Arcontacttitle, Me.Arcontactname, Me.Arcontactnickname, Me.Arcontactposition, Me.Arcontactaddr1, Me.Arcontactaddr2, Me.Arcontactprovince, Me.Arcontactpostcode, Me.Arcontacttel, Me.Arcontactmobile, Me.Arcontactfax, Me.Arcontactmail, Me.Arcontactweb, Me.Arcontactcomments, Me.Arcontactbirthday, Me.HistorylinkID})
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
        'Arcontactitem
        '
        Me.Arcontactitem.Caption = "ลำดับ"
        Me.Arcontactitem.FieldName = "Arcontactitem"
        Me.Arcontactitem.Name = "Arcontactitem"
        Me.Arcontactitem.OptionsColumn.AllowEdit = False
        Me.Arcontactitem.OptionsColumn.AllowFocus = False
        Me.Arcontactitem.Width = 40
        '
        'Arcontacttitle
        '
        Me.Arcontacttitle.Caption = "คำนำหน้าชื่อ"
        Me.Arcontacttitle.FieldName = "Arcontacttitle"
        Me.Arcontacttitle.Name = "Arcontacttitle"
        Me.Arcontacttitle.OptionsColumn.AllowEdit = False
        Me.Arcontacttitle.OptionsColumn.AllowFocus = False
        Me.Arcontacttitle.Visible = True
        Me.Arcontacttitle.VisibleIndex = 0
        Me.Arcontacttitle.Width = 102
        '
        'Arcontactname
        '
        Me.Arcontactname.Caption = "ชื่อผู้ติดต่อ"
        Me.Arcontactname.FieldName = "Arcontactname"
        Me.Arcontactname.Name = "Arcontactname"
        Me.Arcontactname.OptionsColumn.AllowEdit = False
        Me.Arcontactname.OptionsColumn.AllowFocus = False
        Me.Arcontactname.Visible = True
        Me.Arcontactname.VisibleIndex = 1
        Me.Arcontactname.Width = 139
        '
        'Arcontactnickname
        '
        Me.Arcontactnickname.Caption = "ชื่อเล่น"
        Me.Arcontactnickname.FieldName = "Arcontactnickname"
        Me.Arcontactnickname.Name = "Arcontactnickname"
        Me.Arcontactnickname.OptionsColumn.AllowEdit = False
        Me.Arcontactnickname.OptionsColumn.AllowFocus = False
        Me.Arcontactnickname.Visible = True
        Me.Arcontactnickname.VisibleIndex = 2
        Me.Arcontactnickname.Width = 115
        '
        'Arcontactposition
        '
        Me.Arcontactposition.Caption = "ตำแหน่ง"
        Me.Arcontactposition.FieldName = "Arcontactposition"
        Me.Arcontactposition.Name = "Arcontactposition"
        Me.Arcontactposition.OptionsColumn.AllowEdit = False
        Me.Arcontactposition.OptionsColumn.AllowFocus = False
        Me.Arcontactposition.Visible = True
        Me.Arcontactposition.VisibleIndex = 3
        Me.Arcontactposition.Width = 139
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
        Me.Arcontacttel.VisibleIndex = 4
        Me.Arcontacttel.Width = 135
        '
        'Arcontactmobile
        '
        Me.Arcontactmobile.Caption = "มือถือ"
        Me.Arcontactmobile.FieldName = "Arcontactmobile"
        Me.Arcontactmobile.Name = "Arcontactmobile"
        Me.Arcontactmobile.OptionsColumn.AllowEdit = False
        Me.Arcontactmobile.OptionsColumn.AllowFocus = False
        Me.Arcontactmobile.Visible = True
        Me.Arcontactmobile.VisibleIndex = 5
        Me.Arcontactmobile.Width = 136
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
        'HistorylinkID
        '
        Me.HistorylinkID.Caption = "HistorylinkID"
        Me.HistorylinkID.FieldName = "HistorylinkID"
        Me.HistorylinkID.Name = "HistorylinkID"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemlike)
        Me.TabPage3.Controls.Add(Me.BtnAdditemlike)
        Me.TabPage3.Controls.Add(Me.GridControlLike)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(830, 508)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "สิ่งที่ชอบ"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemlike
        '
        Me.BtnDeleteitemlike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemlike.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemlike.Location = New System.Drawing.Point(39, 475)
        Me.BtnDeleteitemlike.Name = "BtnDeleteitemlike"
        Me.BtnDeleteitemlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemlike.TabIndex = 403
        Me.BtnDeleteitemlike.TabStop = False
        Me.BtnDeleteitemlike.Text = "-"
        Me.BtnDeleteitemlike.UseVisualStyleBackColor = True
        '
        'BtnAdditemlike
        '
        Me.BtnAdditemlike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemlike.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemlike.Location = New System.Drawing.Point(6, 475)
        Me.BtnAdditemlike.Name = "BtnAdditemlike"
        Me.BtnAdditemlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemlike.TabIndex = 402
        Me.BtnAdditemlike.TabStop = False
        Me.BtnAdditemlike.Text = "+"
        Me.BtnAdditemlike.UseVisualStyleBackColor = True
        '
        'GridControlLike
        '
        Me.GridControlLike.Location = New System.Drawing.Point(8, 7)
        Me.GridControlLike.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlLike.MainView = Me.GridViewLike
        Me.GridControlLike.Name = "GridControlLike"
        Me.GridControlLike.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2})
        Me.GridControlLike.Size = New System.Drawing.Size(812, 465)
        Me.GridControlLike.TabIndex = 17
        Me.GridControlLike.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewLike})
        '
        'GridViewLike
        '
        Me.GridViewLike.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLike.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLike.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLike.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLike.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLike.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewLike.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewLike.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewLike.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewLike.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewLike.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewLike.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewLike.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLike.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewLike.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewLike.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewLike.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewLike.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewLike.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewLike.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLike.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewLike.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewLike.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLike.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLike.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLike.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLike.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLike.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewLike.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewLike.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewLike.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewLike.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewLike.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewLike.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewLike.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewLike.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewLike.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewLike.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewLike.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewLike.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewLike.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewLike.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewLike.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewLike.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewLike.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLike.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLike.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLike.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewLike.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLike.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewLike.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewLike.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewLike.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLike.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLike.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLike.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewLike.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewLike.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewLike.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        End Sub
End Class
