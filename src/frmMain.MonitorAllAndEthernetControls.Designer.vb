Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: 以下為 Windows Form 設計工具所需的程序。
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmdDO9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO9.Image = CType(resources.GetObject("cmdDO9.Image"), System.Drawing.Image)
        Me.cmdDO9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO9.Location = New System.Drawing.Point(266, 55)
        Me.cmdDO9.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO9.Name = "cmdDO9"
        Me.cmdDO9.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO9.TabIndex = 46
        Me.cmdDO9.Text = "DO 9"
        Me.cmdDO9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO9.UseVisualStyleBackColor = True
        '
        'cmdDO10
        '
        Me.cmdDO10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO10.Image = CType(resources.GetObject("cmdDO10.Image"), System.Drawing.Image)
        Me.cmdDO10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO10.Location = New System.Drawing.Point(227, 55)
        Me.cmdDO10.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO10.Name = "cmdDO10"
        Me.cmdDO10.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO10.TabIndex = 45
        Me.cmdDO10.Text = "DO 10"
        Me.cmdDO10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO10.UseVisualStyleBackColor = True
        '
        'cmdDO11
        '
        Me.cmdDO11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO11.Image = CType(resources.GetObject("cmdDO11.Image"), System.Drawing.Image)
        Me.cmdDO11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO11.Location = New System.Drawing.Point(188, 55)
        Me.cmdDO11.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO11.Name = "cmdDO11"
        Me.cmdDO11.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO11.TabIndex = 44
        Me.cmdDO11.Text = "DO 11"
        Me.cmdDO11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO11.UseVisualStyleBackColor = True
        '
        'cmdDO0
        '
        Me.cmdDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO0.Image = CType(resources.GetObject("cmdDO0.Image"), System.Drawing.Image)
        Me.cmdDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO0.Location = New System.Drawing.Point(305, 19)
        Me.cmdDO0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO0.Name = "cmdDO0"
        Me.cmdDO0.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO0.TabIndex = 39
        Me.cmdDO0.Text = "DO 0"
        Me.cmdDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO0.UseVisualStyleBackColor = True
        '
        'cmdDO1
        '
        Me.cmdDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO1.Image = CType(resources.GetObject("cmdDO1.Image"), System.Drawing.Image)
        Me.cmdDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO1.Location = New System.Drawing.Point(266, 19)
        Me.cmdDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO1.Name = "cmdDO1"
        Me.cmdDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO1.TabIndex = 38
        Me.cmdDO1.Text = "DO 1"
        Me.cmdDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO1.UseVisualStyleBackColor = True
        '
        'cmdDO2
        '
        Me.cmdDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO2.Image = CType(resources.GetObject("cmdDO2.Image"), System.Drawing.Image)
        Me.cmdDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO2.Location = New System.Drawing.Point(227, 19)
        Me.cmdDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO2.Name = "cmdDO2"
        Me.cmdDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO2.TabIndex = 37
        Me.cmdDO2.Text = "DO 2"
        Me.cmdDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO2.UseVisualStyleBackColor = True
        '
        'cmdDO3
        '
        Me.cmdDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO3.Image = CType(resources.GetObject("cmdDO3.Image"), System.Drawing.Image)
        Me.cmdDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO3.Location = New System.Drawing.Point(188, 19)
        Me.cmdDO3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO3.Name = "cmdDO3"
        Me.cmdDO3.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO3.TabIndex = 36
        Me.cmdDO3.Text = "DO 3"
        Me.cmdDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO3.UseVisualStyleBackColor = True
        '
        'cmdDO4
        '
        Me.cmdDO4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO4.Image = CType(resources.GetObject("cmdDO4.Image"), System.Drawing.Image)
        Me.cmdDO4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO4.Location = New System.Drawing.Point(149, 19)
        Me.cmdDO4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO4.Name = "cmdDO4"
        Me.cmdDO4.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO4.TabIndex = 35
        Me.cmdDO4.Text = "DO 4"
        Me.cmdDO4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO4.UseVisualStyleBackColor = True
        '
        'cmdDO5
        '
        Me.cmdDO5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO5.Image = CType(resources.GetObject("cmdDO5.Image"), System.Drawing.Image)
        Me.cmdDO5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO5.Location = New System.Drawing.Point(110, 19)
        Me.cmdDO5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO5.Name = "cmdDO5"
        Me.cmdDO5.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO5.TabIndex = 34
        Me.cmdDO5.Text = "DO 5"
        Me.cmdDO5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO5.UseVisualStyleBackColor = True
        '
        'cmdDO6
        '
        Me.cmdDO6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO6.Image = CType(resources.GetObject("cmdDO6.Image"), System.Drawing.Image)
        Me.cmdDO6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO6.Location = New System.Drawing.Point(71, 19)
        Me.cmdDO6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO6.Name = "cmdDO6"
        Me.cmdDO6.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO6.TabIndex = 33
        Me.cmdDO6.Text = "DO 6"
        Me.cmdDO6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO6.UseVisualStyleBackColor = True
        '
        'cmdDO7
        '
        Me.cmdDO7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO7.Image = CType(resources.GetObject("cmdDO7.Image"), System.Drawing.Image)
        Me.cmdDO7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO7.Location = New System.Drawing.Point(32, 19)
        Me.cmdDO7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO7.Name = "cmdDO7"
        Me.cmdDO7.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO7.TabIndex = 32
        Me.cmdDO7.Text = "DO 7"
        Me.cmdDO7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO7.UseVisualStyleBackColor = True
        '
        'picMonitorAll
        '
        Me.picMonitorAll.BackColor = System.Drawing.SystemColors.Control
        Me.picMonitorAll.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMonitorAll.Controls.Add(Me.lblMsgDB)
        Me.picMonitorAll.Controls.Add(Me.cmdDBStop)
        Me.picMonitorAll.Controls.Add(Me.cmdDBWrite)
        Me.picMonitorAll.Controls.Add(Me.txtInterval)
        Me.picMonitorAll.Controls.Add(Me.optMin)
        Me.picMonitorAll.Controls.Add(Me.optSec)
        Me.picMonitorAll.Controls.Add(Me.panDetailedDesc)
        Me.picMonitorAll.Controls.Add(Me.cmdDetailedDesc)
        Me.picMonitorAll.Controls.Add(Me.GridMonitorAll)
        Me.picMonitorAll.Controls.Add(Me.cmdDataBase)
        Me.picMonitorAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picMonitorAll.ForeColor = System.Drawing.Color.Black
        Me.picMonitorAll.Location = New System.Drawing.Point(15, 302)
        Me.picMonitorAll.Margin = New System.Windows.Forms.Padding(2)
        Me.picMonitorAll.Name = "picMonitorAll"
        Me.picMonitorAll.Size = New System.Drawing.Size(123, 72)
        Me.picMonitorAll.TabIndex = 16
        '
        'lblMsgDB
        '
        Me.lblMsgDB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgDB.ForeColor = System.Drawing.Color.Blue
        Me.lblMsgDB.Location = New System.Drawing.Point(300, 12)
        Me.lblMsgDB.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMsgDB.Name = "lblMsgDB"
        Me.lblMsgDB.Size = New System.Drawing.Size(304, 15)
        Me.lblMsgDB.TabIndex = 39
        Me.lblMsgDB.Text = "Disconnect to the database when this image is closed"
        Me.lblMsgDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDBStop
        '
        Me.cmdDBStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDBStop.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBStop.Image = CType(resources.GetObject("cmdDBStop.Image"), System.Drawing.Image)
        Me.cmdDBStop.Location = New System.Drawing.Point(67, 4)
        Me.cmdDBStop.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDBStop.Name = "cmdDBStop"
        Me.cmdDBStop.Size = New System.Drawing.Size(31, 31)
        Me.cmdDBStop.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.cmdDBStop, "Stop inserting data into database")
        Me.cmdDBStop.UseVisualStyleBackColor = False
        '
        'cmdDBWrite
        '
        Me.cmdDBWrite.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDBWrite.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDBWrite.Image = CType(resources.GetObject("cmdDBWrite.Image"), System.Drawing.Image)
        Me.cmdDBWrite.Location = New System.Drawing.Point(98, 4)
        Me.cmdDBWrite.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDBWrite.Name = "cmdDBWrite"
        Me.cmdDBWrite.Size = New System.Drawing.Size(31, 31)
        Me.cmdDBWrite.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.cmdDBWrite, "Insert data into database")
        Me.cmdDBWrite.UseVisualStyleBackColor = False
        '
        'txtInterval
        '
        Me.txtInterval.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(134, 8)
        Me.txtInterval.Margin = New System.Windows.Forms.Padding(2)
        Me.txtInterval.MaxLength = 2
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(30, 21)
        Me.txtInterval.TabIndex = 34
        Me.txtInterval.Text = "3"
        Me.txtInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'optMin
        '
        Me.optMin.AutoSize = True
        Me.optMin.Location = New System.Drawing.Point(214, 10)
        Me.optMin.Margin = New System.Windows.Forms.Padding(2)
        Me.optMin.Name = "optMin"
        Me.optMin.Size = New System.Drawing.Size(46, 19)
        Me.optMin.TabIndex = 33
        Me.optMin.Text = "min"
        Me.optMin.UseVisualStyleBackColor = True
        '
        'optSec
        '
        Me.optSec.AutoSize = True
        Me.optSec.Checked = True
        Me.optSec.Location = New System.Drawing.Point(169, 10)
        Me.optSec.Margin = New System.Windows.Forms.Padding(2)
        Me.optSec.Name = "optSec"
        Me.optSec.Size = New System.Drawing.Size(45, 19)
        Me.optSec.TabIndex = 32
        Me.optSec.TabStop = True
        Me.optSec.Text = "sec"
        Me.optSec.UseVisualStyleBackColor = True
        '
        'panDetailedDesc
        '
        Me.panDetailedDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panDetailedDesc.Controls.Add(Me.Label20)
        Me.panDetailedDesc.Controls.Add(Me.Label21)
        Me.panDetailedDesc.Controls.Add(Me.Label119)
        Me.panDetailedDesc.Controls.Add(Me.Label120)
        Me.panDetailedDesc.Controls.Add(Me.Label121)
        Me.panDetailedDesc.Controls.Add(Me.Label122)
        Me.panDetailedDesc.Controls.Add(Me.Label123)
        Me.panDetailedDesc.Controls.Add(Me.Label124)
        Me.panDetailedDesc.Controls.Add(Me.Label125)
        Me.panDetailedDesc.Controls.Add(Me.Label126)
        Me.panDetailedDesc.Controls.Add(Me.Label127)
        Me.panDetailedDesc.Controls.Add(Me.Label128)
        Me.panDetailedDesc.Controls.Add(Me.Label129)
        Me.panDetailedDesc.Controls.Add(Me.Label130)
        Me.panDetailedDesc.Controls.Add(Me.Label131)
        Me.panDetailedDesc.Controls.Add(Me.Label132)
        Me.panDetailedDesc.Controls.Add(Me.Label133)
        Me.panDetailedDesc.Controls.Add(Me.Label134)
        Me.panDetailedDesc.Controls.Add(Me.Label135)
        Me.panDetailedDesc.Controls.Add(Me.Label136)
        Me.panDetailedDesc.Controls.Add(Me.Label137)
        Me.panDetailedDesc.Controls.Add(Me.Label138)
        Me.panDetailedDesc.Controls.Add(Me.Label139)
        Me.panDetailedDesc.Controls.Add(Me.Label140)
        Me.panDetailedDesc.Controls.Add(Me.Label141)
        Me.panDetailedDesc.Controls.Add(Me.Label142)
        Me.panDetailedDesc.Controls.Add(Me.Label143)
        Me.panDetailedDesc.Controls.Add(Me.Label144)
        Me.panDetailedDesc.Location = New System.Drawing.Point(17, 41)
        Me.panDetailedDesc.Margin = New System.Windows.Forms.Padding(2)
        Me.panDetailedDesc.Name = "panDetailedDesc"
        Me.panDetailedDesc.Size = New System.Drawing.Size(269, 267)
        Me.panDetailedDesc.TabIndex = 30
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Honeydew
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(62, 247)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(207, 20)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = " Power On Digital Output value"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Honeydew
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(0, 247)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(63, 20)
        Me.Label21.TabIndex = 55
        Me.Label21.Text = " PODO"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.Color.Honeydew
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label119.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(62, 228)
        Me.Label119.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(207, 20)
        Me.Label119.TabIndex = 54
        Me.Label119.Text = " Communication Fail Safe value"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.Color.Honeydew
        Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label120.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(0, 228)
        Me.Label120.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(63, 20)
        Me.Label120.TabIndex = 53
        Me.Label120.Text = " CFS"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.Color.Honeydew
        Me.Label121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label121.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(62, 209)
        Me.Label121.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(207, 20)
        Me.Label121.TabIndex = 52
        Me.Label121.Text = " The value of DO channels"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Honeydew
        Me.Label122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label122.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(0, 209)
        Me.Label122.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(63, 20)
        Me.Label122.TabIndex = 51
        Me.Label122.Text = " Value"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.Color.Honeydew
        Me.Label123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label123.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(62, 190)
        Me.Label123.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(207, 20)
        Me.Label123.TabIndex = 50
        Me.Label123.Text = " The number of DO channels"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.Color.Honeydew
        Me.Label124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label124.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(0, 190)
        Me.Label124.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(63, 20)
        Me.Label124.TabIndex = 49
        Me.Label124.Text = " CH"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.Color.Honeydew
        Me.Label125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label125.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(62, 171)
        Me.Label125.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(207, 20)
        Me.Label125.TabIndex = 48
        Me.Label125.Text = " Has DO channels or not"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.Color.Honeydew
        Me.Label126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label126.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(0, 171)
        Me.Label126.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(63, 20)
        Me.Label126.TabIndex = 47
        Me.Label126.Text = " DO"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.Color.Honeydew
        Me.Label127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label127.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(62, 152)
        Me.Label127.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(207, 20)
        Me.Label127.TabIndex = 46
        Me.Label127.Text = " The value of DI channels"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.Color.Honeydew
        Me.Label128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label128.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(0, 152)
        Me.Label128.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(63, 20)
        Me.Label128.TabIndex = 45
        Me.Label128.Text = " Value"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.Color.Honeydew
        Me.Label129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label129.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(62, 133)
        Me.Label129.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(207, 20)
        Me.Label129.TabIndex = 44
        Me.Label129.Text = " The number of DI channels"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.Color.Honeydew
        Me.Label130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label130.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(0, 133)
        Me.Label130.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(63, 20)
        Me.Label130.TabIndex = 43
        Me.Label130.Text = " CH"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.Color.Honeydew
        Me.Label131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label131.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label131.Location = New System.Drawing.Point(62, 114)
        Me.Label131.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(207, 20)
        Me.Label131.TabIndex = 42
        Me.Label131.Text = " Has DI channels or not"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.Color.Honeydew
        Me.Label132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label132.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label132.Location = New System.Drawing.Point(0, 114)
        Me.Label132.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(63, 20)
        Me.Label132.TabIndex = 41
        Me.Label132.Text = " DI"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.Color.Honeydew
        Me.Label133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label133.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.Location = New System.Drawing.Point(62, 95)
        Me.Label133.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(207, 20)
        Me.Label133.TabIndex = 40
        Me.Label133.Text = " Modbus RTU or ASCII"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.Color.Honeydew
        Me.Label134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label134.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(0, 95)
        Me.Label134.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(63, 20)
        Me.Label134.TabIndex = 39
        Me.Label134.Text = " Protocol"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.Color.Honeydew
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label135.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(62, 76)
        Me.Label135.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(207, 20)
        Me.Label135.TabIndex = 38
        Me.Label135.Text = " Baud rate, parity bit and stop bit"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.Color.Honeydew
        Me.Label136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label136.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label136.Location = New System.Drawing.Point(0, 76)
        Me.Label136.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(63, 20)
        Me.Label136.TabIndex = 37
        Me.Label136.Text = " Settings"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.Color.Honeydew
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(62, 57)
        Me.Label137.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(207, 20)
        Me.Label137.TabIndex = 36
        Me.Label137.Text = " Polling or disconnected"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label138
        '
        Me.Label138.BackColor = System.Drawing.Color.Honeydew
        Me.Label138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label138.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.Location = New System.Drawing.Point(0, 57)
        Me.Label138.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(63, 20)
        Me.Label138.TabIndex = 35
        Me.Label138.Text = " Status"
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.Color.Honeydew
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label139.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(62, 38)
        Me.Label139.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(207, 20)
        Me.Label139.TabIndex = 34
        Me.Label139.Text = " The module name of the module"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label140
        '
        Me.Label140.BackColor = System.Drawing.Color.Honeydew
        Me.Label140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label140.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(0, 38)
        Me.Label140.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(63, 20)
        Me.Label140.TabIndex = 33
        Me.Label140.Text = " Module"
        Me.Label140.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label141
        '
        Me.Label141.BackColor = System.Drawing.Color.Honeydew
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label141.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(62, 19)
        Me.Label141.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(207, 20)
        Me.Label141.TabIndex = 32
        Me.Label141.Text = " The ID of the module"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.Color.Honeydew
        Me.Label142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label142.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.Location = New System.Drawing.Point(0, 19)
        Me.Label142.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(63, 20)
        Me.Label142.TabIndex = 31
        Me.Label142.Text = " ID"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label143
        '
        Me.Label143.BackColor = System.Drawing.Color.Honeydew
        Me.Label143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label143.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(62, 0)
        Me.Label143.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(207, 20)
        Me.Label143.TabIndex = 30
        Me.Label143.Text = " Insert this row into database or not"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.Color.Honeydew
        Me.Label144.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label144.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label144.Location = New System.Drawing.Point(0, 0)
        Me.Label144.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(63, 20)
        Me.Label144.TabIndex = 29
        Me.Label144.Text = " DB"
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDetailedDesc
        '
        Me.cmdDetailedDesc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDetailedDesc.ForeColor = System.Drawing.Color.Blue
        Me.cmdDetailedDesc.Location = New System.Drawing.Point(5, 4)
        Me.cmdDetailedDesc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDetailedDesc.Name = "cmdDetailedDesc"
        Me.cmdDetailedDesc.Size = New System.Drawing.Size(31, 31)
        Me.cmdDetailedDesc.TabIndex = 29
        Me.cmdDetailedDesc.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.cmdDetailedDesc, "Detailed description of each column")
        Me.cmdDetailedDesc.UseVisualStyleBackColor = True
        '
        'GridMonitorAll
        '
        Me.GridMonitorAll.AllowUserToAddRows = False
        Me.GridMonitorAll.AllowUserToDeleteRows = False
        Me.GridMonitorAll.AllowUserToResizeColumns = False
        Me.GridMonitorAll.AllowUserToResizeRows = False
        Me.GridMonitorAll.BackgroundColor = System.Drawing.Color.White
        Me.GridMonitorAll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridMonitorAll.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.M0, Me.M1, Me.M2, Me.M3, Me.M4, Me.M5, Me.M6, Me.M7, Me.M8, Me.M9, Me.M10, Me.M11, Me.M12, Me.M13})
        Me.GridMonitorAll.GridColor = System.Drawing.Color.White
        Me.GridMonitorAll.Location = New System.Drawing.Point(5, 38)
        Me.GridMonitorAll.Margin = New System.Windows.Forms.Padding(2)
        Me.GridMonitorAll.MultiSelect = False
        Me.GridMonitorAll.Name = "GridMonitorAll"
        Me.GridMonitorAll.RowHeadersVisible = False
        Me.GridMonitorAll.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridMonitorAll.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMonitorAll.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.GridMonitorAll.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.GridMonitorAll.RowTemplate.Height = 20
        Me.GridMonitorAll.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridMonitorAll.Size = New System.Drawing.Size(368, 317)
        Me.GridMonitorAll.TabIndex = 17
        Me.GridMonitorAll.TabStop = False
        '
        'M0
        '
        Me.M0.HeaderText = "DB"
        Me.M0.Name = "M0"
        Me.M0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.M0.Width = 30
        '
        'M1
        '
        Me.M1.HeaderText = "ID"
        Me.M1.Name = "M1"
        Me.M1.ReadOnly = True
        Me.M1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M1.Width = 35
        '
        'M2
        '
        Me.M2.HeaderText = "Module"
        Me.M2.Name = "M2"
        Me.M2.ReadOnly = True
        Me.M2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M2.Width = 55
        '
        'M3
        '
        Me.M3.HeaderText = "Status"
        Me.M3.Name = "M3"
        Me.M3.ReadOnly = True
        Me.M3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M3.Width = 90
        '
        'M4
        '
        Me.M4.HeaderText = "Settings"
        Me.M4.Name = "M4"
        Me.M4.ReadOnly = True
        Me.M4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M4.Width = 90
        '
        'M5
        '
        Me.M5.HeaderText = "Protocol"
        Me.M5.Name = "M5"
        Me.M5.ReadOnly = True
        Me.M5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M5.Width = 60
        '
        'M6
        '
        Me.M6.HeaderText = "DI"
        Me.M6.Name = "M6"
        Me.M6.ReadOnly = True
        Me.M6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M6.Width = 30
        '
        'M7
        '
        Me.M7.HeaderText = "CH"
        Me.M7.Name = "M7"
        Me.M7.ReadOnly = True
        Me.M7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M7.Width = 30
        '
        'M8
        '
        Me.M8.HeaderText = "Value"
        Me.M8.Name = "M8"
        Me.M8.ReadOnly = True
        Me.M8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M8.Width = 60
        '
        'M9
        '
        Me.M9.HeaderText = "DO"
        Me.M9.Name = "M9"
        Me.M9.ReadOnly = True
        Me.M9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M9.Width = 30
        '
        'M10
        '
        Me.M10.HeaderText = "CH"
        Me.M10.Name = "M10"
        Me.M10.ReadOnly = True
        Me.M10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M10.Width = 30
        '
        'M11
        '
        Me.M11.HeaderText = "Value"
        Me.M11.Name = "M11"
        Me.M11.ReadOnly = True
        Me.M11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M11.Width = 60
        '
        'M12
        '
        Me.M12.HeaderText = "CFS"
        Me.M12.Name = "M12"
        Me.M12.ReadOnly = True
        Me.M12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M12.Width = 60
        '
        'M13
        '
        Me.M13.HeaderText = "PODO"
        Me.M13.Name = "M13"
        Me.M13.ReadOnly = True
        Me.M13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.M13.Width = 60
        '
        'cmdDataBase
        '
        Me.cmdDataBase.Image = CType(resources.GetObject("cmdDataBase.Image"), System.Drawing.Image)
        Me.cmdDataBase.Location = New System.Drawing.Point(36, 4)
        Me.cmdDataBase.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDataBase.Name = "cmdDataBase"
        Me.cmdDataBase.Size = New System.Drawing.Size(31, 31)
        Me.cmdDataBase.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.cmdDataBase, "Search data in database")
        Me.cmdDataBase.UseVisualStyleBackColor = True
        '
        'picNone
        '
        Me.picNone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picNone.Controls.Add(Me.lblMessage)
        Me.picNone.Location = New System.Drawing.Point(15, 471)
        Me.picNone.Margin = New System.Windows.Forms.Padding(2)
        Me.picNone.Name = "picNone"
        Me.picNone.Size = New System.Drawing.Size(123, 72)
        Me.picNone.TabIndex = 17
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(29, 26)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(315, 15)
        Me.lblMessage.TabIndex = 13
        Me.lblMessage.Text = "Automation Utility does not support the selected module."
        '
        'txtDelayEthernet
        '
        Me.txtDelayEthernet.Location = New System.Drawing.Point(59, 22)
        Me.txtDelayEthernet.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDelayEthernet.MaxLength = 3
        Me.txtDelayEthernet.Name = "txtDelayEthernet"
        Me.txtDelayEthernet.Size = New System.Drawing.Size(52, 21)
        Me.txtDelayEthernet.TabIndex = 13
        Me.txtDelayEthernet.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtDelayEthernet, "10 ~ 999")
        '
        'txtTimeoutEthernet
        '
        Me.txtTimeoutEthernet.Location = New System.Drawing.Point(59, 22)
        Me.txtTimeoutEthernet.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutEthernet.MaxLength = 4
        Me.txtTimeoutEthernet.Name = "txtTimeoutEthernet"
        Me.txtTimeoutEthernet.Size = New System.Drawing.Size(52, 21)
        Me.txtTimeoutEthernet.TabIndex = 11
        Me.txtTimeoutEthernet.Text = "200"
        Me.ToolTip1.SetToolTip(Me.txtTimeoutEthernet, "300 ~ 9999")
        '
        'txtTimeoutConnect
        '
        Me.txtTimeoutConnect.Location = New System.Drawing.Point(114, 106)
        Me.txtTimeoutConnect.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutConnect.MaxLength = 4
        Me.txtTimeoutConnect.Name = "txtTimeoutConnect"
        Me.txtTimeoutConnect.Size = New System.Drawing.Size(52, 21)
        Me.txtTimeoutConnect.TabIndex = 9
        Me.txtTimeoutConnect.Text = "3000"
        Me.ToolTip1.SetToolTip(Me.txtTimeoutConnect, "500 ~ 9999")
        '
        'txtPortTx
        '
        Me.txtPortTx.Location = New System.Drawing.Point(114, 50)
        Me.txtPortTx.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPortTx.MaxLength = 5
        Me.txtPortTx.Name = "txtPortTx"
        Me.txtPortTx.Size = New System.Drawing.Size(52, 21)
        Me.txtPortTx.TabIndex = 8
        Me.txtPortTx.Text = "502"
        Me.ToolTip1.SetToolTip(Me.txtPortTx, "0 ~ 65535")
        '
        'txtPortRx
        '
        Me.txtPortRx.Location = New System.Drawing.Point(114, 78)
        Me.txtPortRx.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPortRx.MaxLength = 5
        Me.txtPortRx.Name = "txtPortRx"
        Me.txtPortRx.Size = New System.Drawing.Size(52, 21)
        Me.txtPortRx.TabIndex = 26
        Me.txtPortRx.Text = "2000"
        Me.ToolTip1.SetToolTip(Me.txtPortRx, "0 ~ 65535")
        '
        'txtServerIP
        '
        Me.txtServerIP.Location = New System.Drawing.Point(114, 22)
        Me.txtServerIP.Margin = New System.Windows.Forms.Padding(2)
        Me.txtServerIP.MaxLength = 0
        Me.txtServerIP.Name = "txtServerIP"
        Me.txtServerIP.Size = New System.Drawing.Size(103, 21)
        Me.txtServerIP.TabIndex = 7
        '
        'Image16
        '
        Me.Image16.ImageStream = CType(resources.GetObject("Image16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image16.TransparentColor = System.Drawing.Color.Transparent
        Me.Image16.Images.SetKeyName(0, "Bulb_LG.ico")
        Me.Image16.Images.SetKeyName(1, "Bulb_DG.ico")
        Me.Image16.Images.SetKeyName(2, "Bulb_LR.ico")
        Me.Image16.Images.SetKeyName(3, "Bulb_DR.ico")
        Me.Image16.Images.SetKeyName(4, "Bulb_On.ico")
        Me.Image16.Images.SetKeyName(5, "Bulb_Off.ico")
        '
        'TimerInsertMonitor
        '
        Me.TimerInsertMonitor.Interval = 1200
        '
        'TimerMsgLog
        '
        Me.TimerMsgLog.Enabled = True
        Me.TimerMsgLog.Interval = 3600000
        '
        'picEthernet
        '
        Me.picEthernet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picEthernet.Controls.Add(Me.grpEthernet3)
        Me.picEthernet.Controls.Add(Me.grpEthernet0)
        Me.picEthernet.Controls.Add(Me.grpEthernet2)
        Me.picEthernet.Controls.Add(Me.grpEthernet5)
        Me.picEthernet.Controls.Add(Me.grpEthernet4)
        Me.picEthernet.Controls.Add(Me.grpEthernet1)
        Me.picEthernet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picEthernet.Location = New System.Drawing.Point(166, 67)
        Me.picEthernet.Name = "picEthernet"
        Me.picEthernet.Size = New System.Drawing.Size(293, 534)
        Me.picEthernet.TabIndex = 18
        '
        'grpEthernet3
        '
        Me.grpEthernet3.Controls.Add(Me.txtIP4)
        Me.grpEthernet3.Controls.Add(Me.txtIP3)
        Me.grpEthernet3.Controls.Add(Me.txtIP2)
        Me.grpEthernet3.Controls.Add(Me.lblP3)
        Me.grpEthernet3.Controls.Add(Me.lblP2)
        Me.grpEthernet3.Controls.Add(Me.txtIP1)
        Me.grpEthernet3.Controls.Add(Me.lblP1)
        Me.grpEthernet3.Controls.Add(Me.lblRx)
        Me.grpEthernet3.Controls.Add(Me.lblTx)
        Me.grpEthernet3.Controls.Add(Me.lblPortRx)
        Me.grpEthernet3.Controls.Add(Me.txtPortRx)
        Me.grpEthernet3.Controls.Add(Me.lblMSec3)
        Me.grpEthernet3.Controls.Add(Me.lblTimeoutConnect)
        Me.grpEthernet3.Controls.Add(Me.txtTimeoutConnect)
        Me.grpEthernet3.Controls.Add(Me.lblPortTx)
        Me.grpEthernet3.Controls.Add(Me.txtPortTx)
        Me.grpEthernet3.Controls.Add(Me.lblIP)
        Me.grpEthernet3.Controls.Add(Me.txtServerIP)
        Me.grpEthernet3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet3.Location = New System.Drawing.Point(23, 231)
        Me.grpEthernet3.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet3.Name = "grpEthernet3"
        Me.grpEthernet3.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet3.Size = New System.Drawing.Size(228, 141)
        Me.grpEthernet3.TabIndex = 6
        Me.grpEthernet3.TabStop = False
        Me.grpEthernet3.Text = " Remote Server "
        '
        'txtIP4
        '
        Me.txtIP4.BackColor = System.Drawing.Color.White
        Me.txtIP4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP4.Location = New System.Drawing.Point(193, 25)
        Me.txtIP4.MaxLength = 3
        Me.txtIP4.Name = "txtIP4"
        Me.txtIP4.Size = New System.Drawing.Size(23, 14)
        Me.txtIP4.TabIndex = 33
        Me.txtIP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP3
        '
        Me.txtIP3.BackColor = System.Drawing.Color.White
        Me.txtIP3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP3.Location = New System.Drawing.Point(167, 25)
        Me.txtIP3.MaxLength = 3
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(23, 14)
        Me.txtIP3.TabIndex = 32
        Me.txtIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP2
        '
        Me.txtIP2.BackColor = System.Drawing.Color.White
        Me.txtIP2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP2.Location = New System.Drawing.Point(141, 25)
        Me.txtIP2.MaxLength = 3
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(23, 14)
        Me.txtIP2.TabIndex = 31
        Me.txtIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblP3
        '
        Me.lblP3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP3.AutoSize = True
        Me.lblP3.BackColor = System.Drawing.Color.White
        Me.lblP3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
