' Intercepts window messages for the main MDI form to undo a minimized state and to pause and
' resume the TimerSearch of whichever child form g_sPreForm names. A WM_MOVING message (&H216)
' disables that timer and sets flgSwitch, and the very next message of any kind re-enables the
' same timer and clears flgSwitch. The shared fields g_sPreForm and flgSwitch together decide
' which timer toggles and in which direction. Every message is finally passed on to the base
' form's handler.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Resources
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Runtime.InteropServices.Marshal


Partial Public Class frmMainMDI
    Inherits System.Windows.Forms.Form


#Region "Variables/Includes"

#End Region

    ''' <summary>
    ''' Runs for every message the form receives. The restore check and the timer toggle are
    ''' independent, and neither swallows a message, because the base handler is always called at
    ''' the end.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' Only a WM_WINDOWPOSCHANGING whose WParam is zero triggers the restore check. Any other
        ' WParam value skips it, so the form is restored only for this exact message shape.
        If m.Msg = WM_WINDOWPOSCHANGING AndAlso m.WParam = CType(0, System.IntPtr) Then
            ' If the form is already minimized when such a message arrives, it is put back to
            ' Normal, so it does not stay minimized.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        End If

        ' flgSwitch is tested before the message type, so while it is set the next message of any
        ' kind, even another WM_MOVING, takes this branch and the ElseIf is skipped. During a
        ' continuous drag, successive WM_MOVING messages therefore alternate between stopping and
        ' restarting the timer.
        If flgSwitch = True Then
            ' g_sPreForm selects which child form's timer is resumed. A value matching no Case
            ' touches no timer, but flgSwitch is still cleared below.
            Select Case g_sPreForm
                Case "1010"
                    AnalogIoForm.TimerSearch.Enabled = True
                Case "1012"
                    ModuleSettingsForm.TimerSearch.Enabled = True
                Case "1013"
                    AnalogInputForm.TimerSearch.Enabled = True
                Case "1019"
                    ModuleSettingsForm2.TimerSearch.Enabled = True
                Case "1020"
                    ModuleSettingsForm3.TimerSearch.Enabled = True
                ' Both codes map to the same form, so either value resumes ModuleSettingsForm4's
                ' timer.
                Case "1026", "1036"
                    ModuleSettingsForm4.TimerSearch.Enabled = True
                Case "1051"
                    frm1051.TimerSearch.Enabled = True
                Case "1055"
                    DiDoMonitorForm.TimerSearch.Enabled = True
                Case "1057"
                    DigitalOutputForm.TimerSearch.Enabled = True
                Case "1060"
                    DigitalOutputForm2.TimerSearch.Enabled = True
                Case "1060N"
                    ModuleSettingsForm5.TimerSearch.Enabled = True
                Case "1068"
                    DigitalOutputForm3.TimerSearch.Enabled = True
                Case "1212"
                    ModuleSettingsForm6.TimerSearch.Enabled = True
                Case "1213"
                    WiFiSettingsForm.TimerSearch.Enabled = True
                Case "1219"
                    ModuleSettingsForm7.TimerSearch.Enabled = True
                Case "1251"
                    ModuleSettingsForm8.TimerSearch.Enabled = True
                Case "1255"
                    DigitalOutputForm4.TimerSearch.Enabled = True
                Case "1260"
                    ModuleSettingsForm9.TimerSearch.Enabled = True
                Case "1269"
                    ModuleSettingsForm10.TimerSearch.Enabled = True
                Case "1812"
                    ModuleConfigForm.TimerSearch.Enabled = True
                Case "1819"
                    ModuleSettingsForm11.TimerSearch.Enabled = True
                Case "1851"
                    ModuleSettingsForm12.TimerSearch.Enabled = True
                Case "1855"
                    EthernetSettingsForm.TimerSearch.Enabled = True
                Case "1869"
                    DigitalOutputForm5.TimerSearch.Enabled = True
                Case "1951"
                    ModuleSettingsForm13.TimerSearch.Enabled = True
                Case "1955"
                    EthernetSettingsForm2.TimerSearch.Enabled = True
                Case "3016"
                    DigitalOutputForm6.TimerSearch.Enabled = True
                Case "3030"
                    frm3030.TimerSearch.Enabled = True
                Case "3084"
                    ModuleSettingsForm14.TimerSearch.Enabled = True
                Case "3289"
                    ModuleSettingsForm15.TimerSearch.Enabled = True
                Case "3450"
                    ModbusModuleForm.TimerSearch.Enabled = True
                Case "4848"
                    frmMain.TimerSearch.Enabled = True
                Case "1188"
                    ControllerRtcForm.TimerSearch.Enabled = True
                ' This code resumes TimerSearch1188 rather than a TimerSearch member. The Case
                ' list here must stay in step with the one in the ElseIf branch, so that each
                ' timer disabled there is the one enabled here.
                Case "5288"
                    ControllerCalibrationForm.TimerSearch1188.Enabled = True
            End Select
            ' Clearing the flag means each pause is followed by exactly one resume.
            flgSwitch = False
        ElseIf m.Msg = &H216 Then

            ' &H216 is WM_MOVING, which is sent while the window is being dragged. For that
            ' message, the timer of the form named by g_sPreForm is stopped.
            Select Case g_sPreForm
                Case "1010"
                    AnalogIoForm.TimerSearch.Enabled = False
                Case "1012"
                    ModuleSettingsForm.TimerSearch.Enabled = False
                Case "1013"
                    AnalogInputForm.TimerSearch.Enabled = False
                Case "1019"
                    ModuleSettingsForm2.TimerSearch.Enabled = False
                Case "1020"
                    ModuleSettingsForm3.TimerSearch.Enabled = False
                Case "1026", "1036"
                    ModuleSettingsForm4.TimerSearch.Enabled = False
                Case "1051"
                    frm1051.TimerSearch.Enabled = False
                Case "1055"
                    DiDoMonitorForm.TimerSearch.Enabled = False
                Case "1057"
                    DigitalOutputForm.TimerSearch.Enabled = False
                Case "1060"
                    DigitalOutputForm2.TimerSearch.Enabled = False
                Case "1060N"
                    ModuleSettingsForm5.TimerSearch.Enabled = False
                Case "1068"
                    DigitalOutputForm3.TimerSearch.Enabled = False
                Case "1212"
                    ModuleSettingsForm6.TimerSearch.Enabled = False
                Case "1213"
                    WiFiSettingsForm.TimerSearch.Enabled = False
                Case "1219"
                    ModuleSettingsForm7.TimerSearch.Enabled = False
                Case "1251"
                    ModuleSettingsForm8.TimerSearch.Enabled = False
                Case "1255"
                    DigitalOutputForm4.TimerSearch.Enabled = False
                Case "1260"
                    ModuleSettingsForm9.TimerSearch.Enabled = False
                Case "1269"
                    ModuleSettingsForm10.TimerSearch.Enabled = False
                Case "1812"
                    ModuleConfigForm.TimerSearch.Enabled = False
                Case "1819"
                    ModuleSettingsForm11.TimerSearch.Enabled = False
                Case "1851"
                    ModuleSettingsForm12.TimerSearch.Enabled = False
                Case "1855"
                    EthernetSettingsForm.TimerSearch.Enabled = False
                Case "1869"
                    DigitalOutputForm5.TimerSearch.Enabled = False
                Case "1951"
                    ModuleSettingsForm13.TimerSearch.Enabled = False
                Case "1955"
                    EthernetSettingsForm2.TimerSearch.Enabled = False
                Case "3016"
                    DigitalOutputForm6.TimerSearch.Enabled = False
                Case "3030"
                    frm3030.TimerSearch.Enabled = False
                Case "3084"
                    ModuleSettingsForm14.TimerSearch.Enabled = False
                Case "3289"
                    ModuleSettingsForm15.TimerSearch.Enabled = False
                Case "3450"
                    ModbusModuleForm.TimerSearch.Enabled = False
                Case "4848"
                    frmMain.TimerSearch.Enabled = False
                Case "1188"
                    ControllerRtcForm.TimerSearch.Enabled = False
                Case "5288"
                    ControllerCalibrationForm.TimerSearch1188.Enabled = False
            End Select
            ' Setting the flag arms the first branch, so the following message restarts the timer
            ' just stopped, provided g_sPreForm has not changed in between.
            flgSwitch = True
        End If
        ' Passing the message on after the toggle keeps the form's default handling for every
        ' message, including the positioning and moving messages examined above.
        MyBase.WndProc(m)
    End Sub

End Class
