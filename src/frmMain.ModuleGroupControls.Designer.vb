Option Strict Off
Option Explicit On
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports System.Drawing.Color

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmdRFWrite.Image = CType(resources.GetObject("cmdRFWrite.Image"), System.Drawing.Image)
        Me.cmdRFWrite.Location = New System.Drawing.Point(27, 26)
        Me.cmdRFWrite.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFWrite.Name = "cmdRFWrite"
        Me.cmdRFWrite.Size = New System.Drawing.Size(42, 38)
        Me.cmdRFWrite.TabIndex = 35
        Me.cmdRFWrite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdRFWrite, "Write to flash")
        Me.cmdRFWrite.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmdRFControlModeRestore)
        Me.GroupBox7.Controls.Add(Me.cmdRFControlModeUpdate)
        Me.GroupBox7.Controls.Add(Me.optSpecial)
        Me.GroupBox7.Controls.Add(Me.optLogicalGate)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Size = New System.Drawing.Size(251, 80)
        Me.GroupBox7.TabIndex = 63
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " Control mode "
        '
        'cmdRFControlModeRestore
        '
        Me.cmdRFControlModeRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFControlModeRestore.Location = New System.Drawing.Point(170, 16)
        Me.cmdRFControlModeRestore.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFControlModeRestore.Name = "cmdRFControlModeRestore"
        Me.cmdRFControlModeRestore.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFControlModeRestore.TabIndex = 59
        Me.cmdRFControlModeRestore.Text = "Restore"
        Me.cmdRFControlModeRestore.UseVisualStyleBackColor = True
        '
        'cmdRFControlModeUpdate
        '
        Me.cmdRFControlModeUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFControlModeUpdate.Location = New System.Drawing.Point(170, 44)
        Me.cmdRFControlModeUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFControlModeUpdate.Name = "cmdRFControlModeUpdate"
        Me.cmdRFControlModeUpdate.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFControlModeUpdate.TabIndex = 58
        Me.cmdRFControlModeUpdate.Text = "Update"
        Me.cmdRFControlModeUpdate.UseVisualStyleBackColor = True
        '
        'optSpecial
        '
        Me.optSpecial.AutoSize = True
        Me.optSpecial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpecial.Location = New System.Drawing.Point(23, 47)
        Me.optSpecial.Margin = New System.Windows.Forms.Padding(2)
        Me.optSpecial.Name = "optSpecial"
        Me.optSpecial.Size = New System.Drawing.Size(101, 19)
        Me.optSpecial.TabIndex = 38
        Me.optSpecial.Text = "Special mode"
        Me.optSpecial.UseVisualStyleBackColor = True
        '
        'optLogicalGate
        '
        Me.optLogicalGate.AutoSize = True
        Me.optLogicalGate.Checked = True
        Me.optLogicalGate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLogicalGate.Location = New System.Drawing.Point(23, 24)
        Me.optLogicalGate.Margin = New System.Windows.Forms.Padding(2)
        Me.optLogicalGate.Name = "optLogicalGate"
        Me.optLogicalGate.Size = New System.Drawing.Size(127, 19)
        Me.optLogicalGate.TabIndex = 37
        Me.optLogicalGate.TabStop = True
        Me.optLogicalGate.Text = "Logical gate mode"
        Me.optLogicalGate.UseVisualStyleBackColor = True
        '
        'TabControlButton
        '
        Me.TabControlButton.BackColor = System.Drawing.SystemColors.Control
        Me.TabControlButton.Controls.Add(Me.lblRFSettings52)
        Me.TabControlButton.Controls.Add(Me.lblRFSettings51)
        Me.TabControlButton.Controls.Add(Me.btnRFMoreInfo5)
        Me.TabControlButton.Controls.Add(Me.cmdRFSettings5)
        Me.TabControlButton.Controls.Add(Me.GroupBox8)
        Me.TabControlButton.Location = New System.Drawing.Point(4, 24)
        Me.TabControlButton.Name = "TabControlButton"
        Me.TabControlButton.Size = New System.Drawing.Size(504, 94)
        Me.TabControlButton.TabIndex = 4
        Me.TabControlButton.Text = "Button Control"
        '
        'lblRFSettings52
        '
        Me.lblRFSettings52.AutoSize = True
        Me.lblRFSettings52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFSettings52.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings52.Location = New System.Drawing.Point(416, 26)
        Me.lblRFSettings52.Name = "lblRFSettings52"
        Me.lblRFSettings52.Size = New System.Drawing.Size(46, 14)
        Me.lblRFSettings52.TabIndex = 158
        Me.lblRFSettings52.Text = "Diagram"
        '
        'lblRFSettings51
        '
        Me.lblRFSettings51.AutoSize = True
        Me.lblRFSettings51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFSettings51.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings51.Location = New System.Drawing.Point(416, 13)
        Me.lblRFSettings51.Name = "lblRFSettings51"
        Me.lblRFSettings51.Size = New System.Drawing.Size(59, 14)
        Me.lblRFSettings51.TabIndex = 157
        Me.lblRFSettings51.Text = "Logic Gate"
        '
        'btnRFMoreInfo5
        '
        Me.btnRFMoreInfo5.Image = CType(resources.GetObject("btnRFMoreInfo5.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo5.Location = New System.Drawing.Point(459, 45)
        Me.btnRFMoreInfo5.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo5.Name = "btnRFMoreInfo5"
        Me.btnRFMoreInfo5.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo5.TabIndex = 156
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo5, "More information")
        Me.btnRFMoreInfo5.UseVisualStyleBackColor = True
        '
        'cmdRFSettings5
        '
        Me.cmdRFSettings5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings5.Image = CType(resources.GetObject("cmdRFSettings5.Image"), System.Drawing.Image)
        Me.cmdRFSettings5.Location = New System.Drawing.Point(419, 45)
        Me.cmdRFSettings5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings5.Name = "cmdRFSettings5"
        Me.cmdRFSettings5.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings5.TabIndex = 155
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings5, "Logic gate diagram")
        Me.cmdRFSettings5.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cmdRFButtonRestore)
        Me.GroupBox8.Controls.Add(Me.cmdRFButtonUpdate)
        Me.GroupBox8.Controls.Add(Me.optRunWithoutButton)
        Me.GroupBox8.Controls.Add(Me.optRunWithButton)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Size = New System.Drawing.Size(272, 80)
        Me.GroupBox8.TabIndex = 64
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " Logic Gat Run mode "
        '
        'cmdRFButtonRestore
        '
        Me.cmdRFButtonRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFButtonRestore.Location = New System.Drawing.Point(190, 16)
        Me.cmdRFButtonRestore.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFButtonRestore.Name = "cmdRFButtonRestore"
        Me.cmdRFButtonRestore.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFButtonRestore.TabIndex = 59
        Me.cmdRFButtonRestore.Text = "Restore"
        Me.cmdRFButtonRestore.UseVisualStyleBackColor = True
        '
        'cmdRFButtonUpdate
        '
        Me.cmdRFButtonUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFButtonUpdate.Location = New System.Drawing.Point(190, 44)
        Me.cmdRFButtonUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFButtonUpdate.Name = "cmdRFButtonUpdate"
        Me.cmdRFButtonUpdate.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFButtonUpdate.TabIndex = 58
        Me.cmdRFButtonUpdate.Text = "Update"
        Me.cmdRFButtonUpdate.UseVisualStyleBackColor = True
        '
        'optRunWithoutButton
        '
        Me.optRunWithoutButton.AutoSize = True
        Me.optRunWithoutButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRunWithoutButton.Location = New System.Drawing.Point(23, 47)
        Me.optRunWithoutButton.Margin = New System.Windows.Forms.Padding(2)
        Me.optRunWithoutButton.Name = "optRunWithoutButton"
        Me.optRunWithoutButton.Size = New System.Drawing.Size(156, 19)
        Me.optRunWithoutButton.TabIndex = 38
        Me.optRunWithoutButton.Text = "Start/stop without button"
        Me.optRunWithoutButton.UseVisualStyleBackColor = True
        '
        'optRunWithButton
        '
        Me.optRunWithButton.AutoSize = True
        Me.optRunWithButton.Checked = True
        Me.optRunWithButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRunWithButton.Location = New System.Drawing.Point(23, 24)
        Me.optRunWithButton.Margin = New System.Windows.Forms.Padding(2)
        Me.optRunWithButton.Name = "optRunWithButton"
        Me.optRunWithButton.Size = New System.Drawing.Size(139, 19)
        Me.optRunWithButton.TabIndex = 37
        Me.optRunWithButton.TabStop = True
        Me.optRunWithButton.Text = "Start/stop with button"
        Me.optRunWithButton.UseVisualStyleBackColor = True
        '
        'grpAudio
        '
        Me.grpAudio.Controls.Add(Me.Label34)
        Me.grpAudio.Controls.Add(Me.cmdAudioSettings)
        Me.grpAudio.Controls.Add(Me.Label35)
        Me.grpAudio.Controls.Add(Me.txtSection)
        Me.grpAudio.Controls.Add(Me.cmdLouder)
        Me.grpAudio.Controls.Add(Me.cmdStopSec)
        Me.grpAudio.Controls.Add(Me.cmdCycle)
        Me.grpAudio.Controls.Add(Me.cmdPlaySec)
        Me.grpAudio.Controls.Add(Me.cmdSofter)
        Me.grpAudio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAudio.Location = New System.Drawing.Point(13, 447)
        Me.grpAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.grpAudio.Name = "grpAudio"
        Me.grpAudio.Padding = New System.Windows.Forms.Padding(2)
        Me.grpAudio.Size = New System.Drawing.Size(509, 62)
        Me.grpAudio.TabIndex = 25
        Me.grpAudio.TabStop = False
        Me.grpAudio.Text = " Audio Panel "
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(342, 28)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(92, 15)
        Me.Label34.TabIndex = 93
        Me.Label34.Text = "Audio Settings :"
        '
        'cmdAudioSettings
        '
        Me.cmdAudioSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAudioSettings.Image = CType(resources.GetObject("cmdAudioSettings.Image"), System.Drawing.Image)
        Me.cmdAudioSettings.Location = New System.Drawing.Point(436, 19)
        Me.cmdAudioSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAudioSettings.Name = "cmdAudioSettings"
        Me.cmdAudioSettings.Size = New System.Drawing.Size(32, 32)
        Me.cmdAudioSettings.TabIndex = 92
        Me.ToolTip1.SetToolTip(Me.cmdAudioSettings, "Audio settings")
        Me.cmdAudioSettings.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(23, 28)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(54, 15)
        Me.Label35.TabIndex = 91
        Me.Label35.Text = "Section :"
        '
        'txtSection
        '
        Me.txtSection.Location = New System.Drawing.Point(79, 25)
        Me.txtSection.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(54, 21)
        Me.txtSection.TabIndex = 90
        '
        'cmdLouder
        '
        Me.cmdLouder.Image = CType(resources.GetObject("cmdLouder.Image"), System.Drawing.Image)
        Me.cmdLouder.Location = New System.Drawing.Point(236, 19)
        Me.cmdLouder.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdLouder.Name = "cmdLouder"
        Me.cmdLouder.Size = New System.Drawing.Size(32, 32)
        Me.cmdLouder.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.cmdLouder, "Spaker louder")
        Me.cmdLouder.UseVisualStyleBackColor = True
        '
        'cmdStopSec
        '
        Me.cmdStopSec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStopSec.Image = CType(resources.GetObject("cmdStopSec.Image"), System.Drawing.Image)
        Me.cmdStopSec.Location = New System.Drawing.Point(206, 19)
        Me.cmdStopSec.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdStopSec.Name = "cmdStopSec"
        Me.cmdStopSec.Size = New System.Drawing.Size(32, 32)
        Me.cmdStopSec.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.cmdStopSec, "Stop")
        Me.cmdStopSec.UseVisualStyleBackColor = True
        '
        'cmdCycle
        '
        Me.cmdCycle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCycle.Image = CType(resources.GetObject("cmdCycle.Image"), System.Drawing.Image)
        Me.cmdCycle.Location = New System.Drawing.Point(175, 19)
        Me.cmdCycle.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdCycle.Name = "cmdCycle"
        Me.cmdCycle.Size = New System.Drawing.Size(32, 32)
        Me.cmdCycle.TabIndex = 87
        Me.ToolTip1.SetToolTip(Me.cmdCycle, "Repeat")
        Me.cmdCycle.UseVisualStyleBackColor = True
        '
        'cmdPlaySec
        '
        Me.cmdPlaySec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlaySec.Image = CType(resources.GetObject("cmdPlaySec.Image"), System.Drawing.Image)
        Me.cmdPlaySec.Location = New System.Drawing.Point(144, 19)
        Me.cmdPlaySec.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdPlaySec.Name = "cmdPlaySec"
        Me.cmdPlaySec.Size = New System.Drawing.Size(32, 32)
        Me.cmdPlaySec.TabIndex = 86
        Me.ToolTip1.SetToolTip(Me.cmdPlaySec, "Play")
        Me.cmdPlaySec.UseVisualStyleBackColor = True
        '
        'cmdSofter
        '
        Me.cmdSofter.Image = CType(resources.GetObject("cmdSofter.Image"), System.Drawing.Image)
        Me.cmdSofter.Location = New System.Drawing.Point(268, 19)
        Me.cmdSofter.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSofter.Name = "cmdSofter"
        Me.cmdSofter.Size = New System.Drawing.Size(32, 32)
        Me.cmdSofter.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.cmdSofter, "Speaker softer")
        Me.cmdSofter.UseVisualStyleBackColor = True
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.lblMS)
        Me.grpARModules.Controls.Add(Me.txtRFWait)
        Me.grpARModules.Controls.Add(Me.lblRFWait)
        Me.grpARModules.Controls.Add(Me.TextBox1)
        Me.grpARModules.Controls.Add(Me.Label63)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.Label26)
        Me.grpARModules.Controls.Add(Me.txtCSEnable)
        Me.grpARModules.Controls.Add(Me.txtCSFlag)
        Me.grpARModules.Controls.Add(Me.cmdUpdateModuleCommParameter)
        Me.grpARModules.Controls.Add(Me.Label25)
        Me.grpARModules.Controls.Add(Me.txtVer)
        Me.grpARModules.Controls.Add(Me.cboProtocol)
        Me.grpARModules.Controls.Add(Me.Label23)
        Me.grpARModules.Controls.Add(Me.cboStopBits)
        Me.grpARModules.Controls.Add(Me.Label24)
        Me.grpARModules.Controls.Add(Me.cboParity)
        Me.grpARModules.Controls.Add(Me.Label22)
        Me.grpARModules.Controls.Add(Me.cboBaudRate)
        Me.grpARModules.Controls.Add(Me.Label5)
        Me.grpARModules.Controls.Add(Me.Label1)
        Me.grpARModules.Controls.Add(Me.Label2)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.Label3)
        Me.grpARModules.Controls.Add(Me.Label4)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 71)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(233, 50)
        Me.grpARModules.TabIndex = 21
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " AR-1056 Modbus "
        '
        'lblMS
        '
        Me.lblMS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMS.Location = New System.Drawing.Point(179, 189)
        Me.lblMS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMS.Name = "lblMS"
        Me.lblMS.Size = New System.Drawing.Size(26, 15)
        Me.lblMS.TabIndex = 41
        Me.lblMS.Text = "ms"
        Me.lblMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFWait
        '
        Me.txtRFWait.Enabled = False
        Me.txtRFWait.Location = New System.Drawing.Point(88, 186)
        Me.txtRFWait.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFWait.MaxLength = 5
        Me.txtRFWait.Name = "txtRFWait"
        Me.txtRFWait.Size = New System.Drawing.Size(89, 21)
        Me.txtRFWait.TabIndex = 39
        Me.txtRFWait.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtRFWait, "0 ~ 65535")
        '
        'lblRFWait
        '
        Me.lblRFWait.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFWait.Location = New System.Drawing.Point(16, 189)
        Me.lblRFWait.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFWait.Name = "lblRFWait"
        Me.lblRFWait.Size = New System.Drawing.Size(71, 15)
        Me.lblRFWait.TabIndex = 40
        Me.lblRFWait.Text = "Wait Time :"
        Me.lblRFWait.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(88, 103)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(114, 21)
        Me.TextBox1.TabIndex = 37
        Me.TextBox1.Text = "8"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(16, 106)
        Me.Label63.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(71, 15)
        Me.Label63.TabIndex = 38
        Me.Label63.Text = "Data Bit :"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUp
        '
        Me.cmdUp.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(202, 18)
        Me.cmdUp.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(17, 14)
        Me.cmdUp.TabIndex = 35
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(202, 30)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 36
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(160, 20)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 17
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(9, 287)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(127, 15)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "Comm Safety Flag :"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCSEnable
        '
        Me.txtCSEnable.Enabled = False
        Me.txtCSEnable.Location = New System.Drawing.Point(137, 284)
        Me.txtCSEnable.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSEnable.Name = "txtCSEnable"
        Me.txtCSEnable.Size = New System.Drawing.Size(65, 21)
        Me.txtCSEnable.TabIndex = 33
        '
        'txtCSFlag
        '
        Me.txtCSFlag.Enabled = False
        Me.txtCSFlag.Location = New System.Drawing.Point(26, 257)
        Me.txtCSFlag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSFlag.Name = "txtCSFlag"
        Me.txtCSFlag.Size = New System.Drawing.Size(176, 21)
        Me.txtCSFlag.TabIndex = 32
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(142, 212)
        Me.cmdUpdateModuleCommParameter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateModuleCommParameter.Name = "cmdUpdateModuleCommParameter"
        Me.cmdUpdateModuleCommParameter.Size = New System.Drawing.Size(60, 28)
        Me.cmdUpdateModuleCommParameter.TabIndex = 31
        Me.cmdUpdateModuleCommParameter.Text = "Update"
        Me.cmdUpdateModuleCommParameter.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(16, 218)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 15)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "Firmware :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVer
        '
        Me.txtVer.Enabled = False
        Me.txtVer.Location = New System.Drawing.Point(88, 215)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Location = New System.Drawing.Point(88, 158)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 28
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 161)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 15)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Protocol :"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStopBits
        '
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Location = New System.Drawing.Point(88, 129)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 26
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(16, 132)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 15)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Stop Bit :"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboParity
        '
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Location = New System.Drawing.Point(88, 74)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(16, 78)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 15)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "Parity :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBaudRate
        '
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Location = New System.Drawing.Point(88, 46)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(132, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 15)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Dec"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 241)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 15)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "The Last Modified Time :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(67, 23)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(95, 20)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Baud Rate :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 23)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Station :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpARController
        '
        Me.grpARController.Controls.Add(Me.txtStop1188)
        Me.grpARController.Controls.Add(Me.Label103)
        Me.grpARController.Controls.Add(Me.txtProtocol1188)
        Me.grpARController.Controls.Add(Me.txtData1188)
        Me.grpARController.Controls.Add(Me.txtParity1188)
        Me.grpARController.Controls.Add(Me.txtDec1188)
        Me.grpARController.Controls.Add(Me.txtBaudRate1188)
        Me.grpARController.Controls.Add(Me.Label104)
        Me.grpARController.Controls.Add(Me.txtVer1188)
        Me.grpARController.Controls.Add(Me.Label105)
        Me.grpARController.Controls.Add(Me.Label106)
        Me.grpARController.Controls.Add(Me.Label107)
        Me.grpARController.Controls.Add(Me.Label108)
        Me.grpARController.Controls.Add(Me.Label109)
        Me.grpARController.Controls.Add(Me.txtHex1188)
        Me.grpARController.Controls.Add(Me.Label110)
        Me.grpARController.Controls.Add(Me.Label111)
        Me.grpARController.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARController.Location = New System.Drawing.Point(13, 12)
        Me.grpARController.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARController.Name = "grpARController"
        Me.grpARController.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARController.Size = New System.Drawing.Size(233, 50)
        Me.grpARController.TabIndex = 31
        Me.grpARController.TabStop = False
        Me.grpARController.Text = " AR-1188 Modbus "
        '
        'txtStop1188
        '
        Me.txtStop1188.Enabled = False
        Me.txtStop1188.Location = New System.Drawing.Point(96, 169)
        Me.txtStop1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStop1188.Name = "txtStop1188"
        Me.txtStop1188.Size = New System.Drawing.Size(114, 21)
        Me.txtStop1188.TabIndex = 43
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(24, 172)
        Me.Label103.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(71, 15)
        Me.Label103.TabIndex = 54
        Me.Label103.Text = "Stop Bit :"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProtocol1188
        '
        Me.txtProtocol1188.Enabled = False
        Me.txtProtocol1188.Location = New System.Drawing.Point(96, 204)
        Me.txtProtocol1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtProtocol1188.Name = "txtProtocol1188"
        Me.txtProtocol1188.Size = New System.Drawing.Size(114, 21)
        Me.txtProtocol1188.TabIndex = 44
        '
        'txtData1188
        '
        Me.txtData1188.Enabled = False
        Me.txtData1188.Location = New System.Drawing.Point(96, 134)
        Me.txtData1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtData1188.Name = "txtData1188"
        Me.txtData1188.Size = New System.Drawing.Size(114, 21)
        Me.txtData1188.TabIndex = 42
        '
        'txtParity1188
        '
        Me.txtParity1188.Enabled = False
        Me.txtParity1188.Location = New System.Drawing.Point(96, 98)
        Me.txtParity1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtParity1188.Name = "txtParity1188"
        Me.txtParity1188.Size = New System.Drawing.Size(114, 21)
        Me.txtParity1188.TabIndex = 41
        '
        'txtDec1188
        '
        Me.txtDec1188.Enabled = False
        Me.txtDec1188.Location = New System.Drawing.Point(168, 29)
        Me.txtDec1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec1188.Name = "txtDec1188"
        Me.txtDec1188.Size = New System.Drawing.Size(41, 21)
        Me.txtDec1188.TabIndex = 39
        '
        'txtBaudRate1188
        '
        Me.txtBaudRate1188.Enabled = False
        Me.txtBaudRate1188.Location = New System.Drawing.Point(96, 64)
        Me.txtBaudRate1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBaudRate1188.Name = "txtBaudRate1188"
        Me.txtBaudRate1188.Size = New System.Drawing.Size(114, 21)
        Me.txtBaudRate1188.TabIndex = 40
        '
        'Label104
        '
        Me.Label104.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(24, 242)
        Me.Label104.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(71, 15)
        Me.Label104.TabIndex = 53
        Me.Label104.Text = "Firmware :"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVer1188
        '
        Me.txtVer1188.Enabled = False
        Me.txtVer1188.Location = New System.Drawing.Point(96, 239)
        Me.txtVer1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer1188.Name = "txtVer1188"
        Me.txtVer1188.Size = New System.Drawing.Size(54, 21)
        Me.txtVer1188.TabIndex = 45
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(24, 207)
        Me.Label105.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(71, 15)
        Me.Label105.TabIndex = 52
        Me.Label105.Text = "Protocol :"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(24, 137)
        Me.Label106.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(71, 15)
        Me.Label106.TabIndex = 51
        Me.Label106.Text = "Data Bit :"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(24, 101)
        Me.Label107.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(71, 15)
        Me.Label107.TabIndex = 50
        Me.Label107.Text = "Parity :"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(140, 32)
        Me.Label108.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(29, 15)
        Me.Label108.TabIndex = 49
        Me.Label108.Text = "Dec"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(74, 32)
        Me.Label109.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(28, 15)
        Me.Label109.TabIndex = 48
        Me.Label109.Text = "Hex"
        '
        'txtHex1188
        '
        Me.txtHex1188.Enabled = False
        Me.txtHex1188.Location = New System.Drawing.Point(103, 29)
        Me.txtHex1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex1188.Name = "txtHex1188"
        Me.txtHex1188.Size = New System.Drawing.Size(34, 21)
        Me.txtHex1188.TabIndex = 38
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(24, 67)
        Me.Label110.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(71, 15)
        Me.Label110.TabIndex = 47
        Me.Label110.Text = "Baud Rate :"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(24, 32)
        Me.Label111.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(51, 15)
        Me.Label111.TabIndex = 46
        Me.Label111.Text = "Station :"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAI_BurnOutSignal
        '
        Me.grpAI_BurnOutSignal.Controls.Add(Me.lblAI_BO_Signal6)
        Me.grpAI_BurnOutSignal.Controls.Add(Me.txtAI_BO_Signal6)
        Me.grpAI_BurnOutSignal.Controls.Add(Me.lblAI_BO_Signal5)
        Me.grpAI_BurnOutSignal.Controls.Add(Me.txtAI_BO_Signal5)
        Me.grpAI_BurnOutSignal.Controls.Add(Me.lblAI_BO_Signal4)
        Me.grpAI_BurnOutSignal.Controls.Add(Me.txtAI_BO_Signal4)
        Me.grpAI_BurnOutSignal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAI_BurnOutSignal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpAI_BurnOutSignal.Location = New System.Drawing.Point(9, 406)
        Me.grpAI_BurnOutSignal.Margin = New System.Windows.Forms.Padding(2)
        Me.grpAI_BurnOutSignal.Name = "grpAI_BurnOutSignal"
        Me.grpAI_BurnOutSignal.Padding = New System.Windows.Forms.Padding(2)
        Me.grpAI_BurnOutSignal.Size = New System.Drawing.Size(509, 51)
        Me.grpAI_BurnOutSignal.TabIndex = 62
        Me.grpAI_BurnOutSignal.TabStop = False
        Me.grpAI_BurnOutSignal.Text = " Analog Input Burn-out Signal "
        '
        'lblAI_BO_Signal6
        '
        Me.lblAI_BO_Signal6.AutoSize = True
        Me.lblAI_BO_Signal6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI_BO_Signal6.Location = New System.Drawing.Point(259, 25)
        Me.lblAI_BO_Signal6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI_BO_Signal6.Name = "lblAI_BO_Signal6"
        Me.lblAI_BO_Signal6.Size = New System.Drawing.Size(32, 15)
        Me.lblAI_BO_Signal6.TabIndex = 97
        Me.lblAI_BO_Signal6.Text = "AI6 :"
        '
        'txtAI_BO_Signal6
        '
        Me.txtAI_BO_Signal6.Location = New System.Drawing.Point(293, 22)
        Me.txtAI_BO_Signal6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI_BO_Signal6.Name = "txtAI_BO_Signal6"
        Me.txtAI_BO_Signal6.ReadOnly = True
        Me.txtAI_BO_Signal6.Size = New System.Drawing.Size(52, 21)
        Me.txtAI_BO_Signal6.TabIndex = 96
        '
        'lblAI_BO_Signal5
        '
        Me.lblAI_BO_Signal5.AutoSize = True
        Me.lblAI_BO_Signal5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI_BO_Signal5.Location = New System.Drawing.Point(143, 25)
        Me.lblAI_BO_Signal5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI_BO_Signal5.Name = "lblAI_BO_Signal5"
        Me.lblAI_BO_Signal5.Size = New System.Drawing.Size(32, 15)
        Me.lblAI_BO_Signal5.TabIndex = 95
        Me.lblAI_BO_Signal5.Text = "AI5 :"
        '
        'txtAI_BO_Signal5
        '
        Me.txtAI_BO_Signal5.Location = New System.Drawing.Point(177, 22)
        Me.txtAI_BO_Signal5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI_BO_Signal5.Name = "txtAI_BO_Signal5"
        Me.txtAI_BO_Signal5.ReadOnly = True
        Me.txtAI_BO_Signal5.Size = New System.Drawing.Size(52, 21)
        Me.txtAI_BO_Signal5.TabIndex = 1
        '
        'lblAI_BO_Signal4
        '
        Me.lblAI_BO_Signal4.AutoSize = True
        Me.lblAI_BO_Signal4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAI_BO_Signal4.Location = New System.Drawing.Point(27, 25)
        Me.lblAI_BO_Signal4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI_BO_Signal4.Name = "lblAI_BO_Signal4"
        Me.lblAI_BO_Signal4.Size = New System.Drawing.Size(32, 15)
        Me.lblAI_BO_Signal4.TabIndex = 93
        Me.lblAI_BO_Signal4.Text = "AI4 :"
        '
        'txtAI_BO_Signal4
        '
        Me.txtAI_BO_Signal4.Location = New System.Drawing.Point(61, 22)
        Me.txtAI_BO_Signal4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI_BO_Signal4.Name = "txtAI_BO_Signal4"
        Me.txtAI_BO_Signal4.ReadOnly = True
        Me.txtAI_BO_Signal4.Size = New System.Drawing.Size(52, 21)
        Me.txtAI_BO_Signal4.TabIndex = 0
        '
        'grpAI
        '
        Me.grpAI.Controls.Add(Me.lblAI7)
        Me.grpAI.Controls.Add(Me.lblAI6)
        Me.grpAI.Controls.Add(Me.lblAI5)
        Me.grpAI.Controls.Add(Me.lblAI4)
        Me.grpAI.Controls.Add(Me.txtAI7)
        Me.grpAI.Controls.Add(Me.txtAI6)
        Me.grpAI.Controls.Add(Me.txtAI5)
        Me.grpAI.Controls.Add(Me.txtAI4)
        Me.grpAI.Controls.Add(Me.lblAI3)
        Me.grpAI.Controls.Add(Me.lblAI2)
        Me.grpAI.Controls.Add(Me.lblAI1)
        Me.grpAI.Controls.Add(Me.lblAI0)
        Me.grpAI.Controls.Add(Me.txtAI3)
        Me.grpAI.Controls.Add(Me.txtAI2)
        Me.grpAI.Controls.Add(Me.txtAI1)
        Me.grpAI.Controls.Add(Me.txtAI0)
    End Sub
#End Region

End Class
