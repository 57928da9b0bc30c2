Partial Class frmSMFlag
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMFlag))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Image16 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabMoreInfo = New System.Windows.Forms.TabControl
        Me.TabSMFlag = New System.Windows.Forms.TabPage
        Me.lblRow7 = New System.Windows.Forms.Label
        Me.lblRow8 = New System.Windows.Forms.Label
        Me.lblRow9 = New System.Windows.Forms.Label
        Me.lblRow10 = New System.Windows.Forms.Label
        Me.lblRow11 = New System.Windows.Forms.Label
        Me.lblRow12 = New System.Windows.Forms.Label
        Me.lblRow13 = New System.Windows.Forms.Label
        Me.lblRow14 = New System.Windows.Forms.Label
        Me.lblRow15 = New System.Windows.Forms.Label
        Me.lblRow6 = New System.Windows.Forms.Label
        Me.lblRow5 = New System.Windows.Forms.Label
        Me.lblRow4 = New System.Windows.Forms.Label
        Me.lblRow3 = New System.Windows.Forms.Label
        Me.lblRow2 = New System.Windows.Forms.Label
        Me.lblRow1 = New System.Windows.Forms.Label
        Me.lblRow0 = New System.Windows.Forms.Label
        Me.lblCol0 = New System.Windows.Forms.Label
        Me.lblCol1 = New System.Windows.Forms.Label
        Me.lblCol2 = New System.Windows.Forms.Label
        Me.lblCol3 = New System.Windows.Forms.Label
        Me.lblCol4 = New System.Windows.Forms.Label
        Me.lblCol5 = New System.Windows.Forms.Label
        Me.lblCol6 = New System.Windows.Forms.Label
        Me.lblCol7 = New System.Windows.Forms.Label
        Me.btn88 = New System.Windows.Forms.Button
        Me.btn89 = New System.Windows.Forms.Button
        Me.btn90 = New System.Windows.Forms.Button
        Me.btn91 = New System.Windows.Forms.Button
        Me.btn92 = New System.Windows.Forms.Button
        Me.btn93 = New System.Windows.Forms.Button
        Me.btn95 = New System.Windows.Forms.Button
        Me.btn94 = New System.Windows.Forms.Button
        Me.btn80 = New System.Windows.Forms.Button
        Me.btn81 = New System.Windows.Forms.Button
        Me.btn82 = New System.Windows.Forms.Button
        Me.btn83 = New System.Windows.Forms.Button
        Me.btn84 = New System.Windows.Forms.Button
        Me.btn85 = New System.Windows.Forms.Button
        Me.btn87 = New System.Windows.Forms.Button
        Me.btn86 = New System.Windows.Forms.Button
        Me.btn64 = New System.Windows.Forms.Button
        Me.btn65 = New System.Windows.Forms.Button
        Me.btn66 = New System.Windows.Forms.Button
        Me.btn67 = New System.Windows.Forms.Button
        Me.btn68 = New System.Windows.Forms.Button
        Me.btn69 = New System.Windows.Forms.Button
        Me.btn71 = New System.Windows.Forms.Button
        Me.btn70 = New System.Windows.Forms.Button
        Me.btn48 = New System.Windows.Forms.Button
        Me.btn49 = New System.Windows.Forms.Button
        Me.btn50 = New System.Windows.Forms.Button
        Me.btn51 = New System.Windows.Forms.Button
        Me.btn52 = New System.Windows.Forms.Button
        Me.btn53 = New System.Windows.Forms.Button
        Me.btn55 = New System.Windows.Forms.Button
        Me.btn54 = New System.Windows.Forms.Button
        Me.btn72 = New System.Windows.Forms.Button
        Me.btn73 = New System.Windows.Forms.Button
        Me.btn74 = New System.Windows.Forms.Button
        Me.btn75 = New System.Windows.Forms.Button
        Me.btn76 = New System.Windows.Forms.Button
        Me.btn77 = New System.Windows.Forms.Button
        Me.btn79 = New System.Windows.Forms.Button
        Me.btn78 = New System.Windows.Forms.Button
        Me.btn56 = New System.Windows.Forms.Button
        Me.btn57 = New System.Windows.Forms.Button
        Me.btn58 = New System.Windows.Forms.Button
        Me.btn59 = New System.Windows.Forms.Button
        Me.btn60 = New System.Windows.Forms.Button
        Me.btn61 = New System.Windows.Forms.Button
        Me.btn63 = New System.Windows.Forms.Button
        Me.btn62 = New System.Windows.Forms.Button
        Me.btn40 = New System.Windows.Forms.Button
        Me.btn41 = New System.Windows.Forms.Button
        Me.btn42 = New System.Windows.Forms.Button
        Me.btn43 = New System.Windows.Forms.Button
        Me.btn44 = New System.Windows.Forms.Button
        Me.btn45 = New System.Windows.Forms.Button
        Me.btn47 = New System.Windows.Forms.Button
        Me.btn46 = New System.Windows.Forms.Button
        Me.btn32 = New System.Windows.Forms.Button
        Me.btn33 = New System.Windows.Forms.Button
        Me.btn34 = New System.Windows.Forms.Button
        Me.btn35 = New System.Windows.Forms.Button
        Me.btn36 = New System.Windows.Forms.Button
        Me.btn37 = New System.Windows.Forms.Button
        Me.btn39 = New System.Windows.Forms.Button
        Me.btn38 = New System.Windows.Forms.Button
        Me.btn120 = New System.Windows.Forms.Button
        Me.btn121 = New System.Windows.Forms.Button
        Me.btn122 = New System.Windows.Forms.Button
        Me.btn123 = New System.Windows.Forms.Button
        Me.btn124 = New System.Windows.Forms.Button
        Me.btn125 = New System.Windows.Forms.Button
        Me.btn127 = New System.Windows.Forms.Button
        Me.btn126 = New System.Windows.Forms.Button
        Me.btn112 = New System.Windows.Forms.Button
        Me.btn113 = New System.Windows.Forms.Button
        Me.btn114 = New System.Windows.Forms.Button
        Me.btn115 = New System.Windows.Forms.Button
        Me.btn116 = New System.Windows.Forms.Button
        Me.btn117 = New System.Windows.Forms.Button
        Me.btn119 = New System.Windows.Forms.Button
        Me.btn118 = New System.Windows.Forms.Button
        Me.btn104 = New System.Windows.Forms.Button
        Me.btn105 = New System.Windows.Forms.Button
        Me.btn106 = New System.Windows.Forms.Button
        Me.btn107 = New System.Windows.Forms.Button
        Me.btn108 = New System.Windows.Forms.Button
        Me.btn109 = New System.Windows.Forms.Button
        Me.btn111 = New System.Windows.Forms.Button
        Me.btn110 = New System.Windows.Forms.Button
        Me.btn96 = New System.Windows.Forms.Button
        Me.btn97 = New System.Windows.Forms.Button
        Me.btn98 = New System.Windows.Forms.Button
        Me.btn99 = New System.Windows.Forms.Button
        Me.btn100 = New System.Windows.Forms.Button
        Me.btn101 = New System.Windows.Forms.Button
        Me.btn103 = New System.Windows.Forms.Button
        Me.btn102 = New System.Windows.Forms.Button
        Me.btn24 = New System.Windows.Forms.Button
        Me.btn25 = New System.Windows.Forms.Button
        Me.btn26 = New System.Windows.Forms.Button
        Me.btn27 = New System.Windows.Forms.Button
        Me.btn28 = New System.Windows.Forms.Button
        Me.btn29 = New System.Windows.Forms.Button
        Me.btn31 = New System.Windows.Forms.Button
        Me.btn30 = New System.Windows.Forms.Button
        Me.btn16 = New System.Windows.Forms.Button
        Me.btn17 = New System.Windows.Forms.Button
        Me.btn18 = New System.Windows.Forms.Button
        Me.btn19 = New System.Windows.Forms.Button
        Me.btn20 = New System.Windows.Forms.Button
        Me.btn21 = New System.Windows.Forms.Button
        Me.btn23 = New System.Windows.Forms.Button
        Me.btn22 = New System.Windows.Forms.Button
        Me.btn8 = New System.Windows.Forms.Button
        Me.btn9 = New System.Windows.Forms.Button
        Me.btn10 = New System.Windows.Forms.Button
        Me.btn11 = New System.Windows.Forms.Button
        Me.btn12 = New System.Windows.Forms.Button
        Me.btn13 = New System.Windows.Forms.Button
        Me.btn15 = New System.Windows.Forms.Button
        Me.btn14 = New System.Windows.Forms.Button
        Me.btn0 = New System.Windows.Forms.Button
        Me.btn1 = New System.Windows.Forms.Button
        Me.btn2 = New System.Windows.Forms.Button
        Me.btn3 = New System.Windows.Forms.Button
        Me.btn4 = New System.Windows.Forms.Button
        Me.btn5 = New System.Windows.Forms.Button
        Me.btn7 = New System.Windows.Forms.Button
        Me.btn6 = New System.Windows.Forms.Button
        Me.TabAMData = New System.Windows.Forms.TabPage
        Me.lblPrompt = New System.Windows.Forms.Label
        Me.GridAMData = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabMoreInfo.SuspendLayout()
        Me.TabSMFlag.SuspendLayout()
        Me.TabAMData.SuspendLayout()
        CType(Me.GridAMData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Image16
        '
        Me.Image16.ImageStream = CType(resources.GetObject("Image16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image16.TransparentColor = System.Drawing.Color.Transparent
        Me.Image16.Images.SetKeyName(0, "Bulb_Off.ico")
        Me.Image16.Images.SetKeyName(1, "Bulb_On.ico")
        '
        'TabMoreInfo
        '
        Me.TabMoreInfo.Controls.Add(Me.TabSMFlag)
        Me.TabMoreInfo.Controls.Add(Me.TabAMData)
        Me.TabMoreInfo.Location = New System.Drawing.Point(8, 8)
        Me.TabMoreInfo.Name = "TabMoreInfo"
        Me.TabMoreInfo.SelectedIndex = 0
        Me.TabMoreInfo.Size = New System.Drawing.Size(791, 658)
        Me.TabMoreInfo.TabIndex = 195
        '
        'TabSMFlag
        '
        Me.TabSMFlag.BackColor = System.Drawing.SystemColors.Control
        Me.TabSMFlag.Controls.Add(Me.lblRow7)
        Me.TabSMFlag.Controls.Add(Me.lblRow8)
        Me.TabSMFlag.Controls.Add(Me.lblRow9)
        Me.TabSMFlag.Controls.Add(Me.lblRow10)
        Me.TabSMFlag.Controls.Add(Me.lblRow11)
        Me.TabSMFlag.Controls.Add(Me.lblRow12)
        Me.TabSMFlag.Controls.Add(Me.lblRow13)
        Me.TabSMFlag.Controls.Add(Me.lblRow14)
        Me.TabSMFlag.Controls.Add(Me.lblRow15)
        Me.TabSMFlag.Controls.Add(Me.lblRow6)
        Me.TabSMFlag.Controls.Add(Me.lblRow5)
        Me.TabSMFlag.Controls.Add(Me.lblRow4)
        Me.TabSMFlag.Controls.Add(Me.lblRow3)
        Me.TabSMFlag.Controls.Add(Me.lblRow2)
        Me.TabSMFlag.Controls.Add(Me.lblRow1)
        Me.TabSMFlag.Controls.Add(Me.lblRow0)
        Me.TabSMFlag.Controls.Add(Me.lblCol0)
        Me.TabSMFlag.Controls.Add(Me.lblCol1)
        Me.TabSMFlag.Controls.Add(Me.lblCol2)
        Me.TabSMFlag.Controls.Add(Me.lblCol3)
        Me.TabSMFlag.Controls.Add(Me.lblCol4)
        Me.TabSMFlag.Controls.Add(Me.lblCol5)
        Me.TabSMFlag.Controls.Add(Me.lblCol6)
        Me.TabSMFlag.Controls.Add(Me.lblCol7)
        Me.TabSMFlag.Controls.Add(Me.btn88)
        Me.TabSMFlag.Controls.Add(Me.btn89)
        Me.TabSMFlag.Controls.Add(Me.btn90)
        Me.TabSMFlag.Controls.Add(Me.btn91)
        Me.TabSMFlag.Controls.Add(Me.btn92)
        Me.TabSMFlag.Controls.Add(Me.btn93)
        Me.TabSMFlag.Controls.Add(Me.btn95)
        Me.TabSMFlag.Controls.Add(Me.btn94)
        Me.TabSMFlag.Controls.Add(Me.btn80)
        Me.TabSMFlag.Controls.Add(Me.btn81)
        Me.TabSMFlag.Controls.Add(Me.btn82)
        Me.TabSMFlag.Controls.Add(Me.btn83)
        Me.TabSMFlag.Controls.Add(Me.btn84)
        Me.TabSMFlag.Controls.Add(Me.btn85)
        Me.TabSMFlag.Controls.Add(Me.btn87)
        Me.TabSMFlag.Controls.Add(Me.btn86)
        Me.TabSMFlag.Controls.Add(Me.btn64)
        Me.TabSMFlag.Controls.Add(Me.btn65)
        Me.TabSMFlag.Controls.Add(Me.btn66)
        Me.TabSMFlag.Controls.Add(Me.btn67)
        Me.TabSMFlag.Controls.Add(Me.btn68)
        Me.TabSMFlag.Controls.Add(Me.btn69)
        Me.TabSMFlag.Controls.Add(Me.btn71)
        Me.TabSMFlag.Controls.Add(Me.btn70)
        Me.TabSMFlag.Controls.Add(Me.btn48)
        Me.TabSMFlag.Controls.Add(Me.btn49)
        Me.TabSMFlag.Controls.Add(Me.btn50)
        Me.TabSMFlag.Controls.Add(Me.btn51)
        Me.TabSMFlag.Controls.Add(Me.btn52)
        Me.TabSMFlag.Controls.Add(Me.btn53)
        Me.TabSMFlag.Controls.Add(Me.btn55)
        Me.TabSMFlag.Controls.Add(Me.btn54)
        Me.TabSMFlag.Controls.Add(Me.btn72)
        Me.TabSMFlag.Controls.Add(Me.btn73)
        Me.TabSMFlag.Controls.Add(Me.btn74)
        Me.TabSMFlag.Controls.Add(Me.btn75)
        Me.TabSMFlag.Controls.Add(Me.btn76)
        Me.TabSMFlag.Controls.Add(Me.btn77)
        Me.TabSMFlag.Controls.Add(Me.btn79)
        Me.TabSMFlag.Controls.Add(Me.btn78)
        Me.TabSMFlag.Controls.Add(Me.btn56)
        Me.TabSMFlag.Controls.Add(Me.btn57)
        Me.TabSMFlag.Controls.Add(Me.btn58)
        Me.TabSMFlag.Controls.Add(Me.btn59)
        Me.TabSMFlag.Controls.Add(Me.btn60)
        Me.TabSMFlag.Controls.Add(Me.btn61)
        Me.TabSMFlag.Controls.Add(Me.btn63)
        Me.TabSMFlag.Controls.Add(Me.btn62)
        Me.TabSMFlag.Controls.Add(Me.btn40)
        Me.TabSMFlag.Controls.Add(Me.btn41)
        Me.TabSMFlag.Controls.Add(Me.btn42)
        Me.TabSMFlag.Controls.Add(Me.btn43)
        Me.TabSMFlag.Controls.Add(Me.btn44)
        Me.TabSMFlag.Controls.Add(Me.btn45)
        Me.TabSMFlag.Controls.Add(Me.btn47)
        Me.TabSMFlag.Controls.Add(Me.btn46)
        Me.TabSMFlag.Controls.Add(Me.btn32)
        Me.TabSMFlag.Controls.Add(Me.btn33)
        Me.TabSMFlag.Controls.Add(Me.btn34)
        Me.TabSMFlag.Controls.Add(Me.btn35)
        Me.TabSMFlag.Controls.Add(Me.btn36)
        Me.TabSMFlag.Controls.Add(Me.btn37)
        Me.TabSMFlag.Controls.Add(Me.btn39)
        Me.TabSMFlag.Controls.Add(Me.btn38)
        Me.TabSMFlag.Controls.Add(Me.btn120)
        Me.TabSMFlag.Controls.Add(Me.btn121)
        Me.TabSMFlag.Controls.Add(Me.btn122)
        Me.TabSMFlag.Controls.Add(Me.btn123)
        Me.TabSMFlag.Controls.Add(Me.btn124)
        Me.TabSMFlag.Controls.Add(Me.btn125)
        Me.TabSMFlag.Controls.Add(Me.btn127)
        Me.TabSMFlag.Controls.Add(Me.btn126)
        Me.TabSMFlag.Controls.Add(Me.btn112)
        Me.TabSMFlag.Controls.Add(Me.btn113)
        Me.TabSMFlag.Controls.Add(Me.btn114)
        Me.TabSMFlag.Controls.Add(Me.btn115)
        Me.TabSMFlag.Controls.Add(Me.btn116)
        Me.TabSMFlag.Controls.Add(Me.btn117)
        Me.TabSMFlag.Controls.Add(Me.btn119)
        Me.TabSMFlag.Controls.Add(Me.btn118)
        Me.TabSMFlag.Controls.Add(Me.btn104)
        Me.TabSMFlag.Controls.Add(Me.btn105)
        Me.TabSMFlag.Controls.Add(Me.btn106)
        Me.TabSMFlag.Controls.Add(Me.btn107)
        Me.TabSMFlag.Controls.Add(Me.btn108)
        Me.TabSMFlag.Controls.Add(Me.btn109)
        Me.TabSMFlag.Controls.Add(Me.btn111)
        Me.TabSMFlag.Controls.Add(Me.btn110)
        Me.TabSMFlag.Controls.Add(Me.btn96)
        Me.TabSMFlag.Controls.Add(Me.btn97)
        Me.TabSMFlag.Controls.Add(Me.btn98)
        Me.TabSMFlag.Controls.Add(Me.btn99)
        Me.TabSMFlag.Controls.Add(Me.btn100)
        Me.TabSMFlag.Controls.Add(Me.btn101)
        Me.TabSMFlag.Controls.Add(Me.btn103)
        Me.TabSMFlag.Controls.Add(Me.btn102)
        Me.TabSMFlag.Controls.Add(Me.btn24)
        Me.TabSMFlag.Controls.Add(Me.btn25)
        Me.TabSMFlag.Controls.Add(Me.btn26)
        Me.TabSMFlag.Controls.Add(Me.btn27)
        Me.TabSMFlag.Controls.Add(Me.btn28)
        Me.TabSMFlag.Controls.Add(Me.btn29)
        Me.TabSMFlag.Controls.Add(Me.btn31)
        Me.TabSMFlag.Controls.Add(Me.btn30)
        Me.TabSMFlag.Controls.Add(Me.btn16)
        Me.TabSMFlag.Controls.Add(Me.btn17)
        Me.TabSMFlag.Controls.Add(Me.btn18)
        Me.TabSMFlag.Controls.Add(Me.btn19)
        Me.TabSMFlag.Controls.Add(Me.btn20)
        Me.TabSMFlag.Controls.Add(Me.btn21)
        Me.TabSMFlag.Controls.Add(Me.btn23)
        Me.TabSMFlag.Controls.Add(Me.btn22)
        Me.TabSMFlag.Controls.Add(Me.btn8)
        Me.TabSMFlag.Controls.Add(Me.btn9)
        Me.TabSMFlag.Controls.Add(Me.btn10)
        Me.TabSMFlag.Controls.Add(Me.btn11)
        Me.TabSMFlag.Controls.Add(Me.btn12)
        Me.TabSMFlag.Controls.Add(Me.btn13)
        Me.TabSMFlag.Controls.Add(Me.btn15)
        Me.TabSMFlag.Controls.Add(Me.btn14)
        Me.TabSMFlag.Controls.Add(Me.btn0)
        Me.TabSMFlag.Controls.Add(Me.btn1)
        Me.TabSMFlag.Controls.Add(Me.btn2)
        Me.TabSMFlag.Controls.Add(Me.btn3)
        Me.TabSMFlag.Controls.Add(Me.btn4)
        Me.TabSMFlag.Controls.Add(Me.btn5)
        Me.TabSMFlag.Controls.Add(Me.btn7)
        Me.TabSMFlag.Controls.Add(Me.btn6)
        Me.TabSMFlag.Location = New System.Drawing.Point(4, 21)
        Me.TabSMFlag.Name = "TabSMFlag"
        Me.TabSMFlag.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSMFlag.Size = New System.Drawing.Size(783, 633)
        Me.TabSMFlag.TabIndex = 0
        Me.TabSMFlag.Text = "SM Flag"
        '
        'lblRow7
        '
        Me.lblRow7.BackColor = System.Drawing.Color.White
        Me.lblRow7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow7.Location = New System.Drawing.Point(22, 300)
        Me.lblRow7.Name = "lblRow7"
        Me.lblRow7.Size = New System.Drawing.Size(36, 36)
        Me.lblRow7.TabIndex = 346
        Me.lblRow7.Text = "7"
        Me.lblRow7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow8
        '
        Me.lblRow8.BackColor = System.Drawing.Color.White
        Me.lblRow8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow8.Location = New System.Drawing.Point(22, 335)
        Me.lblRow8.Name = "lblRow8"
        Me.lblRow8.Size = New System.Drawing.Size(36, 36)
        Me.lblRow8.TabIndex = 345
        Me.lblRow8.Text = "8"
        Me.lblRow8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow9
        '
        Me.lblRow9.BackColor = System.Drawing.Color.White
        Me.lblRow9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow9.Location = New System.Drawing.Point(22, 370)
        Me.lblRow9.Name = "lblRow9"
        Me.lblRow9.Size = New System.Drawing.Size(36, 36)
        Me.lblRow9.TabIndex = 344
        Me.lblRow9.Text = "9"
        Me.lblRow9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow10
        '
        Me.lblRow10.BackColor = System.Drawing.Color.White
        Me.lblRow10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow10.Location = New System.Drawing.Point(22, 405)
        Me.lblRow10.Name = "lblRow10"
        Me.lblRow10.Size = New System.Drawing.Size(36, 36)
        Me.lblRow10.TabIndex = 343
        Me.lblRow10.Text = "10"
        Me.lblRow10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow11
        '
        Me.lblRow11.BackColor = System.Drawing.Color.White
        Me.lblRow11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow11.Location = New System.Drawing.Point(22, 440)
        Me.lblRow11.Name = "lblRow11"
        Me.lblRow11.Size = New System.Drawing.Size(36, 36)
        Me.lblRow11.TabIndex = 342
        Me.lblRow11.Text = "11"
        Me.lblRow11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow12
        '
        Me.lblRow12.BackColor = System.Drawing.Color.White
        Me.lblRow12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow12.Location = New System.Drawing.Point(22, 475)
        Me.lblRow12.Name = "lblRow12"
        Me.lblRow12.Size = New System.Drawing.Size(36, 36)
        Me.lblRow12.TabIndex = 341
        Me.lblRow12.Text = "12"
        Me.lblRow12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow13
        '
        Me.lblRow13.BackColor = System.Drawing.Color.White
        Me.lblRow13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow13.Location = New System.Drawing.Point(22, 510)
        Me.lblRow13.Name = "lblRow13"
        Me.lblRow13.Size = New System.Drawing.Size(36, 36)
        Me.lblRow13.TabIndex = 340
        Me.lblRow13.Text = "13"
        Me.lblRow13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow14
        '
        Me.lblRow14.BackColor = System.Drawing.Color.White
        Me.lblRow14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow14.Location = New System.Drawing.Point(22, 545)
        Me.lblRow14.Name = "lblRow14"
        Me.lblRow14.Size = New System.Drawing.Size(36, 36)
        Me.lblRow14.TabIndex = 339
        Me.lblRow14.Text = "14"
        Me.lblRow14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow15
        '
        Me.lblRow15.BackColor = System.Drawing.Color.White
        Me.lblRow15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow15.Location = New System.Drawing.Point(22, 580)
        Me.lblRow15.Name = "lblRow15"
        Me.lblRow15.Size = New System.Drawing.Size(36, 36)
        Me.lblRow15.TabIndex = 338
        Me.lblRow15.Text = "15"
        Me.lblRow15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow6
        '
        Me.lblRow6.BackColor = System.Drawing.Color.White
        Me.lblRow6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow6.Location = New System.Drawing.Point(22, 265)
        Me.lblRow6.Name = "lblRow6"
        Me.lblRow6.Size = New System.Drawing.Size(36, 36)
        Me.lblRow6.TabIndex = 337
        Me.lblRow6.Text = "6"
        Me.lblRow6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow5
        '
        Me.lblRow5.BackColor = System.Drawing.Color.White
        Me.lblRow5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow5.Location = New System.Drawing.Point(22, 230)
        Me.lblRow5.Name = "lblRow5"
        Me.lblRow5.Size = New System.Drawing.Size(36, 36)
        Me.lblRow5.TabIndex = 336
        Me.lblRow5.Text = "5"
        Me.lblRow5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow4
        '
        Me.lblRow4.BackColor = System.Drawing.Color.White
        Me.lblRow4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow4.Location = New System.Drawing.Point(22, 195)
        Me.lblRow4.Name = "lblRow4"
        Me.lblRow4.Size = New System.Drawing.Size(36, 36)
        Me.lblRow4.TabIndex = 335
        Me.lblRow4.Text = "4"
        Me.lblRow4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow3
        '
        Me.lblRow3.BackColor = System.Drawing.Color.White
        Me.lblRow3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow3.Location = New System.Drawing.Point(22, 160)
        Me.lblRow3.Name = "lblRow3"
        Me.lblRow3.Size = New System.Drawing.Size(36, 36)
        Me.lblRow3.TabIndex = 334
        Me.lblRow3.Text = "3"
        Me.lblRow3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow2
        '
        Me.lblRow2.BackColor = System.Drawing.Color.White
        Me.lblRow2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow2.Location = New System.Drawing.Point(22, 125)
        Me.lblRow2.Name = "lblRow2"
        Me.lblRow2.Size = New System.Drawing.Size(36, 36)
        Me.lblRow2.TabIndex = 333
        Me.lblRow2.Text = "2"
        Me.lblRow2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow1
        '
        Me.lblRow1.BackColor = System.Drawing.Color.White
        Me.lblRow1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow1.Location = New System.Drawing.Point(22, 90)
        Me.lblRow1.Name = "lblRow1"
        Me.lblRow1.Size = New System.Drawing.Size(36, 36)
        Me.lblRow1.TabIndex = 332
        Me.lblRow1.Text = "1"
        Me.lblRow1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRow0
        '
        Me.lblRow0.BackColor = System.Drawing.Color.White
        Me.lblRow0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRow0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow0.Location = New System.Drawing.Point(22, 55)
        Me.lblRow0.Name = "lblRow0"
        Me.lblRow0.Size = New System.Drawing.Size(36, 36)
        Me.lblRow0.TabIndex = 331
        Me.lblRow0.Text = "0"
        Me.lblRow0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCol0
        '
        Me.lblCol0.BackColor = System.Drawing.Color.White
        Me.lblCol0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol0.Location = New System.Drawing.Point(305, 17)
        Me.lblCol0.Name = "lblCol0"
        Me.lblCol0.Size = New System.Drawing.Size(36, 36)
        Me.lblCol0.TabIndex = 330
        Me.lblCol0.Text = "0"
        Me.lblCol0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCol1
        '
        Me.lblCol1.BackColor = System.Drawing.Color.White
        Me.lblCol1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol1.Location = New System.Drawing.Point(270, 17)
        Me.lblCol1.Name = "lblCol1"
        Me.lblCol1.Size = New System.Drawing.Size(36, 36)
        Me.lblCol1.TabIndex = 329
        Me.lblCol1.Text = "1"
        Me.lblCol1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCol2
        '
        Me.lblCol2.BackColor = System.Drawing.Color.White
        Me.lblCol2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol2.Location = New System.Drawing.Point(235, 17)
        Me.lblCol2.Name = "lblCol2"
        Me.lblCol2.Size = New System.Drawing.Size(36, 36)
        Me.lblCol2.TabIndex = 328
        Me.lblCol2.Text = "2"
        Me.lblCol2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCol3
        '
        Me.lblCol3.BackColor = System.Drawing.Color.White
        Me.lblCol3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol3.Location = New System.Drawing.Point(200, 17)
        Me.lblCol3.Name = "lblCol3"
        Me.lblCol3.Size = New System.Drawing.Size(36, 36)
        Me.lblCol3.TabIndex = 327
        Me.lblCol3.Text = "3"
        Me.lblCol3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCol4
        '
        Me.lblCol4.BackColor = System.Drawing.Color.White
        Me.lblCol4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol4.Location = New System.Drawing.Point(165, 17)
        Me.lblCol4.Name = "lblCol4"
        Me.lblCol4.Size = New System.Drawing.Size(36, 36)
        Me.lblCol4.TabIndex = 326
        Me.lblCol4.Text = "4"
        Me.lblCol4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCol5
        '
        Me.lblCol5.BackColor = System.Drawing.Color.White
        Me.lblCol5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol5.Location = New System.Drawing.Point(130, 17)
        Me.lblCol5.Name = "lblCol5"
        Me.lblCol5.Size = New System.Drawing.Size(36, 36)
        Me.lblCol5.TabIndex = 325
        Me.lblCol5.Text = "5"
        Me.lblCol5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCol6
        '
        Me.lblCol6.BackColor = System.Drawing.Color.White
        Me.lblCol6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol6.Location = New System.Drawing.Point(95, 17)
        Me.lblCol6.Name = "lblCol6"
        Me.lblCol6.Size = New System.Drawing.Size(36, 36)
        Me.lblCol6.TabIndex = 324
        Me.lblCol6.Text = "6"
        Me.lblCol6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCol7
        '
        Me.lblCol7.BackColor = System.Drawing.Color.White
        Me.lblCol7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCol7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCol7.Location = New System.Drawing.Point(60, 17)
        Me.lblCol7.Name = "lblCol7"
        Me.lblCol7.Size = New System.Drawing.Size(36, 36)
        Me.lblCol7.TabIndex = 323
        Me.lblCol7.Text = "7"
        Me.lblCol7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn88
        '
        Me.btn88.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn88.Image = CType(resources.GetObject("btn88.Image"), System.Drawing.Image)
        Me.btn88.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn88.Location = New System.Drawing.Point(305, 440)
        Me.btn88.Margin = New System.Windows.Forms.Padding(2)
        Me.btn88.Name = "btn88"
        Me.btn88.Size = New System.Drawing.Size(36, 36)
        Me.btn88.TabIndex = 283
        Me.btn88.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn88.UseVisualStyleBackColor = True
        '
        'btn89
        '
        Me.btn89.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn89.Image = CType(resources.GetObject("btn89.Image"), System.Drawing.Image)
        Me.btn89.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn89.Location = New System.Drawing.Point(270, 440)
        Me.btn89.Margin = New System.Windows.Forms.Padding(2)
        Me.btn89.Name = "btn89"
        Me.btn89.Size = New System.Drawing.Size(36, 36)
        Me.btn89.TabIndex = 284
        Me.btn89.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn89.UseVisualStyleBackColor = True
        '
        'btn90
        '
        Me.btn90.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn90.Image = CType(resources.GetObject("btn90.Image"), System.Drawing.Image)
        Me.btn90.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn90.Location = New System.Drawing.Point(235, 440)
        Me.btn90.Margin = New System.Windows.Forms.Padding(2)
        Me.btn90.Name = "btn90"
        Me.btn90.Size = New System.Drawing.Size(36, 36)
        Me.btn90.TabIndex = 285
        Me.btn90.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn90.UseVisualStyleBackColor = True
        '
        'btn91
        '
        Me.btn91.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn91.Image = CType(resources.GetObject("btn91.Image"), System.Drawing.Image)
        Me.btn91.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn91.Location = New System.Drawing.Point(200, 440)
        Me.btn91.Margin = New System.Windows.Forms.Padding(2)
        Me.btn91.Name = "btn91"
        Me.btn91.Size = New System.Drawing.Size(36, 36)
        Me.btn91.TabIndex = 286
        Me.btn91.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn91.UseVisualStyleBackColor = True
        '
        'btn92
        '
        Me.btn92.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn92.Image = CType(resources.GetObject("btn92.Image"), System.Drawing.Image)
        Me.btn92.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn92.Location = New System.Drawing.Point(165, 440)
        Me.btn92.Margin = New System.Windows.Forms.Padding(2)
        Me.btn92.Name = "btn92"
        Me.btn92.Size = New System.Drawing.Size(36, 36)
        Me.btn92.TabIndex = 287
        Me.btn92.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn92.UseVisualStyleBackColor = True
        '
        'btn93
        '
        Me.btn93.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn93.Image = CType(resources.GetObject("btn93.Image"), System.Drawing.Image)
        Me.btn93.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn93.Location = New System.Drawing.Point(130, 440)
        Me.btn93.Margin = New System.Windows.Forms.Padding(2)
        Me.btn93.Name = "btn93"
        Me.btn93.Size = New System.Drawing.Size(36, 36)
        Me.btn93.TabIndex = 288
        Me.btn93.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn93.UseVisualStyleBackColor = True
        '
        'btn95
        '
        Me.btn95.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn95.Image = CType(resources.GetObject("btn95.Image"), System.Drawing.Image)
        Me.btn95.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn95.Location = New System.Drawing.Point(60, 440)
        Me.btn95.Margin = New System.Windows.Forms.Padding(2)
        Me.btn95.Name = "btn95"
        Me.btn95.Size = New System.Drawing.Size(36, 36)
        Me.btn95.TabIndex = 290
        Me.btn95.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn95.UseVisualStyleBackColor = True
        '
        'btn94
        '
        Me.btn94.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn94.Image = CType(resources.GetObject("btn94.Image"), System.Drawing.Image)
        Me.btn94.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn94.Location = New System.Drawing.Point(95, 440)
        Me.btn94.Margin = New System.Windows.Forms.Padding(2)
        Me.btn94.Name = "btn94"
        Me.btn94.Size = New System.Drawing.Size(36, 36)
        Me.btn94.TabIndex = 289
        Me.btn94.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn94.UseVisualStyleBackColor = True
        '
        'btn80
        '
        Me.btn80.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn80.Image = CType(resources.GetObject("btn80.Image"), System.Drawing.Image)
        Me.btn80.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn80.Location = New System.Drawing.Point(305, 405)
        Me.btn80.Margin = New System.Windows.Forms.Padding(2)
        Me.btn80.Name = "btn80"
        Me.btn80.Size = New System.Drawing.Size(36, 36)
        Me.btn80.TabIndex = 275
        Me.btn80.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn80.UseVisualStyleBackColor = True
        '
        'btn81
        '
        Me.btn81.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn81.Image = CType(resources.GetObject("btn81.Image"), System.Drawing.Image)
        Me.btn81.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn81.Location = New System.Drawing.Point(270, 405)
        Me.btn81.Margin = New System.Windows.Forms.Padding(2)
        Me.btn81.Name = "btn81"
        Me.btn81.Size = New System.Drawing.Size(36, 36)
        Me.btn81.TabIndex = 276
        Me.btn81.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn81.UseVisualStyleBackColor = True
        '
        'btn82
        '
        Me.btn82.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn82.Image = CType(resources.GetObject("btn82.Image"), System.Drawing.Image)
        Me.btn82.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn82.Location = New System.Drawing.Point(235, 405)
        Me.btn82.Margin = New System.Windows.Forms.Padding(2)
        Me.btn82.Name = "btn82"
        Me.btn82.Size = New System.Drawing.Size(36, 36)
        Me.btn82.TabIndex = 277
        Me.btn82.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn82.UseVisualStyleBackColor = True
        '
        'btn83
        '
        Me.btn83.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn83.Image = CType(resources.GetObject("btn83.Image"), System.Drawing.Image)
        Me.btn83.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn83.Location = New System.Drawing.Point(200, 405)
        Me.btn83.Margin = New System.Windows.Forms.Padding(2)
        Me.btn83.Name = "btn83"
        Me.btn83.Size = New System.Drawing.Size(36, 36)
        Me.btn83.TabIndex = 278
        Me.btn83.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn83.UseVisualStyleBackColor = True
        '
        'btn84
        '
        Me.btn84.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn84.Image = CType(resources.GetObject("btn84.Image"), System.Drawing.Image)
        Me.btn84.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn84.Location = New System.Drawing.Point(165, 405)
        Me.btn84.Margin = New System.Windows.Forms.Padding(2)
        Me.btn84.Name = "btn84"
        Me.btn84.Size = New System.Drawing.Size(36, 36)
        Me.btn84.TabIndex = 279
        Me.btn84.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn84.UseVisualStyleBackColor = True
        '
        'btn85
        '
        Me.btn85.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn85.Image = CType(resources.GetObject("btn85.Image"), System.Drawing.Image)
        Me.btn85.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn85.Location = New System.Drawing.Point(130, 405)
        Me.btn85.Margin = New System.Windows.Forms.Padding(2)
        Me.btn85.Name = "btn85"
        Me.btn85.Size = New System.Drawing.Size(36, 36)
        Me.btn85.TabIndex = 280
        Me.btn85.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn85.UseVisualStyleBackColor = True
        '
        'btn87
        '
        Me.btn87.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn87.Image = CType(resources.GetObject("btn87.Image"), System.Drawing.Image)
        Me.btn87.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn87.Location = New System.Drawing.Point(60, 405)
        Me.btn87.Margin = New System.Windows.Forms.Padding(2)
        Me.btn87.Name = "btn87"
        Me.btn87.Size = New System.Drawing.Size(36, 36)
        Me.btn87.TabIndex = 282
        Me.btn87.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn87.UseVisualStyleBackColor = True
        '
        'btn86
        '
        Me.btn86.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn86.Image = CType(resources.GetObject("btn86.Image"), System.Drawing.Image)
        Me.btn86.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn86.Location = New System.Drawing.Point(95, 405)
        Me.btn86.Margin = New System.Windows.Forms.Padding(2)
        Me.btn86.Name = "btn86"
        Me.btn86.Size = New System.Drawing.Size(36, 36)
        Me.btn86.TabIndex = 281
        Me.btn86.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn86.UseVisualStyleBackColor = True
        '
        'btn64
        '
        Me.btn64.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn64.Image = CType(resources.GetObject("btn64.Image"), System.Drawing.Image)
        Me.btn64.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn64.Location = New System.Drawing.Point(305, 335)
        Me.btn64.Margin = New System.Windows.Forms.Padding(2)
        Me.btn64.Name = "btn64"
        Me.btn64.Size = New System.Drawing.Size(36, 36)
        Me.btn64.TabIndex = 259
        Me.btn64.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn64.UseVisualStyleBackColor = True
        '
        'btn65
        '
        Me.btn65.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn65.Image = CType(resources.GetObject("btn65.Image"), System.Drawing.Image)
        Me.btn65.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn65.Location = New System.Drawing.Point(270, 335)
        Me.btn65.Margin = New System.Windows.Forms.Padding(2)
        Me.btn65.Name = "btn65"
        Me.btn65.Size = New System.Drawing.Size(36, 36)
        Me.btn65.TabIndex = 260
        Me.btn65.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn65.UseVisualStyleBackColor = True
        '
        'btn66
        '
        Me.btn66.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn66.Image = CType(resources.GetObject("btn66.Image"), System.Drawing.Image)
        Me.btn66.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn66.Location = New System.Drawing.Point(235, 335)
        Me.btn66.Margin = New System.Windows.Forms.Padding(2)
        Me.btn66.Name = "btn66"
        Me.btn66.Size = New System.Drawing.Size(36, 36)
        Me.btn66.TabIndex = 261
        Me.btn66.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn66.UseVisualStyleBackColor = True
        '
        'btn67
        '
        Me.btn67.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn67.Image = CType(resources.GetObject("btn67.Image"), System.Drawing.Image)
        Me.btn67.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn67.Location = New System.Drawing.Point(200, 335)
        Me.btn67.Margin = New System.Windows.Forms.Padding(2)
        Me.btn67.Name = "btn67"
        Me.btn67.Size = New System.Drawing.Size(36, 36)
        Me.btn67.TabIndex = 262
        Me.btn67.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn67.UseVisualStyleBackColor = True
        '
        'btn68
        '
        Me.btn68.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn68.Image = CType(resources.GetObject("btn68.Image"), System.Drawing.Image)
        Me.btn68.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn68.Location = New System.Drawing.Point(165, 335)
        Me.btn68.Margin = New System.Windows.Forms.Padding(2)
        Me.btn68.Name = "btn68"
        Me.btn68.Size = New System.Drawing.Size(36, 36)
        Me.btn68.TabIndex = 263
        Me.btn68.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn68.UseVisualStyleBackColor = True
        '
        'btn69
        '
        Me.btn69.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn69.Image = CType(resources.GetObject("btn69.Image"), System.Drawing.Image)
        Me.btn69.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn69.Location = New System.Drawing.Point(130, 335)
        Me.btn69.Margin = New System.Windows.Forms.Padding(2)
        Me.btn69.Name = "btn69"
        Me.btn69.Size = New System.Drawing.Size(36, 36)
        Me.btn69.TabIndex = 264
        Me.btn69.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn69.UseVisualStyleBackColor = True
        '
        'btn71
        '
        Me.btn71.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn71.Image = CType(resources.GetObject("btn71.Image"), System.Drawing.Image)
        Me.btn71.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn71.Location = New System.Drawing.Point(60, 335)
        Me.btn71.Margin = New System.Windows.Forms.Padding(2)
        Me.btn71.Name = "btn71"
        Me.btn71.Size = New System.Drawing.Size(36, 36)
        Me.btn71.TabIndex = 266
        Me.btn71.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn71.UseVisualStyleBackColor = True
        '
        'btn70
        '
        Me.btn70.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn70.Image = CType(resources.GetObject("btn70.Image"), System.Drawing.Image)
        Me.btn70.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn70.Location = New System.Drawing.Point(95, 335)
        Me.btn70.Margin = New System.Windows.Forms.Padding(2)
        Me.btn70.Name = "btn70"
        Me.btn70.Size = New System.Drawing.Size(36, 36)
        Me.btn70.TabIndex = 265
        Me.btn70.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn70.UseVisualStyleBackColor = True
        '
        'btn48
        '
        Me.btn48.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn48.Image = CType(resources.GetObject("btn48.Image"), System.Drawing.Image)
        Me.btn48.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn48.Location = New System.Drawing.Point(305, 265)
        Me.btn48.Margin = New System.Windows.Forms.Padding(2)
        Me.btn48.Name = "btn48"
        Me.btn48.Size = New System.Drawing.Size(36, 36)
        Me.btn48.TabIndex = 243
        Me.btn48.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn48.UseVisualStyleBackColor = True
        '
        'btn49
        '
        Me.btn49.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn49.Image = CType(resources.GetObject("btn49.Image"), System.Drawing.Image)
        Me.btn49.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn49.Location = New System.Drawing.Point(270, 265)
        Me.btn49.Margin = New System.Windows.Forms.Padding(2)
        Me.btn49.Name = "btn49"
        Me.btn49.Size = New System.Drawing.Size(36, 36)
        Me.btn49.TabIndex = 244
        Me.btn49.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn49.UseVisualStyleBackColor = True
        '
        'btn50
        '
        Me.btn50.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn50.Image = CType(resources.GetObject("btn50.Image"), System.Drawing.Image)
        Me.btn50.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn50.Location = New System.Drawing.Point(235, 265)
        Me.btn50.Margin = New System.Windows.Forms.Padding(2)
        Me.btn50.Name = "btn50"
        Me.btn50.Size = New System.Drawing.Size(36, 36)
        Me.btn50.TabIndex = 245
        Me.btn50.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn50.UseVisualStyleBackColor = True
        '
        'btn51
        '
        Me.btn51.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn51.Image = CType(resources.GetObject("btn51.Image"), System.Drawing.Image)
        Me.btn51.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn51.Location = New System.Drawing.Point(200, 265)
        Me.btn51.Margin = New System.Windows.Forms.Padding(2)
        Me.btn51.Name = "btn51"
        Me.btn51.Size = New System.Drawing.Size(36, 36)
        Me.btn51.TabIndex = 246
        Me.btn51.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn51.UseVisualStyleBackColor = True
        '
        'btn52
        '
        Me.btn52.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn52.Image = CType(resources.GetObject("btn52.Image"), System.Drawing.Image)
        Me.btn52.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn52.Location = New System.Drawing.Point(165, 265)
        Me.btn52.Margin = New System.Windows.Forms.Padding(2)
        Me.btn52.Name = "btn52"
        Me.btn52.Size = New System.Drawing.Size(36, 36)
        Me.btn52.TabIndex = 247
        Me.btn52.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn52.UseVisualStyleBackColor = True
        '
        'btn53
        '
        Me.btn53.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn53.Image = CType(resources.GetObject("btn53.Image"), System.Drawing.Image)
        Me.btn53.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn53.Location = New System.Drawing.Point(130, 265)
        Me.btn53.Margin = New System.Windows.Forms.Padding(2)
        Me.btn53.Name = "btn53"
        Me.btn53.Size = New System.Drawing.Size(36, 36)
        Me.btn53.TabIndex = 248
        Me.btn53.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn53.UseVisualStyleBackColor = True
        '
        'btn55
        '
        Me.btn55.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn55.Image = CType(resources.GetObject("btn55.Image"), System.Drawing.Image)
        Me.btn55.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn55.Location = New System.Drawing.Point(60, 265)
        Me.btn55.Margin = New System.Windows.Forms.Padding(2)
        Me.btn55.Name = "btn55"
        Me.btn55.Size = New System.Drawing.Size(36, 36)
        Me.btn55.TabIndex = 250
        Me.btn55.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn55.UseVisualStyleBackColor = True
        '
        'btn54
        '
        Me.btn54.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn54.Image = CType(resources.GetObject("btn54.Image"), System.Drawing.Image)
        Me.btn54.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn54.Location = New System.Drawing.Point(95, 265)
        Me.btn54.Margin = New System.Windows.Forms.Padding(2)
        Me.btn54.Name = "btn54"
        Me.btn54.Size = New System.Drawing.Size(36, 36)
        Me.btn54.TabIndex = 249
        Me.btn54.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn54.UseVisualStyleBackColor = True
        '
        'btn72
        '
        Me.btn72.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn72.Image = CType(resources.GetObject("btn72.Image"), System.Drawing.Image)
        Me.btn72.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn72.Location = New System.Drawing.Point(305, 370)
        Me.btn72.Margin = New System.Windows.Forms.Padding(2)
        Me.btn72.Name = "btn72"
        Me.btn72.Size = New System.Drawing.Size(36, 36)
        Me.btn72.TabIndex = 267
        Me.btn72.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn72.UseVisualStyleBackColor = True
        '
        'btn73
        '
        Me.btn73.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn73.Image = CType(resources.GetObject("btn73.Image"), System.Drawing.Image)
        Me.btn73.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn73.Location = New System.Drawing.Point(270, 370)
        Me.btn73.Margin = New System.Windows.Forms.Padding(2)
        Me.btn73.Name = "btn73"
        Me.btn73.Size = New System.Drawing.Size(36, 36)
        Me.btn73.TabIndex = 268
        Me.btn73.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn73.UseVisualStyleBackColor = True
        '
        'btn74
        '
        Me.btn74.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn74.Image = CType(resources.GetObject("btn74.Image"), System.Drawing.Image)
        Me.btn74.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn74.Location = New System.Drawing.Point(235, 370)
        Me.btn74.Margin = New System.Windows.Forms.Padding(2)
        Me.btn74.Name = "btn74"
        Me.btn74.Size = New System.Drawing.Size(36, 36)
        Me.btn74.TabIndex = 269
        Me.btn74.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn74.UseVisualStyleBackColor = True
        '
        'btn75
        '
        Me.btn75.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn75.Image = CType(resources.GetObject("btn75.Image"), System.Drawing.Image)
        Me.btn75.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn75.Location = New System.Drawing.Point(200, 370)
        Me.btn75.Margin = New System.Windows.Forms.Padding(2)
        Me.btn75.Name = "btn75"
        Me.btn75.Size = New System.Drawing.Size(36, 36)
        Me.btn75.TabIndex = 270
        Me.btn75.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn75.UseVisualStyleBackColor = True
        '
        'btn76
        '
        Me.btn76.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn76.Image = CType(resources.GetObject("btn76.Image"), System.Drawing.Image)
        Me.btn76.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn76.Location = New System.Drawing.Point(165, 370)
        Me.btn76.Margin = New System.Windows.Forms.Padding(2)
        Me.btn76.Name = "btn76"
        Me.btn76.Size = New System.Drawing.Size(36, 36)
        Me.btn76.TabIndex = 271
        Me.btn76.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn76.UseVisualStyleBackColor = True
        '
        'btn77
        '
        Me.btn77.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn77.Image = CType(resources.GetObject("btn77.Image"), System.Drawing.Image)
        Me.btn77.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn77.Location = New System.Drawing.Point(130, 370)
        Me.btn77.Margin = New System.Windows.Forms.Padding(2)
        Me.btn77.Name = "btn77"
        Me.btn77.Size = New System.Drawing.Size(36, 36)
        Me.btn77.TabIndex = 272
        Me.btn77.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn77.UseVisualStyleBackColor = True
        '
        'btn79
        '
        Me.btn79.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn79.Image = CType(resources.GetObject("btn79.Image"), System.Drawing.Image)
        Me.btn79.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn79.Location = New System.Drawing.Point(60, 370)
        Me.btn79.Margin = New System.Windows.Forms.Padding(2)
        Me.btn79.Name = "btn79"
        Me.btn79.Size = New System.Drawing.Size(36, 36)
        Me.btn79.TabIndex = 274
        Me.btn79.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn79.UseVisualStyleBackColor = True
        '
        'btn78
        '
        Me.btn78.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn78.Image = CType(resources.GetObject("btn78.Image"), System.Drawing.Image)
        Me.btn78.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn78.Location = New System.Drawing.Point(95, 370)
        Me.btn78.Margin = New System.Windows.Forms.Padding(2)
        Me.btn78.Name = "btn78"
        Me.btn78.Size = New System.Drawing.Size(36, 36)
        Me.btn78.TabIndex = 273
        Me.btn78.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn78.UseVisualStyleBackColor = True
        '
        'btn56
        '
        Me.btn56.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn56.Image = CType(resources.GetObject("btn56.Image"), System.Drawing.Image)
        Me.btn56.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn56.Location = New System.Drawing.Point(305, 300)
        Me.btn56.Margin = New System.Windows.Forms.Padding(2)
        Me.btn56.Name = "btn56"
        Me.btn56.Size = New System.Drawing.Size(36, 36)
        Me.btn56.TabIndex = 251
        Me.btn56.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn56.UseVisualStyleBackColor = True
        '
        'btn57
        '
        Me.btn57.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn57.Image = CType(resources.GetObject("btn57.Image"), System.Drawing.Image)
        Me.btn57.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn57.Location = New System.Drawing.Point(270, 300)
        Me.btn57.Margin = New System.Windows.Forms.Padding(2)
        Me.btn57.Name = "btn57"
        Me.btn57.Size = New System.Drawing.Size(36, 36)
        Me.btn57.TabIndex = 252
        Me.btn57.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn57.UseVisualStyleBackColor = True
        '
        'btn58
        '
        Me.btn58.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn58.Image = CType(resources.GetObject("btn58.Image"), System.Drawing.Image)
        Me.btn58.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn58.Location = New System.Drawing.Point(235, 300)
        Me.btn58.Margin = New System.Windows.Forms.Padding(2)
        Me.btn58.Name = "btn58"
        Me.btn58.Size = New System.Drawing.Size(36, 36)
        Me.btn58.TabIndex = 253
        Me.btn58.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn58.UseVisualStyleBackColor = True
        '
        'btn59
        '
        Me.btn59.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn59.Image = CType(resources.GetObject("btn59.Image"), System.Drawing.Image)
        Me.btn59.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn59.Location = New System.Drawing.Point(200, 300)
        Me.btn59.Margin = New System.Windows.Forms.Padding(2)
        Me.btn59.Name = "btn59"
        Me.btn59.Size = New System.Drawing.Size(36, 36)
        Me.btn59.TabIndex = 254
        Me.btn59.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn59.UseVisualStyleBackColor = True
        '
        'btn60
        '
        Me.btn60.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn60.Image = CType(resources.GetObject("btn60.Image"), System.Drawing.Image)
        Me.btn60.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn60.Location = New System.Drawing.Point(165, 300)
        Me.btn60.Margin = New System.Windows.Forms.Padding(2)
        Me.btn60.Name = "btn60"
        Me.btn60.Size = New System.Drawing.Size(36, 36)
        Me.btn60.TabIndex = 255
        Me.btn60.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn60.UseVisualStyleBackColor = True
        '
        'btn61
        '
        Me.btn61.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn61.Image = CType(resources.GetObject("btn61.Image"), System.Drawing.Image)
        Me.btn61.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn61.Location = New System.Drawing.Point(130, 300)
        Me.btn61.Margin = New System.Windows.Forms.Padding(2)
        Me.btn61.Name = "btn61"
        Me.btn61.Size = New System.Drawing.Size(36, 36)
        Me.btn61.TabIndex = 256
        Me.btn61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn61.UseVisualStyleBackColor = True
        '
        'btn63
        '
        Me.btn63.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn63.Image = CType(resources.GetObject("btn63.Image"), System.Drawing.Image)
        Me.btn63.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn63.Location = New System.Drawing.Point(60, 300)
        Me.btn63.Margin = New System.Windows.Forms.Padding(2)
        Me.btn63.Name = "btn63"
        Me.btn63.Size = New System.Drawing.Size(36, 36)
        Me.btn63.TabIndex = 258
        Me.btn63.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn63.UseVisualStyleBackColor = True
        '
        'btn62
        '
        Me.btn62.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn62.Image = CType(resources.GetObject("btn62.Image"), System.Drawing.Image)
        Me.btn62.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn62.Location = New System.Drawing.Point(95, 300)
        Me.btn62.Margin = New System.Windows.Forms.Padding(2)
        Me.btn62.Name = "btn62"
        Me.btn62.Size = New System.Drawing.Size(36, 36)
        Me.btn62.TabIndex = 257
        Me.btn62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn62.UseVisualStyleBackColor = True
        '
        'btn40
        '
        Me.btn40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn40.Image = CType(resources.GetObject("btn40.Image"), System.Drawing.Image)
        Me.btn40.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn40.Location = New System.Drawing.Point(305, 230)
        Me.btn40.Margin = New System.Windows.Forms.Padding(2)
        Me.btn40.Name = "btn40"
        Me.btn40.Size = New System.Drawing.Size(36, 36)
        Me.btn40.TabIndex = 235
        Me.btn40.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn40.UseVisualStyleBackColor = True
        '
        'btn41
        '
        Me.btn41.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn41.Image = CType(resources.GetObject("btn41.Image"), System.Drawing.Image)
        Me.btn41.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn41.Location = New System.Drawing.Point(270, 230)
        Me.btn41.Margin = New System.Windows.Forms.Padding(2)
        Me.btn41.Name = "btn41"
        Me.btn41.Size = New System.Drawing.Size(36, 36)
        Me.btn41.TabIndex = 236
        Me.btn41.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn41.UseVisualStyleBackColor = True
        '
        'btn42
        '
        Me.btn42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn42.Image = CType(resources.GetObject("btn42.Image"), System.Drawing.Image)
        Me.btn42.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn42.Location = New System.Drawing.Point(235, 230)
        Me.btn42.Margin = New System.Windows.Forms.Padding(2)
        Me.btn42.Name = "btn42"
        Me.btn42.Size = New System.Drawing.Size(36, 36)
        Me.btn42.TabIndex = 237
        Me.btn42.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn42.UseVisualStyleBackColor = True
        '
        'btn43
        '
        Me.btn43.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn43.Image = CType(resources.GetObject("btn43.Image"), System.Drawing.Image)
        Me.btn43.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn43.Location = New System.Drawing.Point(200, 230)
        Me.btn43.Margin = New System.Windows.Forms.Padding(2)
        Me.btn43.Name = "btn43"
        Me.btn43.Size = New System.Drawing.Size(36, 36)
        Me.btn43.TabIndex = 238
        Me.btn43.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn43.UseVisualStyleBackColor = True
        '
        'btn44
        '
        Me.btn44.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn44.Image = CType(resources.GetObject("btn44.Image"), System.Drawing.Image)
        Me.btn44.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn44.Location = New System.Drawing.Point(165, 230)
        Me.btn44.Margin = New System.Windows.Forms.Padding(2)
        Me.btn44.Name = "btn44"
        Me.btn44.Size = New System.Drawing.Size(36, 36)
        Me.btn44.TabIndex = 239
        Me.btn44.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn44.UseVisualStyleBackColor = True
        '
        'btn45
        '
        Me.btn45.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn45.Image = CType(resources.GetObject("btn45.Image"), System.Drawing.Image)
        Me.btn45.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn45.Location = New System.Drawing.Point(130, 230)
        Me.btn45.Margin = New System.Windows.Forms.Padding(2)
        Me.btn45.Name = "btn45"
        Me.btn45.Size = New System.Drawing.Size(36, 36)
        Me.btn45.TabIndex = 240
        Me.btn45.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn45.UseVisualStyleBackColor = True
        '
        'btn47
        '
        Me.btn47.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn47.Image = CType(resources.GetObject("btn47.Image"), System.Drawing.Image)
        Me.btn47.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn47.Location = New System.Drawing.Point(60, 230)
        Me.btn47.Margin = New System.Windows.Forms.Padding(2)
        Me.btn47.Name = "btn47"
        Me.btn47.Size = New System.Drawing.Size(36, 36)
        Me.btn47.TabIndex = 242
        Me.btn47.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn47.UseVisualStyleBackColor = True
        '
        'btn46
        '
        Me.btn46.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn46.Image = CType(resources.GetObject("btn46.Image"), System.Drawing.Image)
        Me.btn46.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn46.Location = New System.Drawing.Point(95, 230)
        Me.btn46.Margin = New System.Windows.Forms.Padding(2)
        Me.btn46.Name = "btn46"
        Me.btn46.Size = New System.Drawing.Size(36, 36)
        Me.btn46.TabIndex = 241
        Me.btn46.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn46.UseVisualStyleBackColor = True
        '
        'btn32
        '
        Me.btn32.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn32.Image = CType(resources.GetObject("btn32.Image"), System.Drawing.Image)
        Me.btn32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn32.Location = New System.Drawing.Point(305, 195)
        Me.btn32.Margin = New System.Windows.Forms.Padding(2)
        Me.btn32.Name = "btn32"
        Me.btn32.Size = New System.Drawing.Size(36, 36)
        Me.btn32.TabIndex = 227
        Me.btn32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn32.UseVisualStyleBackColor = True
        '
        'btn33
        '
        Me.btn33.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn33.Image = CType(resources.GetObject("btn33.Image"), System.Drawing.Image)
        Me.btn33.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn33.Location = New System.Drawing.Point(270, 195)
        Me.btn33.Margin = New System.Windows.Forms.Padding(2)
        Me.btn33.Name = "btn33"
        Me.btn33.Size = New System.Drawing.Size(36, 36)
        Me.btn33.TabIndex = 228
        Me.btn33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn33.UseVisualStyleBackColor = True
        '
        'btn34
        '
        Me.btn34.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn34.Image = CType(resources.GetObject("btn34.Image"), System.Drawing.Image)
        Me.btn34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn34.Location = New System.Drawing.Point(235, 195)
        Me.btn34.Margin = New System.Windows.Forms.Padding(2)
        Me.btn34.Name = "btn34"
        Me.btn34.Size = New System.Drawing.Size(36, 36)
        Me.btn34.TabIndex = 229
        Me.btn34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn34.UseVisualStyleBackColor = True
        '
        'btn35
        '
        Me.btn35.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn35.Image = CType(resources.GetObject("btn35.Image"), System.Drawing.Image)
        Me.btn35.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn35.Location = New System.Drawing.Point(200, 195)
        Me.btn35.Margin = New System.Windows.Forms.Padding(2)
        Me.btn35.Name = "btn35"
        Me.btn35.Size = New System.Drawing.Size(36, 36)
        Me.btn35.TabIndex = 230
        Me.btn35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn35.UseVisualStyleBackColor = True
        '
        'btn36
        '
        Me.btn36.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn36.Image = CType(resources.GetObject("btn36.Image"), System.Drawing.Image)
        Me.btn36.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn36.Location = New System.Drawing.Point(165, 195)
        Me.btn36.Margin = New System.Windows.Forms.Padding(2)
        Me.btn36.Name = "btn36"
        Me.btn36.Size = New System.Drawing.Size(36, 36)
        Me.btn36.TabIndex = 231
        Me.btn36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn36.UseVisualStyleBackColor = True
        '
        'btn37
        '
        Me.btn37.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn37.Image = CType(resources.GetObject("btn37.Image"), System.Drawing.Image)
        Me.btn37.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn37.Location = New System.Drawing.Point(130, 195)
        Me.btn37.Margin = New System.Windows.Forms.Padding(2)
        Me.btn37.Name = "btn37"
        Me.btn37.Size = New System.Drawing.Size(36, 36)
        Me.btn37.TabIndex = 232
        Me.btn37.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn37.UseVisualStyleBackColor = True
        '
        'btn39
        '
        Me.btn39.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn39.Image = CType(resources.GetObject("btn39.Image"), System.Drawing.Image)
        Me.btn39.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn39.Location = New System.Drawing.Point(60, 195)
        Me.btn39.Margin = New System.Windows.Forms.Padding(2)
        Me.btn39.Name = "btn39"
        Me.btn39.Size = New System.Drawing.Size(36, 36)
        Me.btn39.TabIndex = 234
        Me.btn39.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn39.UseVisualStyleBackColor = True
        '
        'btn38
        '
        Me.btn38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn38.Image = CType(resources.GetObject("btn38.Image"), System.Drawing.Image)
        Me.btn38.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn38.Location = New System.Drawing.Point(95, 195)
        Me.btn38.Margin = New System.Windows.Forms.Padding(2)
        Me.btn38.Name = "btn38"
        Me.btn38.Size = New System.Drawing.Size(36, 36)
        Me.btn38.TabIndex = 233
        Me.btn38.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn38.UseVisualStyleBackColor = True
        '
        'btn120
        '
        Me.btn120.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn120.Image = CType(resources.GetObject("btn120.Image"), System.Drawing.Image)
        Me.btn120.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn120.Location = New System.Drawing.Point(305, 580)
        Me.btn120.Margin = New System.Windows.Forms.Padding(2)
        Me.btn120.Name = "btn120"
        Me.btn120.Size = New System.Drawing.Size(36, 36)
        Me.btn120.TabIndex = 315
        Me.btn120.Text = "120"
        Me.btn120.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn120.UseVisualStyleBackColor = True
        '
        'btn121
        '
        Me.btn121.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn121.Image = CType(resources.GetObject("btn121.Image"), System.Drawing.Image)
        Me.btn121.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn121.Location = New System.Drawing.Point(270, 580)
        Me.btn121.Margin = New System.Windows.Forms.Padding(2)
        Me.btn121.Name = "btn121"
        Me.btn121.Size = New System.Drawing.Size(36, 36)
        Me.btn121.TabIndex = 316
        Me.btn121.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn121.UseVisualStyleBackColor = True
        '
        'btn122
        '
        Me.btn122.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn122.Image = CType(resources.GetObject("btn122.Image"), System.Drawing.Image)
        Me.btn122.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn122.Location = New System.Drawing.Point(235, 580)
        Me.btn122.Margin = New System.Windows.Forms.Padding(2)
        Me.btn122.Name = "btn122"
        Me.btn122.Size = New System.Drawing.Size(36, 36)
        Me.btn122.TabIndex = 317
        Me.btn122.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn122.UseVisualStyleBackColor = True
        '
        'btn123
        '
        Me.btn123.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn123.Image = CType(resources.GetObject("btn123.Image"), System.Drawing.Image)
        Me.btn123.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn123.Location = New System.Drawing.Point(200, 580)
        Me.btn123.Margin = New System.Windows.Forms.Padding(2)
        Me.btn123.Name = "btn123"
        Me.btn123.Size = New System.Drawing.Size(36, 36)
        Me.btn123.TabIndex = 318
        Me.btn123.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn123.UseVisualStyleBackColor = True
        '
        'btn124
        '
        Me.btn124.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn124.Image = CType(resources.GetObject("btn124.Image"), System.Drawing.Image)
        Me.btn124.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn124.Location = New System.Drawing.Point(165, 580)
        Me.btn124.Margin = New System.Windows.Forms.Padding(2)
        Me.btn124.Name = "btn124"
        Me.btn124.Size = New System.Drawing.Size(36, 36)
        Me.btn124.TabIndex = 319
        Me.btn124.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn124.UseVisualStyleBackColor = True
        '
        'btn125
        '
        Me.btn125.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn125.Image = CType(resources.GetObject("btn125.Image"), System.Drawing.Image)
        Me.btn125.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn125.Location = New System.Drawing.Point(130, 580)
        Me.btn125.Margin = New System.Windows.Forms.Padding(2)
        Me.btn125.Name = "btn125"
        Me.btn125.Size = New System.Drawing.Size(36, 36)
        Me.btn125.TabIndex = 320
        Me.btn125.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn125.UseVisualStyleBackColor = True
        '
        'btn127
        '
        Me.btn127.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn127.Image = CType(resources.GetObject("btn127.Image"), System.Drawing.Image)
        Me.btn127.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn127.Location = New System.Drawing.Point(60, 580)
        Me.btn127.Margin = New System.Windows.Forms.Padding(2)
        Me.btn127.Name = "btn127"
        Me.btn127.Size = New System.Drawing.Size(36, 36)
        Me.btn127.TabIndex = 322
        Me.btn127.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn127.UseVisualStyleBackColor = True
        '
        'btn126
        '
        Me.btn126.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn126.Image = CType(resources.GetObject("btn126.Image"), System.Drawing.Image)
        Me.btn126.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn126.Location = New System.Drawing.Point(95, 580)
        Me.btn126.Margin = New System.Windows.Forms.Padding(2)
        Me.btn126.Name = "btn126"
        Me.btn126.Size = New System.Drawing.Size(36, 36)
        Me.btn126.TabIndex = 321
        Me.btn126.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn126.UseVisualStyleBackColor = True
        '
        'btn112
        '
        Me.btn112.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn112.Image = CType(resources.GetObject("btn112.Image"), System.Drawing.Image)
        Me.btn112.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn112.Location = New System.Drawing.Point(305, 545)
        Me.btn112.Margin = New System.Windows.Forms.Padding(2)
        Me.btn112.Name = "btn112"
        Me.btn112.Size = New System.Drawing.Size(36, 36)
        Me.btn112.TabIndex = 307
        Me.btn112.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn112.UseVisualStyleBackColor = True
        '
        'btn113
        '
        Me.btn113.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn113.Image = CType(resources.GetObject("btn113.Image"), System.Drawing.Image)
        Me.btn113.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn113.Location = New System.Drawing.Point(270, 545)
        Me.btn113.Margin = New System.Windows.Forms.Padding(2)
        Me.btn113.Name = "btn113"
        Me.btn113.Size = New System.Drawing.Size(36, 36)
        Me.btn113.TabIndex = 308
        Me.btn113.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn113.UseVisualStyleBackColor = True
        '
        'btn114
        '
        Me.btn114.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn114.Image = CType(resources.GetObject("btn114.Image"), System.Drawing.Image)
        Me.btn114.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn114.Location = New System.Drawing.Point(235, 545)
        Me.btn114.Margin = New System.Windows.Forms.Padding(2)
        Me.btn114.Name = "btn114"
        Me.btn114.Size = New System.Drawing.Size(36, 36)
        Me.btn114.TabIndex = 309
        Me.btn114.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn114.UseVisualStyleBackColor = True
        '
        'btn115
        '
        Me.btn115.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn115.Image = CType(resources.GetObject("btn115.Image"), System.Drawing.Image)
        Me.btn115.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn115.Location = New System.Drawing.Point(200, 545)
        Me.btn115.Margin = New System.Windows.Forms.Padding(2)
        Me.btn115.Name = "btn115"
        Me.btn115.Size = New System.Drawing.Size(36, 36)
        Me.btn115.TabIndex = 310
        Me.btn115.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn115.UseVisualStyleBackColor = True
        '
        'btn116
        '
        Me.btn116.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn116.Image = CType(resources.GetObject("btn116.Image"), System.Drawing.Image)
        Me.btn116.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn116.Location = New System.Drawing.Point(165, 545)
        Me.btn116.Margin = New System.Windows.Forms.Padding(2)
        Me.btn116.Name = "btn116"
        Me.btn116.Size = New System.Drawing.Size(36, 36)
        Me.btn116.TabIndex = 311
        Me.btn116.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn116.UseVisualStyleBackColor = True
        '
        'btn117
        '
        Me.btn117.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn117.Image = CType(resources.GetObject("btn117.Image"), System.Drawing.Image)
        Me.btn117.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn117.Location = New System.Drawing.Point(130, 545)
        Me.btn117.Margin = New System.Windows.Forms.Padding(2)
        Me.btn117.Name = "btn117"
        Me.btn117.Size = New System.Drawing.Size(36, 36)
        Me.btn117.TabIndex = 312
        Me.btn117.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn117.UseVisualStyleBackColor = True
        '
        'btn119
        '
        Me.btn119.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn119.Image = CType(resources.GetObject("btn119.Image"), System.Drawing.Image)
        Me.btn119.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn119.Location = New System.Drawing.Point(60, 545)
        Me.btn119.Margin = New System.Windows.Forms.Padding(2)
        Me.btn119.Name = "btn119"
        Me.btn119.Size = New System.Drawing.Size(36, 36)
        Me.btn119.TabIndex = 314
        Me.btn119.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn119.UseVisualStyleBackColor = True
        '
        'btn118
        '
        Me.btn118.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn118.Image = CType(resources.GetObject("btn118.Image"), System.Drawing.Image)
        Me.btn118.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn118.Location = New System.Drawing.Point(95, 545)
        Me.btn118.Margin = New System.Windows.Forms.Padding(2)
        Me.btn118.Name = "btn118"
        Me.btn118.Size = New System.Drawing.Size(36, 36)
        Me.btn118.TabIndex = 313
        Me.btn118.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn118.UseVisualStyleBackColor = True
        '
        'btn104
        '
        Me.btn104.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn104.Image = CType(resources.GetObject("btn104.Image"), System.Drawing.Image)
        Me.btn104.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn104.Location = New System.Drawing.Point(305, 510)
        Me.btn104.Margin = New System.Windows.Forms.Padding(2)
        Me.btn104.Name = "btn104"
        Me.btn104.Size = New System.Drawing.Size(36, 36)
        Me.btn104.TabIndex = 299
        Me.btn104.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn104.UseVisualStyleBackColor = True
        '
        'btn105
        '
        Me.btn105.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn105.Image = CType(resources.GetObject("btn105.Image"), System.Drawing.Image)
        Me.btn105.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn105.Location = New System.Drawing.Point(270, 510)
        Me.btn105.Margin = New System.Windows.Forms.Padding(2)
        Me.btn105.Name = "btn105"
        Me.btn105.Size = New System.Drawing.Size(36, 36)
        Me.btn105.TabIndex = 300
        Me.btn105.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn105.UseVisualStyleBackColor = True
        '
        'btn106
        '
        Me.btn106.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn106.Image = CType(resources.GetObject("btn106.Image"), System.Drawing.Image)
        Me.btn106.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn106.Location = New System.Drawing.Point(235, 510)
        Me.btn106.Margin = New System.Windows.Forms.Padding(2)
        Me.btn106.Name = "btn106"
        Me.btn106.Size = New System.Drawing.Size(36, 36)
        Me.btn106.TabIndex = 301
        Me.btn106.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn106.UseVisualStyleBackColor = True
        '
        'btn107
        '
        Me.btn107.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn107.Image = CType(resources.GetObject("btn107.Image"), System.Drawing.Image)
        Me.btn107.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn107.Location = New System.Drawing.Point(200, 510)
        Me.btn107.Margin = New System.Windows.Forms.Padding(2)
        Me.btn107.Name = "btn107"
        Me.btn107.Size = New System.Drawing.Size(36, 36)
        Me.btn107.TabIndex = 302
        Me.btn107.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn107.UseVisualStyleBackColor = True
        '
        'btn108
        '
        Me.btn108.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn108.Image = CType(resources.GetObject("btn108.Image"), System.Drawing.Image)
        Me.btn108.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn108.Location = New System.Drawing.Point(165, 510)
        Me.btn108.Margin = New System.Windows.Forms.Padding(2)
        Me.btn108.Name = "btn108"
        Me.btn108.Size = New System.Drawing.Size(36, 36)
        Me.btn108.TabIndex = 303
        Me.btn108.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn108.UseVisualStyleBackColor = True
        '
        'btn109
        '
        Me.btn109.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn109.Image = CType(resources.GetObject("btn109.Image"), System.Drawing.Image)
        Me.btn109.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn109.Location = New System.Drawing.Point(130, 510)
        Me.btn109.Margin = New System.Windows.Forms.Padding(2)
        Me.btn109.Name = "btn109"
        Me.btn109.Size = New System.Drawing.Size(36, 36)
        Me.btn109.TabIndex = 304
        Me.btn109.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn109.UseVisualStyleBackColor = True
        '
        'btn111
        '
        Me.btn111.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn111.Image = CType(resources.GetObject("btn111.Image"), System.Drawing.Image)
        Me.btn111.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn111.Location = New System.Drawing.Point(60, 510)
        Me.btn111.Margin = New System.Windows.Forms.Padding(2)
        Me.btn111.Name = "btn111"
        Me.btn111.Size = New System.Drawing.Size(36, 36)
        Me.btn111.TabIndex = 306
        Me.btn111.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn111.UseVisualStyleBackColor = True
        '
        'btn110
        '
        Me.btn110.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn110.Image = CType(resources.GetObject("btn110.Image"), System.Drawing.Image)
        Me.btn110.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn110.Location = New System.Drawing.Point(95, 510)
        Me.btn110.Margin = New System.Windows.Forms.Padding(2)
        Me.btn110.Name = "btn110"
        Me.btn110.Size = New System.Drawing.Size(36, 36)
        Me.btn110.TabIndex = 305
        Me.btn110.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn110.UseVisualStyleBackColor = True
        '
        'btn96
        '
        Me.btn96.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn96.Image = CType(resources.GetObject("btn96.Image"), System.Drawing.Image)
        Me.btn96.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn96.Location = New System.Drawing.Point(305, 475)
        Me.btn96.Margin = New System.Windows.Forms.Padding(2)
        Me.btn96.Name = "btn96"
        Me.btn96.Size = New System.Drawing.Size(36, 36)
        Me.btn96.TabIndex = 291
        Me.btn96.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn96.UseVisualStyleBackColor = True
        '
        'btn97
        '
        Me.btn97.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn97.Image = CType(resources.GetObject("btn97.Image"), System.Drawing.Image)
        Me.btn97.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn97.Location = New System.Drawing.Point(270, 475)
        Me.btn97.Margin = New System.Windows.Forms.Padding(2)
        Me.btn97.Name = "btn97"
        Me.btn97.Size = New System.Drawing.Size(36, 36)
        Me.btn97.TabIndex = 292
        Me.btn97.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn97.UseVisualStyleBackColor = True
        '
        'btn98
        '
        Me.btn98.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn98.Image = CType(resources.GetObject("btn98.Image"), System.Drawing.Image)
        Me.btn98.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn98.Location = New System.Drawing.Point(235, 475)
        Me.btn98.Margin = New System.Windows.Forms.Padding(2)
        Me.btn98.Name = "btn98"
        Me.btn98.Size = New System.Drawing.Size(36, 36)
        Me.btn98.TabIndex = 293
        Me.btn98.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn98.UseVisualStyleBackColor = True
        '
        'btn99
        '
        Me.btn99.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn99.Image = CType(resources.GetObject("btn99.Image"), System.Drawing.Image)
        Me.btn99.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn99.Location = New System.Drawing.Point(200, 475)
        Me.btn99.Margin = New System.Windows.Forms.Padding(2)
        Me.btn99.Name = "btn99"
        Me.btn99.Size = New System.Drawing.Size(36, 36)
        Me.btn99.TabIndex = 294
        Me.btn99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn99.UseVisualStyleBackColor = True
        '
        'btn100
        '
        Me.btn100.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn100.Image = CType(resources.GetObject("btn100.Image"), System.Drawing.Image)
        Me.btn100.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn100.Location = New System.Drawing.Point(165, 475)
        Me.btn100.Margin = New System.Windows.Forms.Padding(2)
        Me.btn100.Name = "btn100"
        Me.btn100.Size = New System.Drawing.Size(36, 36)
        Me.btn100.TabIndex = 295
        Me.btn100.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn100.UseVisualStyleBackColor = True
        '
        'btn101
        '
        Me.btn101.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn101.Image = CType(resources.GetObject("btn101.Image"), System.Drawing.Image)
        Me.btn101.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn101.Location = New System.Drawing.Point(130, 475)
        Me.btn101.Margin = New System.Windows.Forms.Padding(2)
        Me.btn101.Name = "btn101"
        Me.btn101.Size = New System.Drawing.Size(36, 36)
        Me.btn101.TabIndex = 296
        Me.btn101.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn101.UseVisualStyleBackColor = True
        '
        'btn103
        '
        Me.btn103.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn103.Image = CType(resources.GetObject("btn103.Image"), System.Drawing.Image)
        Me.btn103.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn103.Location = New System.Drawing.Point(60, 475)
        Me.btn103.Margin = New System.Windows.Forms.Padding(2)
        Me.btn103.Name = "btn103"
        Me.btn103.Size = New System.Drawing.Size(36, 36)
        Me.btn103.TabIndex = 298
        Me.btn103.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn103.UseVisualStyleBackColor = True
        '
        'btn102
        '
        Me.btn102.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn102.Image = CType(resources.GetObject("btn102.Image"), System.Drawing.Image)
        Me.btn102.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn102.Location = New System.Drawing.Point(95, 475)
        Me.btn102.Margin = New System.Windows.Forms.Padding(2)
        Me.btn102.Name = "btn102"
        Me.btn102.Size = New System.Drawing.Size(36, 36)
        Me.btn102.TabIndex = 297
        Me.btn102.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn102.UseVisualStyleBackColor = True
        '
        'btn24
        '
        Me.btn24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn24.Image = CType(resources.GetObject("btn24.Image"), System.Drawing.Image)
        Me.btn24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn24.Location = New System.Drawing.Point(305, 160)
        Me.btn24.Margin = New System.Windows.Forms.Padding(2)
        Me.btn24.Name = "btn24"
        Me.btn24.Size = New System.Drawing.Size(36, 36)
        Me.btn24.TabIndex = 219
        Me.btn24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn24.UseVisualStyleBackColor = True
        '
        'btn25
        '
        Me.btn25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn25.Image = CType(resources.GetObject("btn25.Image"), System.Drawing.Image)
        Me.btn25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn25.Location = New System.Drawing.Point(270, 160)
        Me.btn25.Margin = New System.Windows.Forms.Padding(2)
        Me.btn25.Name = "btn25"
        Me.btn25.Size = New System.Drawing.Size(36, 36)
        Me.btn25.TabIndex = 220
        Me.btn25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn25.UseVisualStyleBackColor = True
        '
        'btn26
        '
        Me.btn26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn26.Image = CType(resources.GetObject("btn26.Image"), System.Drawing.Image)
        Me.btn26.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn26.Location = New System.Drawing.Point(235, 160)
        Me.btn26.Margin = New System.Windows.Forms.Padding(2)
        Me.btn26.Name = "btn26"
        Me.btn26.Size = New System.Drawing.Size(36, 36)
        Me.btn26.TabIndex = 221
        Me.btn26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn26.UseVisualStyleBackColor = True
        '
        'btn27
        '
        Me.btn27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn27.Image = CType(resources.GetObject("btn27.Image"), System.Drawing.Image)
        Me.btn27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn27.Location = New System.Drawing.Point(200, 160)
        Me.btn27.Margin = New System.Windows.Forms.Padding(2)
        Me.btn27.Name = "btn27"
        Me.btn27.Size = New System.Drawing.Size(36, 36)
        Me.btn27.TabIndex = 222
        Me.btn27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn27.UseVisualStyleBackColor = True
        '
        'btn28
        '
        Me.btn28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn28.Image = CType(resources.GetObject("btn28.Image"), System.Drawing.Image)
        Me.btn28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn28.Location = New System.Drawing.Point(165, 160)
        Me.btn28.Margin = New System.Windows.Forms.Padding(2)
        Me.btn28.Name = "btn28"
        Me.btn28.Size = New System.Drawing.Size(36, 36)
        Me.btn28.TabIndex = 223
        Me.btn28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn28.UseVisualStyleBackColor = True
        '
        'btn29
        '
        Me.btn29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn29.Image = CType(resources.GetObject("btn29.Image"), System.Drawing.Image)
        Me.btn29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn29.Location = New System.Drawing.Point(130, 160)
        Me.btn29.Margin = New System.Windows.Forms.Padding(2)
        Me.btn29.Name = "btn29"
        Me.btn29.Size = New System.Drawing.Size(36, 36)
        Me.btn29.TabIndex = 224
        Me.btn29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn29.UseVisualStyleBackColor = True
        '
        'btn31
        '
        Me.btn31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn31.Image = CType(resources.GetObject("btn31.Image"), System.Drawing.Image)
        Me.btn31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn31.Location = New System.Drawing.Point(60, 160)
        Me.btn31.Margin = New System.Windows.Forms.Padding(2)
        Me.btn31.Name = "btn31"
        Me.btn31.Size = New System.Drawing.Size(36, 36)
        Me.btn31.TabIndex = 226
        Me.btn31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn31.UseVisualStyleBackColor = True
        '
        'btn30
        '
        Me.btn30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn30.Image = CType(resources.GetObject("btn30.Image"), System.Drawing.Image)
        Me.btn30.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn30.Location = New System.Drawing.Point(95, 160)
        Me.btn30.Margin = New System.Windows.Forms.Padding(2)
        Me.btn30.Name = "btn30"
        Me.btn30.Size = New System.Drawing.Size(36, 36)
        Me.btn30.TabIndex = 225
        Me.btn30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn30.UseVisualStyleBackColor = True
        '
        'btn16
        '
        Me.btn16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn16.Image = CType(resources.GetObject("btn16.Image"), System.Drawing.Image)
        Me.btn16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn16.Location = New System.Drawing.Point(305, 125)
        Me.btn16.Margin = New System.Windows.Forms.Padding(2)
        Me.btn16.Name = "btn16"
        Me.btn16.Size = New System.Drawing.Size(36, 36)
        Me.btn16.TabIndex = 211
        Me.btn16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn16.UseVisualStyleBackColor = True
        '
        'btn17
        '
        Me.btn17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn17.Image = CType(resources.GetObject("btn17.Image"), System.Drawing.Image)
        Me.btn17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn17.Location = New System.Drawing.Point(270, 125)
        Me.btn17.Margin = New System.Windows.Forms.Padding(2)
        Me.btn17.Name = "btn17"
        Me.btn17.Size = New System.Drawing.Size(36, 36)
        Me.btn17.TabIndex = 212
        Me.btn17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn17.UseVisualStyleBackColor = True
        '
        'btn18
        '
        Me.btn18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn18.Image = CType(resources.GetObject("btn18.Image"), System.Drawing.Image)
        Me.btn18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn18.Location = New System.Drawing.Point(235, 125)
        Me.btn18.Margin = New System.Windows.Forms.Padding(2)
        Me.btn18.Name = "btn18"
        Me.btn18.Size = New System.Drawing.Size(36, 36)
        Me.btn18.TabIndex = 213
        Me.btn18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn18.UseVisualStyleBackColor = True
        '
        'btn19
        '
        Me.btn19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn19.Image = CType(resources.GetObject("btn19.Image"), System.Drawing.Image)
        Me.btn19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn19.Location = New System.Drawing.Point(200, 125)
        Me.btn19.Margin = New System.Windows.Forms.Padding(2)
        Me.btn19.Name = "btn19"
        Me.btn19.Size = New System.Drawing.Size(36, 36)
        Me.btn19.TabIndex = 214
        Me.btn19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn19.UseVisualStyleBackColor = True
        '
        'btn20
        '
        Me.btn20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn20.Image = CType(resources.GetObject("btn20.Image"), System.Drawing.Image)
        Me.btn20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn20.Location = New System.Drawing.Point(165, 125)
        Me.btn20.Margin = New System.Windows.Forms.Padding(2)
        Me.btn20.Name = "btn20"
        Me.btn20.Size = New System.Drawing.Size(36, 36)
        Me.btn20.TabIndex = 215
        Me.btn20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn20.UseVisualStyleBackColor = True
        '
        'btn21
        '
        Me.btn21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn21.Image = CType(resources.GetObject("btn21.Image"), System.Drawing.Image)
        Me.btn21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn21.Location = New System.Drawing.Point(130, 125)
        Me.btn21.Margin = New System.Windows.Forms.Padding(2)
        Me.btn21.Name = "btn21"
        Me.btn21.Size = New System.Drawing.Size(36, 36)
        Me.btn21.TabIndex = 216
        Me.btn21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn21.UseVisualStyleBackColor = True
        '
        'btn23
        '
        Me.btn23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn23.Image = CType(resources.GetObject("btn23.Image"), System.Drawing.Image)
        Me.btn23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn23.Location = New System.Drawing.Point(60, 125)
        Me.btn23.Margin = New System.Windows.Forms.Padding(2)
        Me.btn23.Name = "btn23"
        Me.btn23.Size = New System.Drawing.Size(36, 36)
        Me.btn23.TabIndex = 218
        Me.btn23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn23.UseVisualStyleBackColor = True
        '
        'btn22
        '
        Me.btn22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn22.Image = CType(resources.GetObject("btn22.Image"), System.Drawing.Image)
        Me.btn22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn22.Location = New System.Drawing.Point(95, 125)
        Me.btn22.Margin = New System.Windows.Forms.Padding(2)
        Me.btn22.Name = "btn22"
        Me.btn22.Size = New System.Drawing.Size(36, 36)
        Me.btn22.TabIndex = 217
        Me.btn22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn22.UseVisualStyleBackColor = True
        '
        'btn8
        '
        Me.btn8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn8.Image = CType(resources.GetObject("btn8.Image"), System.Drawing.Image)
        Me.btn8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn8.Location = New System.Drawing.Point(305, 90)
        Me.btn8.Margin = New System.Windows.Forms.Padding(2)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(36, 36)
        Me.btn8.TabIndex = 203
        Me.btn8.Text = "8"
        Me.btn8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn8.UseVisualStyleBackColor = True
        '
        'btn9
        '
        Me.btn9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn9.Image = CType(resources.GetObject("btn9.Image"), System.Drawing.Image)
        Me.btn9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn9.Location = New System.Drawing.Point(270, 90)
        Me.btn9.Margin = New System.Windows.Forms.Padding(2)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(36, 36)
        Me.btn9.TabIndex = 204
        Me.btn9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn9.UseVisualStyleBackColor = True
        '
        'btn10
        '
        Me.btn10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn10.Image = CType(resources.GetObject("btn10.Image"), System.Drawing.Image)
        Me.btn10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn10.Location = New System.Drawing.Point(235, 90)
        Me.btn10.Margin = New System.Windows.Forms.Padding(2)
        Me.btn10.Name = "btn10"
        Me.btn10.Size = New System.Drawing.Size(36, 36)
        Me.btn10.TabIndex = 205
        Me.btn10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn10.UseVisualStyleBackColor = True
        '
        'btn11
        '
        Me.btn11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn11.Image = CType(resources.GetObject("btn11.Image"), System.Drawing.Image)
        Me.btn11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn11.Location = New System.Drawing.Point(200, 90)
        Me.btn11.Margin = New System.Windows.Forms.Padding(2)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(36, 36)
        Me.btn11.TabIndex = 206
        Me.btn11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn11.UseVisualStyleBackColor = True
        '
        'btn12
        '
        Me.btn12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn12.Image = CType(resources.GetObject("btn12.Image"), System.Drawing.Image)
        Me.btn12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn12.Location = New System.Drawing.Point(165, 90)
        Me.btn12.Margin = New System.Windows.Forms.Padding(2)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(36, 36)
        Me.btn12.TabIndex = 207
        Me.btn12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn12.UseVisualStyleBackColor = True
        '
        'btn13
        '
        Me.btn13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn13.Image = CType(resources.GetObject("btn13.Image"), System.Drawing.Image)
        Me.btn13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn13.Location = New System.Drawing.Point(130, 90)
        Me.btn13.Margin = New System.Windows.Forms.Padding(2)
        Me.btn13.Name = "btn13"
        Me.btn13.Size = New System.Drawing.Size(36, 36)
        Me.btn13.TabIndex = 208
        Me.btn13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn13.UseVisualStyleBackColor = True
        '
        'btn15
        '
        Me.btn15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn15.Image = CType(resources.GetObject("btn15.Image"), System.Drawing.Image)
        Me.btn15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn15.Location = New System.Drawing.Point(60, 90)
        Me.btn15.Margin = New System.Windows.Forms.Padding(2)
        Me.btn15.Name = "btn15"
        Me.btn15.Size = New System.Drawing.Size(36, 36)
        Me.btn15.TabIndex = 210
        Me.btn15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn15.UseVisualStyleBackColor = True
        '
        'btn14
        '
        Me.btn14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn14.Image = CType(resources.GetObject("btn14.Image"), System.Drawing.Image)
        Me.btn14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn14.Location = New System.Drawing.Point(95, 90)
        Me.btn14.Margin = New System.Windows.Forms.Padding(2)
        Me.btn14.Name = "btn14"
        Me.btn14.Size = New System.Drawing.Size(36, 36)
        Me.btn14.TabIndex = 209
        Me.btn14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn14.UseVisualStyleBackColor = True
        '
        'btn0
        '
        Me.btn0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn0.Image = CType(resources.GetObject("btn0.Image"), System.Drawing.Image)
        Me.btn0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn0.Location = New System.Drawing.Point(305, 55)
        Me.btn0.Margin = New System.Windows.Forms.Padding(2)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(36, 36)
        Me.btn0.TabIndex = 195
        Me.btn0.Text = "0"
        Me.btn0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn0.UseVisualStyleBackColor = True
        '
        'btn1
        '
        Me.btn1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.Image = CType(resources.GetObject("btn1.Image"), System.Drawing.Image)
        Me.btn1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn1.Location = New System.Drawing.Point(270, 55)
        Me.btn1.Margin = New System.Windows.Forms.Padding(2)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(36, 36)
        Me.btn1.TabIndex = 196
        Me.btn1.Text = "1"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn1.UseVisualStyleBackColor = True
        '
        'btn2
        '
        Me.btn2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Image = CType(resources.GetObject("btn2.Image"), System.Drawing.Image)
        Me.btn2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn2.Location = New System.Drawing.Point(235, 55)
        Me.btn2.Margin = New System.Windows.Forms.Padding(2)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(36, 36)
        Me.btn2.TabIndex = 197
        Me.btn2.Text = "2"
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn2.UseVisualStyleBackColor = True
        '
        'btn3
        '
        Me.btn3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.Image = CType(resources.GetObject("btn3.Image"), System.Drawing.Image)
        Me.btn3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn3.Location = New System.Drawing.Point(200, 55)
        Me.btn3.Margin = New System.Windows.Forms.Padding(2)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(36, 36)
        Me.btn3.TabIndex = 198
        Me.btn3.Text = "3"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn3.UseVisualStyleBackColor = True
        '
        'btn4
        '
        Me.btn4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.Image = CType(resources.GetObject("btn4.Image"), System.Drawing.Image)
        Me.btn4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn4.Location = New System.Drawing.Point(165, 55)
        Me.btn4.Margin = New System.Windows.Forms.Padding(2)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(36, 36)
        Me.btn4.TabIndex = 199
        Me.btn4.Text = "4"
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn4.UseVisualStyleBackColor = True
        '
        'btn5
        '
        Me.btn5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5.Image = CType(resources.GetObject("btn5.Image"), System.Drawing.Image)
        Me.btn5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn5.Location = New System.Drawing.Point(130, 55)
        Me.btn5.Margin = New System.Windows.Forms.Padding(2)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(36, 36)
        Me.btn5.TabIndex = 200
        Me.btn5.Text = "5"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn5.UseVisualStyleBackColor = True
        '
        'btn7
        '
        Me.btn7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn7.Image = CType(resources.GetObject("btn7.Image"), System.Drawing.Image)
        Me.btn7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn7.Location = New System.Drawing.Point(60, 55)
        Me.btn7.Margin = New System.Windows.Forms.Padding(2)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(36, 36)
        Me.btn7.TabIndex = 202
        Me.btn7.Text = "7"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn7.UseVisualStyleBackColor = True
        '
        'btn6
        '
        Me.btn6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn6.Image = CType(resources.GetObject("btn6.Image"), System.Drawing.Image)
        Me.btn6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn6.Location = New System.Drawing.Point(95, 55)
        Me.btn6.Margin = New System.Windows.Forms.Padding(2)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(36, 36)
        Me.btn6.TabIndex = 201
        Me.btn6.Text = "6"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn6.UseVisualStyleBackColor = True
        '
        'TabAMData
        '
        Me.TabAMData.BackColor = System.Drawing.SystemColors.Control
        Me.TabAMData.Controls.Add(Me.lblPrompt)
        Me.TabAMData.Controls.Add(Me.GridAMData)
        Me.TabAMData.Location = New System.Drawing.Point(4, 21)
        Me.TabAMData.Name = "TabAMData"
        Me.TabAMData.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAMData.Size = New System.Drawing.Size(783, 633)
        Me.TabAMData.TabIndex = 1
        Me.TabAMData.Text = "AM Data"
        '
        'lblPrompt
        '
        Me.lblPrompt.AutoSize = True
        Me.lblPrompt.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPrompt.ForeColor = System.Drawing.Color.Blue
        Me.lblPrompt.Location = New System.Drawing.Point(10, 12)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(198, 15)
        Me.lblPrompt.TabIndex = 2
        Me.lblPrompt.Text = "Double clicking a cell to change value"
        '
        'GridAMData
        '
        Me.GridAMData.AllowUserToAddRows = False
        Me.GridAMData.AllowUserToDeleteRows = False
        Me.GridAMData.AllowUserToResizeRows = False
        Me.GridAMData.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAMData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridAMData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAMData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48})
        Me.GridAMData.Location = New System.Drawing.Point(10, 40)
        Me.GridAMData.MultiSelect = False
        Me.GridAMData.Name = "GridAMData"
        Me.GridAMData.ReadOnly = True
        Me.GridAMData.RowHeadersVisible = False
        Me.GridAMData.RowTemplate.Height = 20
        Me.GridAMData.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.GridAMData.Size = New System.Drawing.Size(763, 583)
        Me.GridAMData.TabIndex = 1
        '
        'DataGridViewTextBoxColumn33
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn33.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn33.Width = 45
        '
        'DataGridViewTextBoxColumn34
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn34.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn34.Width = 50
        '
        'DataGridViewTextBoxColumn35
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn35.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn35.Width = 45
        '
        'DataGridViewTextBoxColumn36
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn36.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn36.Width = 50
        '
        'DataGridViewTextBoxColumn37
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn37.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn37.Width = 45
        '
        'DataGridViewTextBoxColumn38
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn38.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn38.Width = 50
        '
        'DataGridViewTextBoxColumn39
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn39.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn39.Width = 45
        '
        'DataGridViewTextBoxColumn40
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn40.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn40.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn40.Width = 50
        '
        'DataGridViewTextBoxColumn41
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn41.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn41.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn41.Width = 45
        '
        'DataGridViewTextBoxColumn42
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn42.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn42.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn42.Width = 50
        '
        'DataGridViewTextBoxColumn43
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn43.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn43.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn43.Width = 45
        '
        'DataGridViewTextBoxColumn44
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn44.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn44.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn44.Width = 50
        '
        'DataGridViewTextBoxColumn45
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn45.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn45.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn45.Width = 45
        '
        'DataGridViewTextBoxColumn46
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn46.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        Me.DataGridViewTextBoxColumn46.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn46.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn46.Width = 50
        '
        'DataGridViewTextBoxColumn47
        '
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn47.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn47.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn47.Width = 45
        '
        'DataGridViewTextBoxColumn48
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn48.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn48.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn48.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn48.Width = 50
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmSMFlag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(807, 674)
        Me.Controls.Add(Me.TabMoreInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSMFlag"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "More information"
        Me.TabMoreInfo.ResumeLayout(False)
        Me.TabSMFlag.ResumeLayout(False)
        Me.TabAMData.ResumeLayout(False)
        Me.TabAMData.PerformLayout()
        CType(Me.GridAMData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
