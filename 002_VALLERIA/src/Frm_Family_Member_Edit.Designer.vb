Partial Class Frm_Family_Member_Edit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Family_Member_Edit))
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tabBasic = New System.Windows.Forms.TabPage
        Me.btnField4 = New System.Windows.Forms.Button
        Me.chkOption2 = New System.Windows.Forms.CheckBox
        Me.chkOption1 = New System.Windows.Forms.CheckBox
        Me.lblField6 = New System.Windows.Forms.Label
        Me.txtField6 = New System.Windows.Forms.TextBox
        Me.lblField5 = New System.Windows.Forms.Label
        Me.dtpField5 = New System.Windows.Forms.DateTimePicker
        Me.cboField4 = New System.Windows.Forms.ComboBox
        Me.lblField4 = New System.Windows.Forms.Label
        Me.chkOption3 = New System.Windows.Forms.CheckBox
        Me.lblField8 = New System.Windows.Forms.Label
        Me.txtRemark = New System.Windows.Forms.TextBox
        Me.lblRequired3 = New System.Windows.Forms.Label
        Me.lblField7 = New System.Windows.Forms.Label
        Me.txtField7 = New System.Windows.Forms.TextBox
        Me.lblField3 = New System.Windows.Forms.Label
        Me.txtField3 = New System.Windows.Forms.TextBox
        Me.lblRequired2 = New System.Windows.Forms.Label
        Me.lblField2 = New System.Windows.Forms.Label
        Me.txtMemberName = New System.Windows.Forms.TextBox
        Me.lblRequired1 = New System.Windows.Forms.Label
        Me.lblField1 = New System.Windows.Forms.Label
        Me.txtField1 = New System.Windows.Forms.TextBox
        Me.tabInfo = New System.Windows.Forms.TabPage
        Me.lblInfo6 = New System.Windows.Forms.Label
        Me.txtInfo6 = New System.Windows.Forms.TextBox
        Me.lblInfo5 = New System.Windows.Forms.Label
        Me.txtInfo5 = New System.Windows.Forms.TextBox
        Me.lblInfo4 = New System.Windows.Forms.Label
        Me.txtInfo4 = New System.Windows.Forms.TextBox
        Me.lblInfo3 = New System.Windows.Forms.Label
        Me.txtInfo3 = New System.Windows.Forms.TextBox
        Me.lblInfo2 = New System.Windows.Forms.Label
        Me.txtInfo2 = New System.Windows.Forms.TextBox
        Me.lblInfo1 = New System.Windows.Forms.Label
        Me.txtInfo1 = New System.Windows.Forms.TextBox
        Me.tabPhoto = New System.Windows.Forms.TabPage
        Me.btnPhoto2 = New System.Windows.Forms.Button
        Me.chkPhoto = New System.Windows.Forms.CheckBox
        Me.btnPhoto1 = New System.Windows.Forms.Button
        Me.txtPhotoPath = New System.Windows.Forms.TextBox
        Me.picVoucher = New System.Windows.Forms.PictureBox
        Me.tabNote = New System.Windows.Forms.TabPage
        Me.btnPassword = New System.Windows.Forms.Button
        Me.lblPassword1 = New System.Windows.Forms.Label
        Me.txtPassword1 = New System.Windows.Forms.TextBox
        Me.rtbNote = New System.Windows.Forms.RichTextBox
        Me.cmsNote = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.lblPassword2 = New System.Windows.Forms.Label
        Me.txtPassword2 = New System.Windows.Forms.TextBox
        Me.lblPassword3 = New System.Windows.Forms.Label
        Me.txtPassword3 = New System.Windows.Forms.TextBox
        Me.lblNoteHint = New System.Windows.Forms.Label
        Me.tabRecord = New System.Windows.Forms.TabPage
        Me.lblRecord4 = New System.Windows.Forms.Label
        Me.txtRecord4 = New System.Windows.Forms.TextBox
        Me.lblRecord3 = New System.Windows.Forms.Label
        Me.txtRecord3 = New System.Windows.Forms.TextBox
        Me.lblRecord2 = New System.Windows.Forms.Label
        Me.txtRecord2 = New System.Windows.Forms.TextBox
        Me.lblRecord1 = New System.Windows.Forms.Label
        Me.txtRecord1 = New System.Windows.Forms.TextBox
        Me.btnAction3 = New System.Windows.Forms.Button
        Me.btnAction2 = New System.Windows.Forms.Button
        Me.btnAction1 = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tabMain.SuspendLayout()
        Me.tabBasic.SuspendLayout()
        Me.tabInfo.SuspendLayout()
        Me.tabPhoto.SuspendLayout()
        CType(Me.picVoucher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNote.SuspendLayout()
        Me.cmsNote.SuspendLayout()
        Me.tabRecord.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabBasic)
        Me.tabMain.Controls.Add(Me.tabInfo)
        Me.tabMain.Controls.Add(Me.tabPhoto)
        Me.tabMain.Controls.Add(Me.tabNote)
        Me.tabMain.Controls.Add(Me.tabRecord)
        Me.tabMain.Location = New System.Drawing.Point(6, 7)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(357, 325)
        Me.tabMain.TabIndex = 0
        '
        'tabBasic
        '
        Me.tabBasic.Controls.Add(Me.btnField4)
        Me.tabBasic.Controls.Add(Me.chkOption2)
        Me.tabBasic.Controls.Add(Me.chkOption1)
        Me.tabBasic.Controls.Add(Me.lblField6)
        Me.tabBasic.Controls.Add(Me.txtField6)
        Me.tabBasic.Controls.Add(Me.lblField5)
        Me.tabBasic.Controls.Add(Me.dtpField5)
        Me.tabBasic.Controls.Add(Me.cboField4)
        Me.tabBasic.Controls.Add(Me.lblField4)
        Me.tabBasic.Controls.Add(Me.chkOption3)
        Me.tabBasic.Controls.Add(Me.lblField8)
        Me.tabBasic.Controls.Add(Me.txtRemark)
        Me.tabBasic.Controls.Add(Me.lblRequired3)
        Me.tabBasic.Controls.Add(Me.lblField7)
        Me.tabBasic.Controls.Add(Me.txtField7)
        Me.tabBasic.Controls.Add(Me.lblField3)
        Me.tabBasic.Controls.Add(Me.txtField3)
        Me.tabBasic.Controls.Add(Me.lblRequired2)
        Me.tabBasic.Controls.Add(Me.lblField2)
        Me.tabBasic.Controls.Add(Me.txtMemberName)
        Me.tabBasic.Controls.Add(Me.lblRequired1)
        Me.tabBasic.Controls.Add(Me.lblField1)
        Me.tabBasic.Controls.Add(Me.txtField1)
        Me.tabBasic.Location = New System.Drawing.Point(4, 22)
        Me.tabBasic.Name = "tabBasic"
        Me.tabBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBasic.Size = New System.Drawing.Size(349, 299)
        Me.tabBasic.TabIndex = 0
        Me.tabBasic.Tag = ""
        Me.tabBasic.Text = ""
        Me.tabBasic.UseVisualStyleBackColor = True
        '
        'btnField4
        '
        Me.btnField4.Location = New System.Drawing.Point(172, 98)
        Me.btnField4.Name = "btnField4"
        Me.btnField4.Size = New System.Drawing.Size(64, 24)
        Me.btnField4.TabIndex = 5
        Me.btnField4.Text = ""
        Me.btnField4.UseVisualStyleBackColor = True
        '
        'chkOption2
        '
        Me.chkOption2.AutoSize = True
        Me.chkOption2.Location = New System.Drawing.Point(242, 136)
        Me.chkOption2.Name = "chkOption2"
        Me.chkOption2.Size = New System.Drawing.Size(84, 16)
        Me.chkOption2.TabIndex = 8
        Me.chkOption2.Text = ""
        Me.chkOption2.UseVisualStyleBackColor = True
        '
        'chkOption1
        '
        Me.chkOption1.AutoSize = True
        Me.chkOption1.Location = New System.Drawing.Point(242, 119)
        Me.chkOption1.Name = "chkOption1"
        Me.chkOption1.Size = New System.Drawing.Size(84, 16)
        Me.chkOption1.TabIndex = 7
        Me.chkOption1.Text = ""
        Me.chkOption1.UseVisualStyleBackColor = True
        '
        'lblField6
        '
        Me.lblField6.Location = New System.Drawing.Point(33, 153)
        Me.lblField6.Name = "lblField6"
        Me.lblField6.Size = New System.Drawing.Size(58, 20)
        Me.lblField6.TabIndex = 44
        Me.lblField6.Text = ""
        Me.lblField6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField6
        '
        Me.txtField6.Location = New System.Drawing.Point(92, 153)
        Me.txtField6.Name = "txtField6"
        Me.txtField6.ReadOnly = True
        Me.txtField6.Size = New System.Drawing.Size(194, 21)
        Me.txtField6.TabIndex = 9
        '
        'lblField5
        '
        Me.lblField5.Location = New System.Drawing.Point(29, 127)
        Me.lblField5.Name = "lblField5"
        Me.lblField5.Size = New System.Drawing.Size(60, 20)
        Me.lblField5.TabIndex = 42
        Me.lblField5.Text = ""
        Me.lblField5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpField5
        '
        Me.dtpField5.CustomFormat = "yyyy-MM-dd"
        Me.dtpField5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpField5.Location = New System.Drawing.Point(92, 126)
        Me.dtpField5.Name = "dtpField5"
        Me.dtpField5.Size = New System.Drawing.Size(144, 21)
        Me.dtpField5.TabIndex = 6
        '
        'cboField4
        '
        Me.cboField4.DisplayMember = ""
        Me.cboField4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboField4.FormattingEnabled = True
        Me.cboField4.Location = New System.Drawing.Point(92, 100)
        Me.cboField4.Name = "cboField4"
        Me.cboField4.Size = New System.Drawing.Size(55, 20)
        Me.cboField4.TabIndex = 4
        Me.cboField4.ValueMember = ""
        '
        'lblField4
        '
        Me.lblField4.Location = New System.Drawing.Point(55, 100)
        Me.lblField4.Name = "lblField4"
        Me.lblField4.Size = New System.Drawing.Size(37, 20)
        Me.lblField4.TabIndex = 40
        Me.lblField4.Text = ""
        Me.lblField4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkOption3
        '
        Me.chkOption3.AutoSize = True
        Me.chkOption3.Location = New System.Drawing.Point(16, 272)
        Me.chkOption3.Name = "chkOption3"
        Me.chkOption3.Size = New System.Drawing.Size(120, 16)
        Me.chkOption3.TabIndex = 12
        Me.chkOption3.Text = ""
        Me.chkOption3.UseVisualStyleBackColor = True
        '
        'lblField8
        '
        Me.lblField8.Location = New System.Drawing.Point(44, 208)
        Me.lblField8.Name = "lblField8"
        Me.lblField8.Size = New System.Drawing.Size(47, 20)
        Me.lblField8.TabIndex = 20
        Me.lblField8.Text = ""
        Me.lblField8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRemark
        '
        Me.txtRemark.AcceptsReturn = True
        Me.txtRemark.Location = New System.Drawing.Point(92, 207)
        Me.txtRemark.Multiline = True
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemark.Size = New System.Drawing.Size(220, 55)
        Me.txtRemark.TabIndex = 11
        '
        'lblRequired3
        '
        Me.lblRequired3.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblRequired3.ForeColor = System.Drawing.Color.Red
        Me.lblRequired3.Location = New System.Drawing.Point(153, 100)
        Me.lblRequired3.Name = "lblRequired3"
        Me.lblRequired3.Size = New System.Drawing.Size(12, 20)
        Me.lblRequired3.TabIndex = 15
        Me.lblRequired3.Text = ""
        Me.lblRequired3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField7
        '
        Me.lblField7.Location = New System.Drawing.Point(33, 180)
        Me.lblField7.Name = "lblField7"
        Me.lblField7.Size = New System.Drawing.Size(58, 20)
        Me.lblField7.TabIndex = 13
        Me.lblField7.Text = ""
        Me.lblField7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField7
        '
        Me.txtField7.Location = New System.Drawing.Point(92, 180)
        Me.txtField7.Name = "txtField7"
        Me.txtField7.ReadOnly = True
        Me.txtField7.Size = New System.Drawing.Size(220, 21)
        Me.txtField7.TabIndex = 10
        '
        'lblField3
        '
        Me.lblField3.Location = New System.Drawing.Point(11, 73)
        Me.lblField3.Name = "lblField3"
        Me.lblField3.Size = New System.Drawing.Size(80, 20)
        Me.lblField3.TabIndex = 10
        Me.lblField3.Text = ""
        Me.lblField3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField3
        '
        Me.txtField3.Location = New System.Drawing.Point(92, 73)
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(144, 21)
        Me.txtField3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtField3, "")
        '
        'lblRequired2
        '
        Me.lblRequired2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblRequired2.ForeColor = System.Drawing.Color.Red
        Me.lblRequired2.Location = New System.Drawing.Point(177, 47)
        Me.lblRequired2.Name = "lblRequired2"
        Me.lblRequired2.Size = New System.Drawing.Size(12, 20)
        Me.lblRequired2.TabIndex = 9
        Me.lblRequired2.Text = ""
        Me.lblRequired2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField2
        '
        Me.lblField2.Location = New System.Drawing.Point(44, 46)
        Me.lblField2.Name = "lblField2"
        Me.lblField2.Size = New System.Drawing.Size(47, 20)
        Me.lblField2.TabIndex = 7
        Me.lblField2.Text = ""
        Me.lblField2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMemberName
        '
        Me.txtMemberName.Location = New System.Drawing.Point(92, 46)
        Me.txtMemberName.Name = "txtMemberName"
        Me.txtMemberName.Size = New System.Drawing.Size(82, 21)
        Me.txtMemberName.TabIndex = 2
        '
        'lblRequired1
        '
        Me.lblRequired1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblRequired1.ForeColor = System.Drawing.Color.Red
        Me.lblRequired1.Location = New System.Drawing.Point(177, 20)
        Me.lblRequired1.Name = "lblRequired1"
        Me.lblRequired1.Size = New System.Drawing.Size(12, 20)
        Me.lblRequired1.TabIndex = 5
        Me.lblRequired1.Text = ""
        Me.lblRequired1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblField1
        '
        Me.lblField1.Location = New System.Drawing.Point(31, 19)
        Me.lblField1.Name = "lblField1"
        Me.lblField1.Size = New System.Drawing.Size(60, 20)
        Me.lblField1.TabIndex = 3
        Me.lblField1.Text = ""
        Me.lblField1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtField1
        '
        Me.txtField1.Location = New System.Drawing.Point(92, 19)
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(82, 21)
        Me.txtField1.TabIndex = 1
        '
        'tabInfo
        '
        Me.tabInfo.Controls.Add(Me.lblInfo6)
        Me.tabInfo.Controls.Add(Me.txtInfo6)
        Me.tabInfo.Controls.Add(Me.lblInfo5)
        Me.tabInfo.Controls.Add(Me.txtInfo5)
        Me.tabInfo.Controls.Add(Me.lblInfo4)
        Me.tabInfo.Controls.Add(Me.txtInfo4)
        Me.tabInfo.Controls.Add(Me.lblInfo3)
        Me.tabInfo.Controls.Add(Me.txtInfo3)
        Me.tabInfo.Controls.Add(Me.lblInfo2)
        Me.tabInfo.Controls.Add(Me.txtInfo2)
        Me.tabInfo.Controls.Add(Me.lblInfo1)
        Me.tabInfo.Controls.Add(Me.txtInfo1)
        Me.tabInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabInfo.Name = "tabInfo"
        Me.tabInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInfo.Size = New System.Drawing.Size(349, 299)
        Me.tabInfo.TabIndex = 1
        Me.tabInfo.Tag = ""
        Me.tabInfo.Text = ""
        Me.tabInfo.UseVisualStyleBackColor = True
        '
        'lblInfo6
        '
        Me.lblInfo6.Location = New System.Drawing.Point(26, 158)
        Me.lblInfo6.Name = "lblInfo6"
        Me.lblInfo6.Size = New System.Drawing.Size(39, 20)
        Me.lblInfo6.TabIndex = 50
        Me.lblInfo6.Text = ""
        Me.lblInfo6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo6
        '
        Me.txtInfo6.Location = New System.Drawing.Point(66, 158)
        Me.txtInfo6.Name = "txtInfo6"
        Me.txtInfo6.ReadOnly = True
        Me.txtInfo6.Size = New System.Drawing.Size(122, 21)
        Me.txtInfo6.TabIndex = 18
        '
        'lblInfo5
        '
        Me.lblInfo5.Location = New System.Drawing.Point(26, 131)
        Me.lblInfo5.Name = "lblInfo5"
        Me.lblInfo5.Size = New System.Drawing.Size(39, 20)
        Me.lblInfo5.TabIndex = 48
        Me.lblInfo5.Text = ""
        Me.lblInfo5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo5
        '
        Me.txtInfo5.Location = New System.Drawing.Point(66, 131)
        Me.txtInfo5.Name = "txtInfo5"
        Me.txtInfo5.ReadOnly = True
        Me.txtInfo5.Size = New System.Drawing.Size(122, 21)
        Me.txtInfo5.TabIndex = 17
        '
        'lblInfo4
        '
        Me.lblInfo4.Location = New System.Drawing.Point(24, 104)
        Me.lblInfo4.Name = "lblInfo4"
        Me.lblInfo4.Size = New System.Drawing.Size(41, 20)
        Me.lblInfo4.TabIndex = 22
        Me.lblInfo4.Text = ""
        Me.lblInfo4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo4
        '
        Me.txtInfo4.Location = New System.Drawing.Point(66, 104)
        Me.txtInfo4.Name = "txtInfo4"
        Me.txtInfo4.ReadOnly = True
        Me.txtInfo4.Size = New System.Drawing.Size(122, 21)
        Me.txtInfo4.TabIndex = 16
        '
        'lblInfo3
        '
        Me.lblInfo3.Location = New System.Drawing.Point(24, 77)
        Me.lblInfo3.Name = "lblInfo3"
        Me.lblInfo3.Size = New System.Drawing.Size(41, 20)
        Me.lblInfo3.TabIndex = 16
        Me.lblInfo3.Text = ""
        Me.lblInfo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo3
        '
        Me.txtInfo3.Location = New System.Drawing.Point(66, 77)
        Me.txtInfo3.Name = "txtInfo3"
        Me.txtInfo3.ReadOnly = True
        Me.txtInfo3.Size = New System.Drawing.Size(228, 21)
        Me.txtInfo3.TabIndex = 15
        '
        'lblInfo2
        '
        Me.lblInfo2.Location = New System.Drawing.Point(24, 50)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(41, 20)
        Me.lblInfo2.TabIndex = 14
        Me.lblInfo2.Text = ""
        Me.lblInfo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo2
        '
        Me.txtInfo2.Location = New System.Drawing.Point(66, 50)
        Me.txtInfo2.Name = "txtInfo2"
        Me.txtInfo2.ReadOnly = True
        Me.txtInfo2.Size = New System.Drawing.Size(251, 21)
        Me.txtInfo2.TabIndex = 14
        '
        'lblInfo1
        '
        Me.lblInfo1.Location = New System.Drawing.Point(24, 23)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(41, 20)
        Me.lblInfo1.TabIndex = 12
        Me.lblInfo1.Text = ""
        Me.lblInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInfo1
        '
        Me.txtInfo1.Location = New System.Drawing.Point(66, 23)
        Me.txtInfo1.Name = "txtInfo1"
        Me.txtInfo1.ReadOnly = True
        Me.txtInfo1.Size = New System.Drawing.Size(192, 21)
        Me.txtInfo1.TabIndex = 13
        '
        'tabPhoto
        '
        Me.tabPhoto.Controls.Add(Me.btnPhoto2)
        Me.tabPhoto.Controls.Add(Me.chkPhoto)
        Me.tabPhoto.Controls.Add(Me.btnPhoto1)
        Me.tabPhoto.Controls.Add(Me.txtPhotoPath)
        Me.tabPhoto.Controls.Add(Me.picVoucher)
        Me.tabPhoto.Location = New System.Drawing.Point(4, 22)
        Me.tabPhoto.Name = "tabPhoto"
        Me.tabPhoto.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPhoto.Size = New System.Drawing.Size(349, 299)
        Me.tabPhoto.TabIndex = 4
        Me.tabPhoto.Text = ""
        Me.tabPhoto.UseVisualStyleBackColor = True
        '
        'btnPhoto2
        '
        Me.btnPhoto2.AccessibleDescription = ""
        Me.btnPhoto2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPhoto2.Location = New System.Drawing.Point(262, 258)
        Me.btnPhoto2.Name = "btnPhoto2"
        Me.btnPhoto2.Size = New System.Drawing.Size(72, 24)
        Me.btnPhoto2.TabIndex = 5
        Me.btnPhoto2.Text = ""
        Me.btnPhoto2.UseVisualStyleBackColor = True
        '
        'chkPhoto
        '
        Me.chkPhoto.AutoSize = True
        Me.chkPhoto.Location = New System.Drawing.Point(262, 263)
        Me.chkPhoto.Name = "chkPhoto"
        Me.chkPhoto.Size = New System.Drawing.Size(72, 16)
        Me.chkPhoto.TabIndex = 4
        Me.chkPhoto.Text = ""
        Me.chkPhoto.UseVisualStyleBackColor = True
        '
        'btnPhoto1
        '
        Me.btnPhoto1.AccessibleDescription = ""
        Me.btnPhoto1.Image = My.Resources.AppIcon_11
        Me.btnPhoto1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPhoto1.Location = New System.Drawing.Point(181, 258)
        Me.btnPhoto1.Name = "btnPhoto1"
        Me.btnPhoto1.Size = New System.Drawing.Size(75, 24)
        Me.btnPhoto1.TabIndex = 3
        Me.btnPhoto1.Text = ""
        Me.btnPhoto1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPhoto1.UseVisualStyleBackColor = True
        '
        'txtPhotoPath
        '
        Me.txtPhotoPath.Location = New System.Drawing.Point(14, 260)
        Me.txtPhotoPath.Name = "txtPhotoPath"
        Me.txtPhotoPath.ReadOnly = True
        Me.txtPhotoPath.Size = New System.Drawing.Size(161, 21)
        Me.txtPhotoPath.TabIndex = 2
        '
        'picVoucher
        '
        Me.picVoucher.Location = New System.Drawing.Point(14, 20)
        Me.picVoucher.Name = "picVoucher"
        Me.picVoucher.Size = New System.Drawing.Size(320, 226)
        Me.picVoucher.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picVoucher.TabIndex = 4
        Me.picVoucher.TabStop = False
        '
        'tabNote
        '
        Me.tabNote.Controls.Add(Me.btnPassword)
        Me.tabNote.Controls.Add(Me.lblPassword1)
        Me.tabNote.Controls.Add(Me.txtPassword1)
        Me.tabNote.Controls.Add(Me.rtbNote)
        Me.tabNote.Controls.Add(Me.lblPassword2)
        Me.tabNote.Controls.Add(Me.txtPassword2)
        Me.tabNote.Controls.Add(Me.lblPassword3)
        Me.tabNote.Controls.Add(Me.txtPassword3)
        Me.tabNote.Controls.Add(Me.lblNoteHint)
        Me.tabNote.Location = New System.Drawing.Point(4, 22)
        Me.tabNote.Name = "tabNote"
        Me.tabNote.Padding = New System.Windows.Forms.Padding(3)
        Me.tabNote.Size = New System.Drawing.Size(349, 299)
        Me.tabNote.TabIndex = 2
        Me.tabNote.Text = ""
        Me.tabNote.UseVisualStyleBackColor = True
        '
        'btnPassword
        '
        Me.btnPassword.Location = New System.Drawing.Point(236, 125)
        Me.btnPassword.Name = "btnPassword"
        Me.btnPassword.Size = New System.Drawing.Size(82, 24)
        Me.btnPassword.TabIndex = 21
        Me.btnPassword.Text = ""
        Me.btnPassword.UseVisualStyleBackColor = True
        '
        'lblPassword1
        '
        Me.lblPassword1.Location = New System.Drawing.Point(21, 127)
        Me.lblPassword1.Name = "lblPassword1"
        Me.lblPassword1.Size = New System.Drawing.Size(108, 20)
        Me.lblPassword1.TabIndex = 64
        Me.lblPassword1.Text = ""
        Me.lblPassword1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword1
        '
        Me.txtPassword1.Location = New System.Drawing.Point(130, 127)
        Me.txtPassword1.Name = "txtPassword1"
        Me.txtPassword1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword1.Size = New System.Drawing.Size(100, 21)
        Me.txtPassword1.TabIndex = 20
        '
        'rtbNote
        '
        Me.rtbNote.BackColor = System.Drawing.SystemColors.Window
        Me.rtbNote.ContextMenuStrip = Me.cmsNote
        Me.rtbNote.Location = New System.Drawing.Point(11, 40)
        Me.rtbNote.Name = "rtbNote"
        Me.rtbNote.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbNote.Size = New System.Drawing.Size(327, 222)
        Me.rtbNote.TabIndex = 19
        Me.rtbNote.Text = ""
        '
        'cmsNote
        '
        Me.cmsNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectAll, Me.mnuCopy, Me.mnuItem3, Me.mnuItem4, Me.mnuItem5})
        Me.cmsNote.Name = "cmsNote"
        Me.cmsNote.Size = New System.Drawing.Size(146, 114)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(145, 22)
        Me.mnuSelectAll.Text = "全选(&A)"
        '
        'mnuCopy
        '
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(145, 22)
        Me.mnuCopy.Text = "复制(&C)"
        '
        'mnuItem3
        '
        Me.mnuItem3.Name = "mnuItem3"
        Me.mnuItem3.Size = New System.Drawing.Size(145, 22)
        Me.mnuItem3.Text = "BC0A009"
        '
        'mnuItem4
        '
        Me.mnuItem4.Name = "mnuItem4"
        Me.mnuItem4.Size = New System.Drawing.Size(145, 22)
        Me.mnuItem4.Text = "患者应答语"
        '
        'mnuItem5
        '
        Me.mnuItem5.Name = "mnuItem5"
        Me.mnuItem5.Size = New System.Drawing.Size(145, 22)
        Me.mnuItem5.Text = "学号下一号"
        '
        'lblPassword2
        '
        Me.lblPassword2.Location = New System.Drawing.Point(23, 270)
        Me.lblPassword2.Name = "lblPassword2"
        Me.lblPassword2.Size = New System.Drawing.Size(55, 20)
        Me.lblPassword2.TabIndex = 58
        Me.lblPassword2.Text = ""
        Me.lblPassword2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword2
        '
        Me.txtPassword2.Location = New System.Drawing.Point(79, 270)
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword2.Size = New System.Drawing.Size(85, 21)
        Me.txtPassword2.TabIndex = 22
        '
        'lblPassword3
        '
        Me.lblPassword3.Location = New System.Drawing.Point(171, 270)
        Me.lblPassword3.Name = "lblPassword3"
        Me.lblPassword3.Size = New System.Drawing.Size(60, 20)
        Me.lblPassword3.TabIndex = 55
        Me.lblPassword3.Text = ""
        Me.lblPassword3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassword3
        '
        Me.txtPassword3.Location = New System.Drawing.Point(232, 270)
        Me.txtPassword3.Name = "txtPassword3"
        Me.txtPassword3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword3.Size = New System.Drawing.Size(85, 21)
        Me.txtPassword3.TabIndex = 23
        '
        'lblNoteHint
        '
        Me.lblNoteHint.AutoSize = True
        Me.lblNoteHint.ForeColor = System.Drawing.Color.Red
        Me.lblNoteHint.Location = New System.Drawing.Point(10, 10)
        Me.lblNoteHint.Name = "lblNoteHint"
        Me.lblNoteHint.Size = New System.Drawing.Size(329, 24)
        Me.lblNoteHint.TabIndex = 21
        Me.lblNoteHint.Text = ""
        Me.lblNoteHint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabRecord
        '
        Me.tabRecord.Controls.Add(Me.lblRecord4)
        Me.tabRecord.Controls.Add(Me.txtRecord4)
        Me.tabRecord.Controls.Add(Me.lblRecord3)
        Me.tabRecord.Controls.Add(Me.txtRecord3)
        Me.tabRecord.Controls.Add(Me.lblRecord2)
        Me.tabRecord.Controls.Add(Me.txtRecord2)
        Me.tabRecord.Controls.Add(Me.lblRecord1)
        Me.tabRecord.Controls.Add(Me.txtRecord1)
        Me.tabRecord.Location = New System.Drawing.Point(4, 22)
        Me.tabRecord.Name = "tabRecord"
        Me.tabRecord.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRecord.Size = New System.Drawing.Size(349, 299)
        Me.tabRecord.TabIndex = 3
        Me.tabRecord.Text = ""
        Me.tabRecord.UseVisualStyleBackColor = True
        '
        'lblRecord4
        '
        Me.lblRecord4.Location = New System.Drawing.Point(168, 53)
        Me.lblRecord4.Name = "lblRecord4"
        Me.lblRecord4.Size = New System.Drawing.Size(61, 20)
        Me.lblRecord4.TabIndex = 27
        Me.lblRecord4.Text = ""
        Me.lblRecord4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecord4
        '
        Me.txtRecord4.Location = New System.Drawing.Point(230, 53)
        Me.txtRecord4.Name = "txtRecord4"
        Me.txtRecord4.ReadOnly = True
        Me.txtRecord4.Size = New System.Drawing.Size(99, 21)
        Me.txtRecord4.TabIndex = 27
        '
        'lblRecord3
        '
        Me.lblRecord3.Location = New System.Drawing.Point(11, 52)
        Me.lblRecord3.Name = "lblRecord3"
        Me.lblRecord3.Size = New System.Drawing.Size(54, 20)
        Me.lblRecord3.TabIndex = 26
        Me.lblRecord3.Text = ""
        Me.lblRecord3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecord3
        '
        Me.txtRecord3.Location = New System.Drawing.Point(66, 52)
        Me.txtRecord3.Name = "txtRecord3"
        Me.txtRecord3.ReadOnly = True
        Me.txtRecord3.Size = New System.Drawing.Size(95, 21)
        Me.txtRecord3.TabIndex = 25
        '
        'lblRecord2
        '
        Me.lblRecord2.Location = New System.Drawing.Point(182, 24)
        Me.lblRecord2.Name = "lblRecord2"
        Me.lblRecord2.Size = New System.Drawing.Size(47, 20)
        Me.lblRecord2.TabIndex = 25
        Me.lblRecord2.Text = ""
        Me.lblRecord2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecord2
        '
        Me.txtRecord2.Location = New System.Drawing.Point(230, 24)
        Me.txtRecord2.Name = "txtRecord2"
        Me.txtRecord2.ReadOnly = True
        Me.txtRecord2.Size = New System.Drawing.Size(99, 21)
        Me.txtRecord2.TabIndex = 26
        '
        'lblRecord1
        '
        Me.lblRecord1.Location = New System.Drawing.Point(18, 23)
        Me.lblRecord1.Name = "lblRecord1"
        Me.lblRecord1.Size = New System.Drawing.Size(47, 20)
        Me.lblRecord1.TabIndex = 24
        Me.lblRecord1.Text = ""
        Me.lblRecord1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRecord1
        '
        Me.txtRecord1.Location = New System.Drawing.Point(66, 23)
        Me.txtRecord1.Name = "txtRecord1"
        Me.txtRecord1.ReadOnly = True
        Me.txtRecord1.Size = New System.Drawing.Size(95, 21)
        Me.txtRecord1.TabIndex = 24
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(33, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 24)
        Me.btnOK.TabIndex = 28
        Me.btnOK.Text = ""
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAction1
        '
        Me.btnAction1.Location = New System.Drawing.Point(110, 340)
        Me.btnAction1.Name = "btnAction1"
        Me.btnAction1.Size = New System.Drawing.Size(64, 24)
        Me.btnAction1.TabIndex = 29
        Me.btnAction1.Text = ""
        Me.btnAction1.UseVisualStyleBackColor = True
        '
        'btnAction2
        '
        Me.btnAction2.Location = New System.Drawing.Point(186, 340)
        Me.btnAction2.Name = "btnAction2"
        Me.btnAction2.Size = New System.Drawing.Size(64, 24)
        Me.btnAction2.TabIndex = 30
        Me.btnAction2.Text = ""
        Me.btnAction2.UseVisualStyleBackColor = True
        '
        'btnAction3
        '
        Me.btnAction3.Location = New System.Drawing.Point(263, 340)
        Me.btnAction3.Name = "btnAction3"
        Me.btnAction3.Size = New System.Drawing.Size(64, 24)
        Me.btnAction3.TabIndex = 31
        Me.btnAction3.Text = ""
        Me.btnAction3.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'Frm_Family_Member_Edit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(366, 373)
        Me.Controls.Add(Me.btnAction3)
        Me.Controls.Add(Me.btnAction2)
        Me.Controls.Add(Me.btnAction1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Family_Member_Edit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_Family_Member_Edit"
        Me.tabMain.ResumeLayout(False)
        Me.tabBasic.ResumeLayout(False)
        Me.tabBasic.PerformLayout()
        Me.tabInfo.ResumeLayout(False)
        Me.tabInfo.PerformLayout()
        Me.tabPhoto.ResumeLayout(False)
        Me.tabPhoto.PerformLayout()
        CType(Me.picVoucher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNote.ResumeLayout(False)
        Me.tabNote.PerformLayout()
        Me.cmsNote.ResumeLayout(False)
        Me.tabRecord.ResumeLayout(False)
        Me.tabRecord.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabBasic As System.Windows.Forms.TabPage
    Friend WithEvents btnField4 As System.Windows.Forms.Button
    Friend WithEvents chkOption2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblField6 As System.Windows.Forms.Label
    Friend WithEvents txtField6 As System.Windows.Forms.TextBox
    Friend WithEvents lblField5 As System.Windows.Forms.Label
    Friend WithEvents dtpField5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboField4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblField4 As System.Windows.Forms.Label
    Friend WithEvents chkOption3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblField8 As System.Windows.Forms.Label
    Friend WithEvents lblRequired3 As System.Windows.Forms.Label
    Friend WithEvents lblField7 As System.Windows.Forms.Label
    Friend WithEvents txtField7 As System.Windows.Forms.TextBox
    Friend WithEvents lblField3 As System.Windows.Forms.Label
    Friend WithEvents txtField3 As System.Windows.Forms.TextBox
    Friend WithEvents lblRequired2 As System.Windows.Forms.Label
    Friend WithEvents lblField2 As System.Windows.Forms.Label
    Friend WithEvents lblRequired1 As System.Windows.Forms.Label
    Friend WithEvents lblField1 As System.Windows.Forms.Label
    Friend WithEvents txtField1 As System.Windows.Forms.TextBox
    Friend WithEvents tabInfo As System.Windows.Forms.TabPage
    Friend WithEvents lblInfo6 As System.Windows.Forms.Label
    Friend WithEvents txtInfo6 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo5 As System.Windows.Forms.Label
    Friend WithEvents txtInfo5 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo4 As System.Windows.Forms.Label
    Friend WithEvents txtInfo4 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo3 As System.Windows.Forms.Label
    Friend WithEvents txtInfo3 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents txtInfo2 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents txtInfo1 As System.Windows.Forms.TextBox
    Friend WithEvents tabPhoto As System.Windows.Forms.TabPage
    Friend WithEvents btnPhoto2 As System.Windows.Forms.Button
    Friend WithEvents chkPhoto As System.Windows.Forms.CheckBox
    Friend WithEvents btnPhoto1 As System.Windows.Forms.Button
    Friend WithEvents txtPhotoPath As System.Windows.Forms.TextBox
    Friend WithEvents tabNote As System.Windows.Forms.TabPage
    Friend WithEvents btnPassword As System.Windows.Forms.Button
    Friend WithEvents lblPassword1 As System.Windows.Forms.Label
    Friend WithEvents txtPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents rtbNote As System.Windows.Forms.RichTextBox
    Friend WithEvents cmsNote As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPassword2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword3 As System.Windows.Forms.Label
    Friend WithEvents txtPassword3 As System.Windows.Forms.TextBox
    Friend WithEvents lblNoteHint As System.Windows.Forms.Label
    Friend WithEvents tabRecord As System.Windows.Forms.TabPage
    Friend WithEvents lblRecord4 As System.Windows.Forms.Label
    Friend WithEvents txtRecord4 As System.Windows.Forms.TextBox
    Friend WithEvents lblRecord3 As System.Windows.Forms.Label
    Friend WithEvents txtRecord3 As System.Windows.Forms.TextBox
    Friend WithEvents lblRecord2 As System.Windows.Forms.Label
    Friend WithEvents txtRecord2 As System.Windows.Forms.TextBox
    Friend WithEvents lblRecord1 As System.Windows.Forms.Label
    Friend WithEvents txtRecord1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAction3 As System.Windows.Forms.Button
    Friend WithEvents btnAction2 As System.Windows.Forms.Button
    Friend WithEvents btnAction1 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
