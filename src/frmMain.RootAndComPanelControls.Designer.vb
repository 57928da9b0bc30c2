Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.picRoot.Controls.Add(Me.lbl_1060)
        Me.picRoot.Controls.Add(Me.Model1051Label)
        Me.picRoot.Controls.Add(Me.lbl_1000)
        Me.picRoot.Controls.Add(Me.lblSupport)
        Me.picRoot.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picRoot.Location = New System.Drawing.Point(15, 138)
        Me.picRoot.Margin = New System.Windows.Forms.Padding(2)
        Me.picRoot.Name = "picRoot"
        Me.picRoot.Size = New System.Drawing.Size(123, 72)
        Me.picRoot.TabIndex = 13
        'lbl_5191
        Me.lbl_5191.AutoSize = True
        Me.lbl_5191.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5191.Location = New System.Drawing.Point(240, 145)
        Me.lbl_5191.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_5191.Name = "lbl_5191"
        Me.lbl_5191.Size = New System.Drawing.Size(35, 15)
        Me.lbl_5191.TabIndex = 56
        Me.lbl_5191.Text = "5191"
        'lbl_5290
        Me.lbl_5290.AutoSize = True
        Me.lbl_5290.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5290.Location = New System.Drawing.Point(180, 160)
        Me.lbl_5290.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_5290.Name = "lbl_5290"
        Me.lbl_5290.Size = New System.Drawing.Size(35, 15)
        Me.lbl_5290.TabIndex = 55
        Me.lbl_5290.Text = "5290"
        'lbl_5190
        Me.lbl_5190.AutoSize = True
        Me.lbl_5190.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5190.Location = New System.Drawing.Point(180, 145)
        Me.lbl_5190.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_5190.Name = "lbl_5190"
        Me.lbl_5190.Size = New System.Drawing.Size(35, 15)
        Me.lbl_5190.TabIndex = 54
        Me.lbl_5190.Text = "5190"
        'lbl_5289
        Me.lbl_5289.AutoSize = True
        Me.lbl_5289.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5289.Location = New System.Drawing.Point(120, 160)
        Me.lbl_5289.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_5289.Name = "lbl_5289"
        Me.lbl_5289.Size = New System.Drawing.Size(35, 15)
        Me.lbl_5289.TabIndex = 53
        Me.lbl_5289.Text = "5289"
        'lbl_5288
        Me.lbl_5288.AutoSize = True
        Me.lbl_5288.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5288.Location = New System.Drawing.Point(60, 160)
        Me.lbl_5288.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_5288.Name = "lbl_5288"
        Me.lbl_5288.Size = New System.Drawing.Size(35, 15)
        Me.lbl_5288.TabIndex = 52
        Me.lbl_5288.Text = "5288"
        'lbl_3450
        Me.lbl_3450.AutoSize = True
        Me.lbl_3450.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3450.Location = New System.Drawing.Point(60, 310)
        Me.lbl_3450.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_3450.Name = "lbl_3450"
        Me.lbl_3450.Size = New System.Drawing.Size(35, 15)
        Me.lbl_3450.TabIndex = 51
        Me.lbl_3450.Text = "3450"
        'lbl_6189
        Me.lbl_6189.AutoSize = True
        Me.lbl_6189.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_6189.Location = New System.Drawing.Point(120, 175)
        Me.lbl_6189.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_6189.Name = "lbl_6189"
        Me.lbl_6189.Size = New System.Drawing.Size(35, 15)
        Me.lbl_6189.TabIndex = 50
        Me.lbl_6189.Text = "6189"
        'lbl_6188
        Me.lbl_6188.AutoSize = True
        Me.lbl_6188.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_6188.Location = New System.Drawing.Point(60, 175)
        Me.lbl_6188.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_6188.Name = "lbl_6188"
        Me.lbl_6188.Size = New System.Drawing.Size(35, 15)
        Me.lbl_6188.TabIndex = 49
        Me.lbl_6188.Text = "6188"
        'lbl_5189
        Me.lbl_5189.AutoSize = True
        Me.lbl_5189.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5189.Location = New System.Drawing.Point(120, 145)
        Me.lbl_5189.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_5189.Name = "lbl_5189"
        Me.lbl_5189.Size = New System.Drawing.Size(35, 15)
        Me.lbl_5189.TabIndex = 48
        Me.lbl_5189.Text = "5189"
        'lbl_5188
        Me.lbl_5188.AutoSize = True
        Me.lbl_5188.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5188.Location = New System.Drawing.Point(60, 145)
        Me.lbl_5188.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_5188.Name = "lbl_5188"
        Me.lbl_5188.Size = New System.Drawing.Size(35, 15)
        Me.lbl_5188.TabIndex = 47
        Me.lbl_5188.Text = "5188"
        'lbl_2189
        Me.lbl_2189.AutoSize = True
        Me.lbl_2189.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2189.Location = New System.Drawing.Point(120, 130)
        Me.lbl_2189.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_2189.Name = "lbl_2189"
        Me.lbl_2189.Size = New System.Drawing.Size(35, 15)
        Me.lbl_2189.TabIndex = 46
        Me.lbl_2189.Text = "2189"
        'lbl_2188
        Me.lbl_2188.AutoSize = True
        Me.lbl_2188.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2188.Location = New System.Drawing.Point(60, 130)
        Me.lbl_2188.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_2188.Name = "lbl_2188"
        Me.lbl_2188.Size = New System.Drawing.Size(35, 15)
        Me.lbl_2188.TabIndex = 45
        Me.lbl_2188.Text = "2188"
        'lbl_1069
        Me.lbl_1069.AutoSize = True
        Me.lbl_1069.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1069.Location = New System.Drawing.Point(180, 250)
        Me.lbl_1069.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_1069.Name = "lbl_1069"
        Me.lbl_1069.Size = New System.Drawing.Size(35, 15)
        Me.lbl_1069.TabIndex = 44
        Me.lbl_1069.Text = "1069"
        'lbl_1068
        Me.lbl_1068.AutoSize = True
        Me.lbl_1068.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1068.Location = New System.Drawing.Point(120, 250)
        Me.lbl_1068.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_1068.Name = "lbl_1068"
        Me.lbl_1068.Size = New System.Drawing.Size(35, 15)
        Me.lbl_1068.TabIndex = 43
        Me.lbl_1068.Text = "1068"
        'lbl_1058
        Me.lbl_1058.AutoSize = True
        Me.lbl_1058.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1058.Location = New System.Drawing.Point(300, 235)
        Me.lbl_1058.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_1058.Name = "lbl_1058"
        Me.lbl_1058.Size = New System.Drawing.Size(35, 15)
        Me.lbl_1058.TabIndex = 42
        Me.lbl_1058.Text = "1058"
        'lbl_1057
        Me.lbl_1057.AutoSize = True
        Me.lbl_1057.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1057.Location = New System.Drawing.Point(240, 235)
        Me.lbl_1057.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_1057.Name = "lbl_1057"
        Me.lbl_1057.Size = New System.Drawing.Size(35, 15)
        Me.lbl_1057.TabIndex = 41
        Me.lbl_1057.Text = "1057"
        'lbl_1010
        Me.Model1010Label.AutoSize = True
        Me.Model1010Label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Model1010Label.Location = New System.Drawing.Point(60, 220)
        Me.Model1010Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Model1010Label.Name = "lbl_1010"
        Me.Model1010Label.Size = New System.Drawing.Size(35, 15)
        Me.Model1010Label.TabIndex = 39
        Me.Model1010Label.Text = "1010"
        'lbl_1189
        Me.Model1189Label.AutoSize = True
        Me.Model1189Label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Model1189Label.Location = New System.Drawing.Point(120, 115)
        Me.Model1189Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Model1189Label.Name = "lbl_1189"
        Me.Model1189Label.Size = New System.Drawing.Size(35, 15)
        Me.Model1189Label.TabIndex = 38
        Me.Model1189Label.Text = "1189"
        'lbl_1188
        Me.Model1188Label.AutoSize = True
        Me.Model1188Label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Model1188Label.Location = New System.Drawing.Point(60, 115)
        Me.Model1188Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Model1188Label.Name = "lbl_1188"
        Me.Model1188Label.Size = New System.Drawing.Size(35, 15)
        Me.Model1188Label.TabIndex = 37
        Me.Model1188Label.Text = "1188"
        'lbl_Controller
        Me.lbl_Controller.AutoSize = True
        Me.lbl_Controller.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Controller.Location = New System.Drawing.Point(30, 100)
        Me.lbl_Controller.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Controller.Name = "lbl_Controller"
        Me.lbl_Controller.Size = New System.Drawing.Size(68, 15)
        Me.lbl_Controller.TabIndex = 36
        Me.lbl_Controller.Text = "Controllers"
        'lbl_3016U
        Me.Model3016ULabel.AutoSize = True
        Me.Model3016ULabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Model3016ULabel.Location = New System.Drawing.Point(120, 295)
        Me.Model3016ULabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Model3016ULabel.Name = "lbl_3016U"
        Me.Model3016ULabel.Size = New System.Drawing.Size(44, 15)
        Me.Model3016ULabel.TabIndex = 31
        Me.Model3016ULabel.Text = "3016U"
        'lbl_4848
        Me.lbl_4848.AutoSize = True
        Me.lbl_4848.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4848.Location = New System.Drawing.Point(60, 355)
        Me.lbl_4848.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_4848.Name = "lbl_4848"
        Me.lbl_4848.Size = New System.Drawing.Size(35, 15)
        Me.lbl_4848.TabIndex = 30
        Me.lbl_4848.Text = "4848"
        'lbl_4000
        Me.lbl_4000.AutoSize = True
        Me.lbl_4000.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4000.Location = New System.Drawing.Point(30, 340)
        Me.lbl_4000.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_4000.Name = "lbl_4000"
        Me.lbl_4000.Size = New System.Drawing.Size(158, 15)
        Me.lbl_4000.TabIndex = 29
        Me.lbl_4000.Text = "4000 Series Time Switches"
        'lblOS
        Me.OSLabel.AutoSize = True
        Me.OSLabel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OSLabel.Location = New System.Drawing.Point(30, 45)
        Me.OSLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.OSLabel.Name = "lblOS"
        Me.OSLabel.Size = New System.Drawing.Size(211, 15)
        Me.OSLabel.TabIndex = 22
        Me.OSLabel.Text = "For Windows XP, 2000, 2003, Vista, 7"
        'lbl_3016
        Me.lbl_3016.AutoSize = True
        Me.lbl_3016.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3016.Location = New System.Drawing.Point(60, 295)
        Me.lbl_3016.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_3016.Name = "lbl_3016"
        Me.lbl_3016.Size = New System.Drawing.Size(35, 15)
        Me.lbl_3016.TabIndex = 28
        Me.lbl_3016.Text = "3016"
        'lbl_3000
        Me.lbl_3000.AutoSize = True
        Me.lbl_3000.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3000.Location = New System.Drawing.Point(30, 280)
        Me.lbl_3000.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_3000.Name = "lbl_3000"
        Me.lbl_3000.Size = New System.Drawing.Size(124, 15)
        Me.lbl_3000.TabIndex = 27
        Me.lbl_3000.Text = "3000 Series Modules"
        'lbl_1055S
        Me.lbl_1055S.AutoSize = True
        Me.lbl_1055S.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1055S.Location = New System.Drawing.Point(180, 235)
        Me.lbl_1055S.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_1055S.Name = "lbl_1055S"
        Me.lbl_1055S.Size = New System.Drawing.Size(43, 15)
        Me.lbl_1055S.TabIndex = 25
        Me.lbl_1055S.Text = "1055S"
        'lbl_1055
        Me.lbl_1055.AutoSize = True
        Me.lbl_1055.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1055.Location = New System.Drawing.Point(120, 235)
        Me.lbl_1055.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_1055.Name = "lbl_1055"
        Me.lbl_1055.Size = New System.Drawing.Size(35, 15)
        Me.lbl_1055.TabIndex = 24
        Me.lbl_1055.Text = "1055"
        'lbl_1060
        Me.lbl_1060.AutoSize = True
        Me.lbl_1060.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1060.Location = New System.Drawing.Point(60, 250)
        Me.lbl_1060.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_1060.Name = "lbl_1060"
        Me.lbl_1060.Size = New System.Drawing.Size(35, 15)
        Me.lbl_1060.TabIndex = 23
        Me.lbl_1060.Text = "1060"
        'lbl_1051
        Me.Model1051Label.AutoSize = True
        Me.Model1051Label.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Model1051Label.Location = New System.Drawing.Point(60, 235)
        Me.Model1051Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Model1051Label.Name = "lbl_1051"
        Me.Model1051Label.Size = New System.Drawing.Size(35, 15)
        Me.Model1051Label.TabIndex = 21
        Me.Model1051Label.Text = "1051"
        'picCOM
        Me.picCOM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCOM.Controls.Add(Me.grpDelay)
        Me.picCOM.Controls.Add(Me.grpTimeout)
        Me.picCOM.Controls.Add(Me.grpBaudRate)
        Me.picCOM.Controls.Add(Me.grpSettings)
        Me.picCOM.Controls.Add(Me.grpStationNo)
        Me.picCOM.Controls.Add(Me.grpModbus)
        Me.picCOM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picCOM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCOM.Location = New System.Drawing.Point(15, 221)
        Me.picCOM.Margin = New System.Windows.Forms.Padding(2)
        Me.picCOM.Name = "picCOM"
        Me.picCOM.Size = New System.Drawing.Size(123, 72)
        Me.picCOM.TabIndex = 14
        'grpDelay
        Me.grpDelay.Controls.Add(Me.lblMSec2)
        Me.grpDelay.Controls.Add(Me.txtDelay)
        Me.grpDelay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDelay.Location = New System.Drawing.Point(23, 299)
        Me.grpDelay.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDelay.Name = "grpDelay"
        Me.grpDelay.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDelay.Size = New System.Drawing.Size(203, 55)
        Me.grpDelay.TabIndex = 23
        Me.grpDelay.TabStop = False
        Me.grpDelay.Text = " Delay Between Polls "
        'lblMSec2
        Me.lblMSec2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSec2.Location = New System.Drawing.Point(102, 25)
        Me.lblMSec2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMSec2.Name = "lblMSec2"
        Me.lblMSec2.Size = New System.Drawing.Size(50, 15)
        Me.lblMSec2.TabIndex = 20
        Me.lblMSec2.Text = "ms"
        'txtDelay
        Me.txtDelay.Location = New System.Drawing.Point(45, 22)
        Me.txtDelay.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDelay.MaxLength = 3
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(52, 21)
        Me.txtDelay.TabIndex = 19
        Me.txtDelay.Text = "10"
        Me.ToolTip1.SetToolTip(Me.txtDelay, "0 ~ 999")
        'grpTimeout
        Me.grpTimeout.Controls.Add(Me.lblMSec1)
        Me.grpTimeout.Controls.Add(Me.txtTimeout)
        Me.grpTimeout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTimeout.Location = New System.Drawing.Point(23, 239)
        Me.grpTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTimeout.Name = "grpTimeout"
        Me.grpTimeout.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTimeout.Size = New System.Drawing.Size(203, 55)
        Me.grpTimeout.TabIndex = 22
        Me.grpTimeout.TabStop = False
        Me.grpTimeout.Text = " Response Timeout "
        'lblMSec1
        Me.lblMSec1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSec1.Location = New System.Drawing.Point(102, 25)
        Me.lblMSec1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMSec1.Name = "lblMSec1"
        Me.lblMSec1.Size = New System.Drawing.Size(50, 15)
        Me.lblMSec1.TabIndex = 20
        Me.lblMSec1.Text = "ms"
        'txtTimeout
        Me.txtTimeout.Location = New System.Drawing.Point(45, 22)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeout.MaxLength = 3
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(52, 21)
        Me.txtTimeout.TabIndex = 19
        Me.txtTimeout.Text = "80"
        Me.ToolTip1.SetToolTip(Me.txtTimeout, "0 ~ 999")
        'grpBaudRate
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate15)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate14)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate13)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate12)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate11)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate10)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate9)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate8)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate7)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate6)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate5)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate4)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate3)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate2)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate1)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate0)
        Me.grpBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBaudRate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpBaudRate.Location = New System.Drawing.Point(236, 18)
        Me.grpBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBaudRate.Name = "grpBaudRate"
        Me.grpBaudRate.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBaudRate.Size = New System.Drawing.Size(203, 217)
        Me.grpBaudRate.TabIndex = 21
        Me.grpBaudRate.TabStop = False
        Me.grpBaudRate.Text = " Baud Rate (bps) "
        'chkBaudRate15
        Me.chkBaudRate15.AutoSize = True
        Me.chkBaudRate15.Location = New System.Drawing.Point(188, 131)
        Me.chkBaudRate15.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate15.Name = "chkBaudRate15"
        Me.chkBaudRate15.Size = New System.Drawing.Size(75, 19)
        Me.chkBaudRate15.TabIndex = 15
        Me.chkBaudRate15.Text = "4500000"
        Me.chkBaudRate15.UseVisualStyleBackColor = True
        Me.chkBaudRate15.Visible = False
        'chkBaudRate14
        Me.chkBaudRate14.AutoSize = True
        Me.chkBaudRate14.Location = New System.Drawing.Point(188, 102)
        Me.chkBaudRate14.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate14.Name = "chkBaudRate14"
        Me.chkBaudRate14.Size = New System.Drawing.Size(75, 19)
        Me.chkBaudRate14.TabIndex = 14
        Me.chkBaudRate14.Text = "3686400"
        Me.chkBaudRate14.UseVisualStyleBackColor = True
        Me.chkBaudRate14.Visible = False
        'chkBaudRate13
        Me.chkBaudRate13.AutoSize = True
        Me.chkBaudRate13.Location = New System.Drawing.Point(188, 73)
        Me.chkBaudRate13.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate13.Name = "chkBaudRate13"
        Me.chkBaudRate13.Size = New System.Drawing.Size(75, 19)
        Me.chkBaudRate13.TabIndex = 13
        Me.chkBaudRate13.Text = "1843200"
        Me.chkBaudRate13.UseVisualStyleBackColor = True
        Me.chkBaudRate13.Visible = False
        'chkBaudRate12
        Me.chkBaudRate12.AutoSize = True
        Me.chkBaudRate12.Location = New System.Drawing.Point(109, 155)
        Me.chkBaudRate12.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate12.Name = "chkBaudRate12"
        Me.chkBaudRate12.Size = New System.Drawing.Size(68, 19)
        Me.chkBaudRate12.TabIndex = 12
        Me.chkBaudRate12.Text = "921600"
        Me.chkBaudRate12.UseVisualStyleBackColor = True
        'chkBaudRate11
        Me.chkBaudRate11.AutoSize = True
        Me.chkBaudRate11.Location = New System.Drawing.Point(109, 129)
        Me.chkBaudRate11.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate11.Name = "chkBaudRate11"
        Me.chkBaudRate11.Size = New System.Drawing.Size(68, 19)
        Me.chkBaudRate11.TabIndex = 11
        Me.chkBaudRate11.Text = "460800"
        Me.chkBaudRate11.UseVisualStyleBackColor = True
        'chkBaudRate10
        Me.chkBaudRate10.AutoSize = True
        Me.chkBaudRate10.Location = New System.Drawing.Point(109, 103)
        Me.chkBaudRate10.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate10.Name = "chkBaudRate10"
        Me.chkBaudRate10.Size = New System.Drawing.Size(68, 19)
        Me.chkBaudRate10.TabIndex = 10
        Me.chkBaudRate10.Text = "230400"
        Me.chkBaudRate10.UseVisualStyleBackColor = True
        'chkBaudRate9
        Me.chkBaudRate9.AutoSize = True
        Me.chkBaudRate9.Location = New System.Drawing.Point(109, 77)
        Me.chkBaudRate9.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate9.Name = "chkBaudRate9"
        Me.chkBaudRate9.Size = New System.Drawing.Size(68, 19)
        Me.chkBaudRate9.TabIndex = 9
        Me.chkBaudRate9.Text = "115200"
        Me.chkBaudRate9.UseVisualStyleBackColor = True
        'chkBaudRate8
        Me.chkBaudRate8.AutoSize = True
        Me.chkBaudRate8.Location = New System.Drawing.Point(109, 51)
        Me.chkBaudRate8.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate8.Name = "chkBaudRate8"
        Me.chkBaudRate8.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate8.TabIndex = 8
        Me.chkBaudRate8.Text = "57600"
        Me.chkBaudRate8.UseVisualStyleBackColor = True
        'chkBaudRate7
        Me.chkBaudRate7.AutoSize = True
        Me.chkBaudRate7.Location = New System.Drawing.Point(109, 25)
        Me.chkBaudRate7.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate7.Name = "chkBaudRate7"
        Me.chkBaudRate7.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate7.TabIndex = 7
        Me.chkBaudRate7.Text = "38400"
        Me.chkBaudRate7.UseVisualStyleBackColor = True
        'chkBaudRate6
        Me.chkBaudRate6.AutoSize = True
        Me.chkBaudRate6.Location = New System.Drawing.Point(26, 181)
        Me.chkBaudRate6.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate6.Name = "chkBaudRate6"
        Me.chkBaudRate6.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate6.TabIndex = 6
        Me.chkBaudRate6.Text = "28800"
        Me.chkBaudRate6.UseVisualStyleBackColor = True
        'chkBaudRate5
        Me.chkBaudRate5.AutoSize = True
        Me.chkBaudRate5.Location = New System.Drawing.Point(26, 155)
        Me.chkBaudRate5.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate5.Name = "chkBaudRate5"
        Me.chkBaudRate5.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate5.TabIndex = 5
        Me.chkBaudRate5.Text = "19200"
        Me.chkBaudRate5.UseVisualStyleBackColor = True
        'chkBaudRate4
        Me.chkBaudRate4.AutoSize = True
        Me.chkBaudRate4.Location = New System.Drawing.Point(26, 129)
        Me.chkBaudRate4.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate4.Name = "chkBaudRate4"
        Me.chkBaudRate4.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate4.TabIndex = 4
        Me.chkBaudRate4.Text = "14400"
        Me.chkBaudRate4.UseVisualStyleBackColor = True
        'chkBaudRate3
        Me.chkBaudRate3.AutoSize = True
        Me.chkBaudRate3.Location = New System.Drawing.Point(26, 103)
        Me.chkBaudRate3.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate3.Name = "chkBaudRate3"
        Me.chkBaudRate3.Size = New System.Drawing.Size(54, 19)
        Me.chkBaudRate3.TabIndex = 3
        Me.chkBaudRate3.Text = "9600"
        Me.chkBaudRate3.UseVisualStyleBackColor = True
        'chkBaudRate2
        Me.chkBaudRate2.AutoSize = True
        Me.chkBaudRate2.Location = New System.Drawing.Point(26, 77)
        Me.chkBaudRate2.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate2.Name = "chkBaudRate2"
        Me.chkBaudRate2.Size = New System.Drawing.Size(54, 19)
        Me.chkBaudRate2.TabIndex = 2
        Me.chkBaudRate2.Text = "4800"
        Me.chkBaudRate2.UseVisualStyleBackColor = True
        'chkBaudRate1
        Me.chkBaudRate1.AutoSize = True
        Me.chkBaudRate1.Location = New System.Drawing.Point(26, 51)
        Me.chkBaudRate1.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate1.Name = "chkBaudRate1"
        Me.chkBaudRate1.Size = New System.Drawing.Size(54, 19)
        Me.chkBaudRate1.TabIndex = 1
        Me.chkBaudRate1.Text = "2400"
        Me.chkBaudRate1.UseVisualStyleBackColor = True
        'chkBaudRate0
        Me.chkBaudRate0.AutoSize = True
        Me.chkBaudRate0.Location = New System.Drawing.Point(26, 25)
        Me.chkBaudRate0.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate0.Name = "chkBaudRate0"
        Me.chkBaudRate0.Size = New System.Drawing.Size(54, 19)
        Me.chkBaudRate0.TabIndex = 0
        Me.chkBaudRate0.Text = "1200"
        Me.chkBaudRate0.UseVisualStyleBackColor = True
        'grpSettings
        Me.grpSettings.Controls.Add(Me.radSettings5)
        Me.grpSettings.Controls.Add(Me.radSettings4)
        Me.grpSettings.Controls.Add(Me.radSettings3)
        Me.grpSettings.Controls.Add(Me.radSettings2)
        Me.grpSettings.Controls.Add(Me.radSettings1)
        Me.grpSettings.Controls.Add(Me.radSettings0)
        Me.grpSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSettings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpSettings.Location = New System.Drawing.Point(23, 158)
        Me.grpSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Padding = New System.Windows.Forms.Padding(2)
        Me.grpSettings.Size = New System.Drawing.Size(203, 76)
        Me.grpSettings.TabIndex = 21
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = " Settings "
        'radSettings5
        Me.radSettings5.AutoSize = True
        Me.radSettings5.Location = New System.Drawing.Point(137, 46)
        Me.radSettings5.Name = "radSettings5"
        Me.radSettings5.Size = New System.Drawing.Size(52, 19)
        Me.radSettings5.TabIndex = 17
        Me.radSettings5.Text = "o,8,2"
        Me.radSettings5.UseVisualStyleBackColor = True
        'radSettings4
        Me.radSettings4.AutoSize = True
        Me.radSettings4.Location = New System.Drawing.Point(78, 46)
        Me.radSettings4.Name = "radSettings4"
        Me.radSettings4.Size = New System.Drawing.Size(52, 19)
        Me.radSettings4.TabIndex = 16
        Me.radSettings4.Text = "e,8,2"
        Me.radSettings4.UseVisualStyleBackColor = True
        'radSettings3
        Me.radSettings3.AutoSize = True
        Me.radSettings3.Location = New System.Drawing.Point(19, 46)
        Me.radSettings3.Name = "radSettings3"
        Me.radSettings3.Size = New System.Drawing.Size(52, 19)
        Me.radSettings3.TabIndex = 15
        Me.radSettings3.Text = "n,8,2"
        Me.radSettings3.UseVisualStyleBackColor = True
        'radSettings2
        Me.radSettings2.AutoSize = True
        Me.radSettings2.Location = New System.Drawing.Point(137, 21)
        Me.radSettings2.Name = "radSettings2"
        Me.radSettings2.Size = New System.Drawing.Size(52, 19)
        Me.radSettings2.TabIndex = 14
        Me.radSettings2.Text = "o,8,1"
        Me.radSettings2.UseVisualStyleBackColor = True
        'radSettings1
        Me.radSettings1.AutoSize = True
        Me.radSettings1.Location = New System.Drawing.Point(78, 21)
        Me.radSettings1.Name = "radSettings1"
        Me.radSettings1.Size = New System.Drawing.Size(52, 19)
        Me.radSettings1.TabIndex = 13
        Me.radSettings1.Text = "e,8,1"
        Me.radSettings1.UseVisualStyleBackColor = True
        'radSettings0
        Me.radSettings0.AutoSize = True
        Me.radSettings0.Checked = True
        Me.radSettings0.Location = New System.Drawing.Point(19, 21)
        Me.radSettings0.Name = "radSettings0"
        Me.radSettings0.Size = New System.Drawing.Size(52, 19)
        Me.radSettings0.TabIndex = 12
        Me.radSettings0.TabStop = True
        Me.radSettings0.Text = "n,8,1"
        Me.radSettings0.UseVisualStyleBackColor = True
        'grpStationNo
        Me.grpStationNo.Controls.Add(Me.lblHex1)
        Me.grpStationNo.Controls.Add(Me.lblHex0)
        Me.grpStationNo.Controls.Add(Me.txtStation1)
        Me.grpStationNo.Controls.Add(Me.txtStation0)
        Me.grpStationNo.Controls.Add(Me.Label6)
        Me.grpStationNo.Controls.Add(Me.Label7)
        Me.grpStationNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStationNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpStationNo.Location = New System.Drawing.Point(23, 73)
        Me.grpStationNo.Margin = New System.Windows.Forms.Padding(2)
        Me.grpStationNo.Name = "grpStationNo"
        Me.grpStationNo.Padding = New System.Windows.Forms.Padding(2)
        Me.grpStationNo.Size = New System.Drawing.Size(203, 80)
        Me.grpStationNo.TabIndex = 21
        Me.grpStationNo.TabStop = False
        Me.grpStationNo.Text = " Station ID (0~255) "
        'lblHex1
        Me.lblHex1.AutoSize = True
        Me.lblHex1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex1.Location = New System.Drawing.Point(112, 52)
        Me.lblHex1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex1.Name = "lblHex1"
        Me.lblHex1.Size = New System.Drawing.Size(59, 15)
        Me.lblHex1.TabIndex = 19
        Me.lblHex1.Text = "(Hex : 05)"
        'lblHex0
        Me.lblHex0.AutoSize = True
        Me.lblHex0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex0.Location = New System.Drawing.Point(112, 26)
        Me.lblHex0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex0.Name = "lblHex0"
        Me.lblHex0.Size = New System.Drawing.Size(59, 15)
        Me.lblHex0.TabIndex = 18
        Me.lblHex0.Text = "(Hex : 00)"
        'txtStation1
        Me.txtStation1.Location = New System.Drawing.Point(62, 49)
        Me.txtStation1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStation1.MaxLength = 3
        Me.txtStation1.Name = "txtStation1"
        Me.txtStation1.Size = New System.Drawing.Size(41, 21)
        Me.txtStation1.TabIndex = 17
        Me.txtStation1.Text = "10"
        'txtStation0
        Me.txtStation0.Location = New System.Drawing.Point(62, 22)
        Me.txtStation0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStation0.MaxLength = 3
        Me.txtStation0.Name = "txtStation0"
        Me.txtStation0.Size = New System.Drawing.Size(41, 21)
        Me.txtStation0.TabIndex = 16
        Me.txtStation0.Text = "0"
        'Label6
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 52)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 15)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "To"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label7
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 25)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "From"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'grpModbus
        Me.grpModbus.Controls.Add(Me.chkModbus1)
        Me.grpModbus.Controls.Add(Me.chkModbus0)
        Me.grpModbus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpModbus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpModbus.Location = New System.Drawing.Point(23, 18)
        Me.grpModbus.Margin = New System.Windows.Forms.Padding(2)
        Me.grpModbus.Name = "grpModbus"
        Me.grpModbus.Padding = New System.Windows.Forms.Padding(2)
        Me.grpModbus.Size = New System.Drawing.Size(203, 50)
        Me.grpModbus.TabIndex = 20
        Me.grpModbus.TabStop = False
        Me.grpModbus.Text = " Modbus "
        'chkModbus1
        Me.chkModbus1.AutoSize = True
        Me.chkModbus1.Location = New System.Drawing.Point(114, 23)
        Me.chkModbus1.Margin = New System.Windows.Forms.Padding(2)
        Me.chkModbus1.Name = "chkModbus1"
        Me.chkModbus1.Size = New System.Drawing.Size(56, 19)
        Me.chkModbus1.TabIndex = 1
        Me.chkModbus1.Text = "ASCII"
        Me.chkModbus1.UseVisualStyleBackColor = True
        'chkModbus0
        Me.chkModbus0.AutoSize = True
        Me.chkModbus0.Checked = True
        Me.chkModbus0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkModbus0.Location = New System.Drawing.Point(32, 23)
        Me.chkModbus0.Margin = New System.Windows.Forms.Padding(2)
        Me.chkModbus0.Name = "chkModbus0"
        Me.chkModbus0.Size = New System.Drawing.Size(51, 19)
        Me.chkModbus0.TabIndex = 0
        Me.chkModbus0.Text = "RTU"
        Me.chkModbus0.UseVisualStyleBackColor = True
        'TimerDisplay
        Me.TimerDisplay.Interval = 500
        'picModule
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.SSTabRFValue)
        Me.picModule.Controls.Add(Me.grpAudio)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Controls.Add(Me.grpARController)
        Me.picModule.Controls.Add(Me.grpAI_BurnOutSignal)
        Me.picModule.Controls.Add(Me.grpAI)
        Me.picModule.Controls.Add(Me.grpAO)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.GridControllerCOM)
        Me.picModule.Controls.Add(Me.grpTimeSwitch)
        Me.picModule.Controls.Add(Me.grpDO)
        Me.picModule.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picModule.Location = New System.Drawing.Point(376, 65)
        Me.picModule.Margin = New System.Windows.Forms.Padding(2)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(640, 623)
        Me.picModule.TabIndex = 15
        'SSTabRFValue
        Me.SSTabRFValue.Controls.Add(Me.TabCounter)
        Me.SSTabRFValue.Controls.Add(Me.TabTimer)
        Me.SSTabRFValue.Controls.Add(Me.TabSC)
        Me.SSTabRFValue.Controls.Add(Me.TabControlMode)
        Me.SSTabRFValue.Controls.Add(Me.TabControlButton)
        Me.SSTabRFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabRFValue.Location = New System.Drawing.Point(10, 499)
        Me.SSTabRFValue.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabRFValue.Name = "SSTabRFValue"
        Me.SSTabRFValue.SelectedIndex = 0
        Me.SSTabRFValue.Size = New System.Drawing.Size(512, 122)
        Me.SSTabRFValue.TabIndex = 30
        'TabCounter
        Me.TabCounter.BackColor = System.Drawing.SystemColors.Control
        Me.TabCounter.Controls.Add(Me.lblRFSettings12)
        Me.TabCounter.Controls.Add(Me.lblRFSettings11)
        Me.TabCounter.Controls.Add(Me.btnRFMoreInfo1)
        Me.TabCounter.Controls.Add(Me.Label73)
        Me.TabCounter.Controls.Add(Me.Label74)
        Me.TabCounter.Controls.Add(Me.Label75)
        Me.TabCounter.Controls.Add(Me.Label77)
        Me.TabCounter.Controls.Add(Me.txtCounter12)
        Me.TabCounter.Controls.Add(Me.txtCounter13)
        Me.TabCounter.Controls.Add(Me.txtCounter14)
        Me.TabCounter.Controls.Add(Me.txtCounter15)
        Me.TabCounter.Controls.Add(Me.Label76)
        Me.TabCounter.Controls.Add(Me.Label78)
        Me.TabCounter.Controls.Add(Me.Label79)
        Me.TabCounter.Controls.Add(Me.txtCounter8)
        Me.TabCounter.Controls.Add(Me.txtCounter9)
        Me.TabCounter.Controls.Add(Me.txtCounter10)
        Me.TabCounter.Controls.Add(Me.txtCounter11)
        Me.TabCounter.Controls.Add(Me.Label80)
        Me.TabCounter.Controls.Add(Me.Label68)
        Me.TabCounter.Controls.Add(Me.Label69)
        Me.TabCounter.Controls.Add(Me.Label70)
        Me.TabCounter.Controls.Add(Me.Label66)
        Me.TabCounter.Controls.Add(Me.txtCounter4)
        Me.TabCounter.Controls.Add(Me.txtCounter5)
        Me.TabCounter.Controls.Add(Me.txtCounter6)
        Me.TabCounter.Controls.Add(Me.txtCounter7)
        Me.TabCounter.Controls.Add(Me.Label71)
        Me.TabCounter.Controls.Add(Me.Label67)
        Me.TabCounter.Controls.Add(Me.Label65)
        Me.TabCounter.Controls.Add(Me.txtCounter0)
        Me.TabCounter.Controls.Add(Me.txtCounter1)
        Me.TabCounter.Controls.Add(Me.txtCounter2)
        Me.TabCounter.Controls.Add(Me.txtCounter3)
        Me.TabCounter.Controls.Add(Me.Label64)
        Me.TabCounter.Controls.Add(Me.cmdRFSettings1)
        Me.TabCounter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabCounter.Location = New System.Drawing.Point(4, 24)
        Me.TabCounter.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCounter.Name = "TabCounter"
        Me.TabCounter.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCounter.Size = New System.Drawing.Size(504, 94)
        Me.TabCounter.TabIndex = 0
        Me.TabCounter.Text = "Current Values of Counters"
        'lblRFSettings12
        Me.lblRFSettings12.AutoSize = True
        Me.lblRFSettings12.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings12.Location = New System.Drawing.Point(416, 26)
        Me.lblRFSettings12.Name = "lblRFSettings12"
        Me.lblRFSettings12.Size = New System.Drawing.Size(46, 14)
        Me.lblRFSettings12.TabIndex = 152
        Me.lblRFSettings12.Text = "Diagram"
        'lblRFSettings11
        Me.lblRFSettings11.AutoSize = True
        Me.lblRFSettings11.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings11.Location = New System.Drawing.Point(416, 13)
        Me.lblRFSettings11.Name = "lblRFSettings11"
        Me.lblRFSettings11.Size = New System.Drawing.Size(59, 14)
        Me.lblRFSettings11.TabIndex = 151
        Me.lblRFSettings11.Text = "Logic Gate"
        'btnRFMoreInfo1
        Me.btnRFMoreInfo1.Image = CType(resources.GetObject("btnRFMoreInfo1.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo1.Location = New System.Drawing.Point(459, 45)
        Me.btnRFMoreInfo1.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo1.Name = "btnRFMoreInfo1"
        Me.btnRFMoreInfo1.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo1.TabIndex = 150
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo1, "More information")
        Me.btnRFMoreInfo1.UseVisualStyleBackColor = True
        'Label73
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(20, 53)
        Me.Label73.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(34, 14)
        Me.Label73.TabIndex = 144
        Me.Label73.Text = "C(15)"
        'Label74
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(70, 53)
        Me.Label74.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(34, 14)
        Me.Label74.TabIndex = 143
        Me.Label74.Text = "C(14)"
        'Label75
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(119, 53)
        Me.Label75.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label75.Name = "Label75"
    End Sub

End Class
