Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'Label75
        '
        Me.Label75.Size = New System.Drawing.Size(34, 14)
        Me.Label75.TabIndex = 142
        Me.Label75.Text = "C(13)"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(168, 53)
        Me.Label77.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(34, 14)
        Me.Label77.TabIndex = 141
        Me.Label77.Text = "C(12)"
        '
        'txtCounter12
        '
        Me.txtCounter12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter12.Location = New System.Drawing.Point(164, 68)
        Me.txtCounter12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter12.Name = "txtCounter12"
        Me.txtCounter12.ReadOnly = True
        Me.txtCounter12.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter12.TabIndex = 140
        '
        'txtCounter13
        '
        Me.txtCounter13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter13.Location = New System.Drawing.Point(115, 68)
        Me.txtCounter13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter13.Name = "txtCounter13"
        Me.txtCounter13.ReadOnly = True
        Me.txtCounter13.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter13.TabIndex = 139
        '
        'txtCounter14
        '
        Me.txtCounter14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter14.Location = New System.Drawing.Point(66, 68)
        Me.txtCounter14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter14.Name = "txtCounter14"
        Me.txtCounter14.ReadOnly = True
        Me.txtCounter14.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter14.TabIndex = 138
        '
        'txtCounter15
        '
        Me.txtCounter15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter15.Location = New System.Drawing.Point(17, 68)
        Me.txtCounter15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter15.Name = "txtCounter15"
        Me.txtCounter15.ReadOnly = True
        Me.txtCounter15.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter15.TabIndex = 137
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(217, 53)
        Me.Label76.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(34, 14)
        Me.Label76.TabIndex = 136
        Me.Label76.Text = "C(11)"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(266, 53)
        Me.Label78.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(34, 14)
        Me.Label78.TabIndex = 135
        Me.Label78.Text = "C(10)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(319, 53)
        Me.Label79.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(28, 14)
        Me.Label79.TabIndex = 134
        Me.Label79.Text = "C(9)"
        '
        'txtCounter8
        '
        Me.txtCounter8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter8.Location = New System.Drawing.Point(360, 68)
        Me.txtCounter8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter8.Name = "txtCounter8"
        Me.txtCounter8.ReadOnly = True
        Me.txtCounter8.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter8.TabIndex = 133
        '
        'txtCounter9
        '
        Me.txtCounter9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter9.Location = New System.Drawing.Point(311, 68)
        Me.txtCounter9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter9.Name = "txtCounter9"
        Me.txtCounter9.ReadOnly = True
        Me.txtCounter9.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter9.TabIndex = 132
        '
        'txtCounter10
        '
        Me.txtCounter10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter10.Location = New System.Drawing.Point(262, 68)
        Me.txtCounter10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter10.Name = "txtCounter10"
        Me.txtCounter10.ReadOnly = True
        Me.txtCounter10.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter10.TabIndex = 131
        '
        'txtCounter11
        '
        Me.txtCounter11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter11.Location = New System.Drawing.Point(212, 68)
        Me.txtCounter11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter11.Name = "txtCounter11"
        Me.txtCounter11.ReadOnly = True
        Me.txtCounter11.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter11.TabIndex = 130
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(367, 53)
        Me.Label80.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(28, 14)
        Me.Label80.TabIndex = 129
        Me.Label80.Text = "C(8)"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(24, 10)
        Me.Label68.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(28, 14)
        Me.Label68.TabIndex = 128
        Me.Label68.Text = "C(7)"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(74, 10)
        Me.Label69.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(28, 14)
        Me.Label69.TabIndex = 127
        Me.Label69.Text = "C(6)"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(122, 10)
        Me.Label70.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(28, 14)
        Me.Label70.TabIndex = 126
        Me.Label70.Text = "C(5)"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(172, 10)
        Me.Label66.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(28, 14)
        Me.Label66.TabIndex = 125
        Me.Label66.Text = "C(4)"
        '
        'txtCounter4
        '
        Me.txtCounter4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter4.Location = New System.Drawing.Point(164, 26)
        Me.txtCounter4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter4.Name = "txtCounter4"
        Me.txtCounter4.ReadOnly = True
        Me.txtCounter4.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter4.TabIndex = 124
        '
        'txtCounter5
        '
        Me.txtCounter5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter5.Location = New System.Drawing.Point(115, 26)
        Me.txtCounter5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter5.Name = "txtCounter5"
        Me.txtCounter5.ReadOnly = True
        Me.txtCounter5.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter5.TabIndex = 123
        '
        'txtCounter6
        '
        Me.txtCounter6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter6.Location = New System.Drawing.Point(66, 26)
        Me.txtCounter6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter6.Name = "txtCounter6"
        Me.txtCounter6.ReadOnly = True
        Me.txtCounter6.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter6.TabIndex = 122
        '
        'txtCounter7
        '
        Me.txtCounter7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter7.Location = New System.Drawing.Point(17, 26)
        Me.txtCounter7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter7.Name = "txtCounter7"
        Me.txtCounter7.ReadOnly = True
        Me.txtCounter7.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter7.TabIndex = 121
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(221, 10)
        Me.Label71.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(28, 14)
        Me.Label71.TabIndex = 120
        Me.Label71.Text = "C(3)"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(269, 10)
        Me.Label67.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(28, 14)
        Me.Label67.TabIndex = 119
        Me.Label67.Text = "C(2)"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(318, 10)
        Me.Label65.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(28, 14)
        Me.Label65.TabIndex = 118
        Me.Label65.Text = "C(1)"
        '
        'txtCounter0
        '
        Me.txtCounter0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter0.Location = New System.Drawing.Point(360, 26)
        Me.txtCounter0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter0.Name = "txtCounter0"
        Me.txtCounter0.ReadOnly = True
        Me.txtCounter0.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter0.TabIndex = 117
        '
        'txtCounter1
        '
        Me.txtCounter1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter1.Location = New System.Drawing.Point(311, 26)
        Me.txtCounter1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter1.Name = "txtCounter1"
        Me.txtCounter1.ReadOnly = True
        Me.txtCounter1.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter1.TabIndex = 116
        '
        'txtCounter2
        '
        Me.txtCounter2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter2.Location = New System.Drawing.Point(262, 26)
        Me.txtCounter2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter2.Name = "txtCounter2"
        Me.txtCounter2.ReadOnly = True
        Me.txtCounter2.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter2.TabIndex = 115
        '
        'txtCounter3
        '
        Me.txtCounter3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter3.Location = New System.Drawing.Point(212, 26)
        Me.txtCounter3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter3.Name = "txtCounter3"
        Me.txtCounter3.ReadOnly = True
        Me.txtCounter3.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter3.TabIndex = 114
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(367, 10)
        Me.Label64.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(28, 14)
        Me.Label64.TabIndex = 113
        Me.Label64.Text = "C(0)"
        '
        'cmdRFSettings1
        '
        Me.cmdRFSettings1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings1.Image = CType(resources.GetObject("cmdRFSettings1.Image"), System.Drawing.Image)
        Me.cmdRFSettings1.Location = New System.Drawing.Point(419, 45)
        Me.cmdRFSettings1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings1.Name = "cmdRFSettings1"
        Me.cmdRFSettings1.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings1.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings1, "Logic gate diagram")
        Me.cmdRFSettings1.UseVisualStyleBackColor = True
        '
        'TabTimer
        '
        Me.TabTimer.BackColor = System.Drawing.SystemColors.Control
        Me.TabTimer.Controls.Add(Me.lblRFSettings22)
        Me.TabTimer.Controls.Add(Me.lblRFSettings21)
        Me.TabTimer.Controls.Add(Me.btnRFMoreInfo2)
        Me.TabTimer.Controls.Add(Me.cmdRFSettings2)
        Me.TabTimer.Controls.Add(Me.Label82)
        Me.TabTimer.Controls.Add(Me.Label83)
        Me.TabTimer.Controls.Add(Me.Label84)
        Me.TabTimer.Controls.Add(Me.Label85)
        Me.TabTimer.Controls.Add(Me.Label86)
        Me.TabTimer.Controls.Add(Me.Label87)
        Me.TabTimer.Controls.Add(Me.Label88)
        Me.TabTimer.Controls.Add(Me.txtTimer8)
        Me.TabTimer.Controls.Add(Me.txtTimer9)
        Me.TabTimer.Controls.Add(Me.txtTimer10)
        Me.TabTimer.Controls.Add(Me.txtTimer11)
        Me.TabTimer.Controls.Add(Me.txtTimer12)
        Me.TabTimer.Controls.Add(Me.txtTimer13)
        Me.TabTimer.Controls.Add(Me.txtTimer14)
        Me.TabTimer.Controls.Add(Me.txtTimer15)
        Me.TabTimer.Controls.Add(Me.Label89)
        Me.TabTimer.Controls.Add(Me.Label90)
        Me.TabTimer.Controls.Add(Me.Label91)
        Me.TabTimer.Controls.Add(Me.Label92)
        Me.TabTimer.Controls.Add(Me.Label93)
        Me.TabTimer.Controls.Add(Me.Label94)
        Me.TabTimer.Controls.Add(Me.Label95)
        Me.TabTimer.Controls.Add(Me.Label96)
        Me.TabTimer.Controls.Add(Me.txtTimer0)
        Me.TabTimer.Controls.Add(Me.txtTimer1)
        Me.TabTimer.Controls.Add(Me.txtTimer2)
        Me.TabTimer.Controls.Add(Me.txtTimer3)
        Me.TabTimer.Controls.Add(Me.txtTimer4)
        Me.TabTimer.Controls.Add(Me.txtTimer5)
        Me.TabTimer.Controls.Add(Me.txtTimer6)
        Me.TabTimer.Controls.Add(Me.txtTimer7)
        Me.TabTimer.Controls.Add(Me.Label97)
        Me.TabTimer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabTimer.Location = New System.Drawing.Point(4, 24)
        Me.TabTimer.Margin = New System.Windows.Forms.Padding(2)
        Me.TabTimer.Name = "TabTimer"
        Me.TabTimer.Padding = New System.Windows.Forms.Padding(2)
        Me.TabTimer.Size = New System.Drawing.Size(504, 94)
        Me.TabTimer.TabIndex = 1
        Me.TabTimer.Text = "Current Values of Timers"
        '
        'lblRFSettings22
        '
        Me.lblRFSettings22.AutoSize = True
        Me.lblRFSettings22.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings22.Location = New System.Drawing.Point(416, 26)
        Me.lblRFSettings22.Name = "lblRFSettings22"
        Me.lblRFSettings22.Size = New System.Drawing.Size(46, 14)
        Me.lblRFSettings22.TabIndex = 154
        Me.lblRFSettings22.Text = "Diagram"
        '
        'lblRFSettings21
        '
        Me.lblRFSettings21.AutoSize = True
        Me.lblRFSettings21.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings21.Location = New System.Drawing.Point(416, 13)
        Me.lblRFSettings21.Name = "lblRFSettings21"
        Me.lblRFSettings21.Size = New System.Drawing.Size(59, 14)
        Me.lblRFSettings21.TabIndex = 153
        Me.lblRFSettings21.Text = "Logic Gate"
        '
        'btnRFMoreInfo2
        '
        Me.btnRFMoreInfo2.Image = CType(resources.GetObject("btnRFMoreInfo2.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo2.Location = New System.Drawing.Point(459, 45)
        Me.btnRFMoreInfo2.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo2.Name = "btnRFMoreInfo2"
        Me.btnRFMoreInfo2.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo2.TabIndex = 150
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo2, "More information")
        Me.btnRFMoreInfo2.UseVisualStyleBackColor = True
        '
        'cmdRFSettings2
        '
        Me.cmdRFSettings2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings2.Image = CType(resources.GetObject("cmdRFSettings2.Image"), System.Drawing.Image)
        Me.cmdRFSettings2.Location = New System.Drawing.Point(419, 45)
        Me.cmdRFSettings2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings2.Name = "cmdRFSettings2"
        Me.cmdRFSettings2.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings2.TabIndex = 144
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings2, "Logic gate diagram")
        Me.cmdRFSettings2.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(20, 53)
        Me.Label82.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(33, 14)
        Me.Label82.TabIndex = 143
        Me.Label82.Text = "T(15)"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(70, 53)
        Me.Label83.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(33, 14)
        Me.Label83.TabIndex = 142
        Me.Label83.Text = "T(14)"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(119, 53)
        Me.Label84.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(33, 14)
        Me.Label84.TabIndex = 141
        Me.Label84.Text = "T(13)"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(217, 53)
        Me.Label85.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(33, 14)
        Me.Label85.TabIndex = 140
        Me.Label85.Text = "T(11)"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(168, 53)
        Me.Label86.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(33, 14)
        Me.Label86.TabIndex = 139
        Me.Label86.Text = "T(12)"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(266, 53)
        Me.Label87.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(33, 14)
        Me.Label87.TabIndex = 138
        Me.Label87.Text = "T(10)"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(319, 53)
        Me.Label88.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(27, 14)
        Me.Label88.TabIndex = 137
        Me.Label88.Text = "T(9)"
        '
        'txtTimer8
        '
        Me.txtTimer8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer8.Location = New System.Drawing.Point(360, 68)
        Me.txtTimer8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer8.Name = "txtTimer8"
        Me.txtTimer8.ReadOnly = True
        Me.txtTimer8.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer8.TabIndex = 136
        '
        'txtTimer9
        '
        Me.txtTimer9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer9.Location = New System.Drawing.Point(311, 68)
        Me.txtTimer9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer9.Name = "txtTimer9"
        Me.txtTimer9.ReadOnly = True
        Me.txtTimer9.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer9.TabIndex = 135
        '
        'txtTimer10
        '
        Me.txtTimer10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer10.Location = New System.Drawing.Point(262, 68)
        Me.txtTimer10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer10.Name = "txtTimer10"
        Me.txtTimer10.ReadOnly = True
        Me.txtTimer10.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer10.TabIndex = 134
        '
        'txtTimer11
        '
        Me.txtTimer11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer11.Location = New System.Drawing.Point(212, 68)
        Me.txtTimer11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer11.Name = "txtTimer11"
        Me.txtTimer11.ReadOnly = True
        Me.txtTimer11.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer11.TabIndex = 133
        '
        'txtTimer12
        '
        Me.txtTimer12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer12.Location = New System.Drawing.Point(164, 68)
        Me.txtTimer12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer12.Name = "txtTimer12"
        Me.txtTimer12.ReadOnly = True
        Me.txtTimer12.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer12.TabIndex = 132
        '
        'txtTimer13
        '
        Me.txtTimer13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer13.Location = New System.Drawing.Point(115, 68)
        Me.txtTimer13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer13.Name = "txtTimer13"
        Me.txtTimer13.ReadOnly = True
        Me.txtTimer13.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer13.TabIndex = 131
        '
        'txtTimer14
        '
        Me.txtTimer14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer14.Location = New System.Drawing.Point(66, 68)
        Me.txtTimer14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer14.Name = "txtTimer14"
        Me.txtTimer14.ReadOnly = True
        Me.txtTimer14.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer14.TabIndex = 130
        '
        'txtTimer15
        '
        Me.txtTimer15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer15.Location = New System.Drawing.Point(17, 68)
        Me.txtTimer15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer15.Name = "txtTimer15"
        Me.txtTimer15.ReadOnly = True
        Me.txtTimer15.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer15.TabIndex = 129
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(367, 53)
        Me.Label89.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(27, 14)
        Me.Label89.TabIndex = 128
        Me.Label89.Text = "T(8)"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(24, 10)
        Me.Label90.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(27, 14)
        Me.Label90.TabIndex = 127
        Me.Label90.Text = "T(7)"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(74, 10)
        Me.Label91.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(27, 14)
        Me.Label91.TabIndex = 126
        Me.Label91.Text = "T(6)"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(122, 10)
        Me.Label92.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(27, 14)
        Me.Label92.TabIndex = 125
        Me.Label92.Text = "T(5)"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(221, 10)
        Me.Label93.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(27, 14)
        Me.Label93.TabIndex = 124
        Me.Label93.Text = "T(3)"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(172, 10)
        Me.Label94.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(27, 14)
        Me.Label94.TabIndex = 123
        Me.Label94.Text = "T(4)"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(269, 10)
        Me.Label95.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(27, 14)
        Me.Label95.TabIndex = 122
        Me.Label95.Text = "T(2)"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(318, 10)
        Me.Label96.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(27, 14)
        Me.Label96.TabIndex = 121
        Me.Label96.Text = "T(1)"
        '
        'txtTimer0
        '
        Me.txtTimer0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer0.Location = New System.Drawing.Point(360, 26)
        Me.txtTimer0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer0.Name = "txtTimer0"
        Me.txtTimer0.ReadOnly = True
        Me.txtTimer0.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer0.TabIndex = 120
        '
        'txtTimer1
        '
        Me.txtTimer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer1.Location = New System.Drawing.Point(311, 26)
        Me.txtTimer1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer1.Name = "txtTimer1"
        Me.txtTimer1.ReadOnly = True
        Me.txtTimer1.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer1.TabIndex = 119
        '
        'txtTimer2
        '
        Me.txtTimer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer2.Location = New System.Drawing.Point(262, 26)
        Me.txtTimer2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer2.Name = "txtTimer2"
        Me.txtTimer2.ReadOnly = True
        Me.txtTimer2.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer2.TabIndex = 118
        '
        'txtTimer3
        '
        Me.txtTimer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer3.Location = New System.Drawing.Point(212, 26)
        Me.txtTimer3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer3.Name = "txtTimer3"
        Me.txtTimer3.ReadOnly = True
        Me.txtTimer3.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer3.TabIndex = 117
        '
        'txtTimer4
        '
        Me.txtTimer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer4.Location = New System.Drawing.Point(164, 26)
        Me.txtTimer4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer4.Name = "txtTimer4"
        Me.txtTimer4.ReadOnly = True
        Me.txtTimer4.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer4.TabIndex = 116
        '
        'txtTimer5
        '
        Me.txtTimer5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer5.Location = New System.Drawing.Point(115, 26)
        Me.txtTimer5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer5.Name = "txtTimer5"
        Me.txtTimer5.ReadOnly = True
        Me.txtTimer5.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer5.TabIndex = 115
        '
        'txtTimer6
        '
        Me.txtTimer6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer6.Location = New System.Drawing.Point(66, 26)
        Me.txtTimer6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer6.Name = "txtTimer6"
        Me.txtTimer6.ReadOnly = True
        Me.txtTimer6.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer6.TabIndex = 114
        '
        'txtTimer7
        '
        Me.txtTimer7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer7.Location = New System.Drawing.Point(17, 26)
        Me.txtTimer7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer7.Name = "txtTimer7"
        Me.txtTimer7.ReadOnly = True
        Me.txtTimer7.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer7.TabIndex = 113
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(367, 10)
        Me.Label97.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(27, 14)
        Me.Label97.TabIndex = 112
        Me.Label97.Text = "T(0)"
        '
        'TabSC
        '
        Me.TabSC.BackColor = System.Drawing.SystemColors.Control
        Me.TabSC.Controls.Add(Me.lblRFSettings32)
        Me.TabSC.Controls.Add(Me.lblRFSettings31)
        Me.TabSC.Controls.Add(Me.btnRFMoreInfo3)
        Me.TabSC.Controls.Add(Me.GroupBox6)
        Me.TabSC.Controls.Add(Me.cmdRFSettings3)
        Me.TabSC.Controls.Add(Me.GroupBox5)
        Me.TabSC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSC.Location = New System.Drawing.Point(4, 24)
        Me.TabSC.Margin = New System.Windows.Forms.Padding(2)
        Me.TabSC.Name = "TabSC"
        Me.TabSC.Size = New System.Drawing.Size(504, 94)
        Me.TabSC.TabIndex = 2
        Me.TabSC.Text = "Switch Control"
        '
        'lblRFSettings32
        '
        Me.lblRFSettings32.AutoSize = True
        Me.lblRFSettings32.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings32.Location = New System.Drawing.Point(416, 26)
        Me.lblRFSettings32.Name = "lblRFSettings32"
        Me.lblRFSettings32.Size = New System.Drawing.Size(46, 14)
        Me.lblRFSettings32.TabIndex = 154
        Me.lblRFSettings32.Text = "Diagram"
        '
        'lblRFSettings31
        '
        Me.lblRFSettings31.AutoSize = True
        Me.lblRFSettings31.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings31.Location = New System.Drawing.Point(416, 13)
        Me.lblRFSettings31.Name = "lblRFSettings31"
        Me.lblRFSettings31.Size = New System.Drawing.Size(59, 14)
        Me.lblRFSettings31.TabIndex = 153
        Me.lblRFSettings31.Text = "Logic Gate"
        '
        'btnRFMoreInfo3
        '
        Me.btnRFMoreInfo3.Image = CType(resources.GetObject("btnRFMoreInfo3.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo3.Location = New System.Drawing.Point(459, 45)
        Me.btnRFMoreInfo3.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo3.Name = "btnRFMoreInfo3"
        Me.btnRFMoreInfo3.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo3.TabIndex = 149
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo3, "More information")
        Me.btnRFMoreInfo3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmdRFStop)
        Me.GroupBox6.Controls.Add(Me.cmdRFRun)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(278, 7)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Size = New System.Drawing.Size(122, 80)
        Me.GroupBox6.TabIndex = 60
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " LGD Run / Stop "
        '
        'cmdRFStop
        '
        Me.cmdRFStop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFStop.Image = CType(resources.GetObject("cmdRFStop.Image"), System.Drawing.Image)
        Me.cmdRFStop.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRFStop.Location = New System.Drawing.Point(64, 26)
        Me.cmdRFStop.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFStop.Name = "cmdRFStop"
        Me.cmdRFStop.Size = New System.Drawing.Size(42, 38)
        Me.cmdRFStop.TabIndex = 36
        Me.cmdRFStop.Text = "Stop"
        Me.cmdRFStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRFStop.UseVisualStyleBackColor = True
        '
        'cmdRFRun
        '
        Me.cmdRFRun.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFRun.Image = CType(resources.GetObject("cmdRFRun.Image"), System.Drawing.Image)
        Me.cmdRFRun.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRFRun.Location = New System.Drawing.Point(17, 26)
        Me.cmdRFRun.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFRun.Name = "cmdRFRun"
        Me.cmdRFRun.Size = New System.Drawing.Size(42, 38)
        Me.cmdRFRun.TabIndex = 35
        Me.cmdRFRun.Text = "Run"
        Me.cmdRFRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRFRun.UseVisualStyleBackColor = True
        '
        'cmdRFSettings3
        '
        Me.cmdRFSettings3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings3.Image = CType(resources.GetObject("cmdRFSettings3.Image"), System.Drawing.Image)
        Me.cmdRFSettings3.Location = New System.Drawing.Point(419, 45)
        Me.cmdRFSettings3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings3.Name = "cmdRFSettings3"
        Me.cmdRFSettings3.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings3.TabIndex = 146
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings3, "Logic gate diagram")
        Me.cmdRFSettings3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmdRFRestore)
        Me.GroupBox5.Controls.Add(Me.cmdRFUpdate)
        Me.GroupBox5.Controls.Add(Me.optClearRFValue)
        Me.GroupBox5.Controls.Add(Me.optKeepRFValue)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(251, 80)
        Me.GroupBox5.TabIndex = 37
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " When the RF module stops "
        '
        'cmdRFRestore
        '
        Me.cmdRFRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFRestore.Location = New System.Drawing.Point(170, 16)
        Me.cmdRFRestore.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFRestore.Name = "cmdRFRestore"
        Me.cmdRFRestore.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFRestore.TabIndex = 59
        Me.cmdRFRestore.Text = "Restore"
        Me.cmdRFRestore.UseVisualStyleBackColor = True
        '
        'cmdRFUpdate
        '
        Me.cmdRFUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFUpdate.Location = New System.Drawing.Point(170, 44)
        Me.cmdRFUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFUpdate.Name = "cmdRFUpdate"
        Me.cmdRFUpdate.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFUpdate.TabIndex = 58
        Me.cmdRFUpdate.Text = "Update"
        Me.cmdRFUpdate.UseVisualStyleBackColor = True
        '
        'optClearRFValue
        '
        Me.optClearRFValue.AutoSize = True
        Me.optClearRFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClearRFValue.Location = New System.Drawing.Point(23, 47)
        Me.optClearRFValue.Margin = New System.Windows.Forms.Padding(2)
        Me.optClearRFValue.Name = "optClearRFValue"
        Me.optClearRFValue.Size = New System.Drawing.Size(131, 19)
        Me.optClearRFValue.TabIndex = 38
        Me.optClearRFValue.Text = "Clear output values"
        Me.optClearRFValue.UseVisualStyleBackColor = True
        '
        'optKeepRFValue
        '
        Me.optKeepRFValue.AutoSize = True
        Me.optKeepRFValue.Checked = True
        Me.optKeepRFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKeepRFValue.Location = New System.Drawing.Point(23, 24)
        Me.optKeepRFValue.Margin = New System.Windows.Forms.Padding(2)
        Me.optKeepRFValue.Name = "optKeepRFValue"
        Me.optKeepRFValue.Size = New System.Drawing.Size(130, 19)
        Me.optKeepRFValue.TabIndex = 37
        Me.optKeepRFValue.TabStop = True
        Me.optKeepRFValue.Text = "Keep output values"
        Me.optKeepRFValue.UseVisualStyleBackColor = True
        '
        'TabControlMode
        '
        Me.TabControlMode.BackColor = System.Drawing.SystemColors.Control
        Me.TabControlMode.Controls.Add(Me.btnRFMoreInfo4)
        Me.TabControlMode.Controls.Add(Me.GroupBox1)
        Me.TabControlMode.Controls.Add(Me.GroupBox7)
        Me.TabControlMode.Location = New System.Drawing.Point(4, 24)
        Me.TabControlMode.Name = "TabControlMode"
        Me.TabControlMode.Size = New System.Drawing.Size(504, 94)
        Me.TabControlMode.TabIndex = 3
        Me.TabControlMode.Text = "System Control"
        '
        'btnRFMoreInfo4
        '
        Me.btnRFMoreInfo4.Image = CType(resources.GetObject("btnRFMoreInfo4.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo4.Location = New System.Drawing.Point(425, 32)
        Me.btnRFMoreInfo4.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo4.Name = "btnRFMoreInfo4"
        Me.btnRFMoreInfo4.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo4.TabIndex = 151
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo4, "More information")
        Me.btnRFMoreInfo4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdRFWrite)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(278, 7)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(97, 80)
        Me.GroupBox1.TabIndex = 64
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Write to flash "
        '
        'cmdRFWrite
        '
        Me.cmdRFWrite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
