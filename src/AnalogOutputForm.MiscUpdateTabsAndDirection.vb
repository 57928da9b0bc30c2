' Handles the form's miscellaneous Modbus commands and tab changes. The offset update button
' checks every AQ offset box, packs them into one multi-register write, then reads the values
' back. The DO buttons toggle single coils from their Tag state. Each command first calls
' CommandButtonPreHandle with TimerSearch and clears the serial buffers when not on Ethernet.
' Failures branch on g_strErrMessage: a lost COM port is handled separately from a timeout or an
' empty reply. The sub-tab handlers refresh the pulse-to-Hz label for the first input on the newly
' shown page.
Option Strict Off
Option Explicit On

Imports System.Threading
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateMisc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateMisc.Click
        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        Dim iCount As Integer

        ' All boxes are checked as numeric before any range check, so the range pass can rely on
        ' Val. Each failure focuses the bad box and re-enables TimerSearch before leaving.
        For iCount = 0 To UBound(txtAQOffset)
            If IsNumeric(txtAQOffset(iCount).Text) = False Then
                txtAQOffset(iCount).Focus()
                MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Me.Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next iCount

        For iCount = 0 To UBound(txtAQOffset)
            If (Val(txtAQOffset(iCount).Text) < -1000 Or Val(txtAQOffset(iCount).Text) > 1000) Then
                txtAQOffset(iCount).Focus()
                MsgBox(LoadLangString("9034") & " -1000 ~ 1000" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Me.Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next iCount

        Dim strOutput As String
        Dim sWriteValue As String = ""

        ' With Resume Next active, a failing DiscardInBuffer/DiscardOutBuffer only shows up as a
        ' non-zero Err.Number, which is read as a lost COM port.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Each offset becomes four hex digits, so the string holds one 16-bit register value per
        ' box, in box order.
        For iCount = 0 To UBound(txtAQOffset)
            sWriteValue += GetWriteValue(txtAQOffset(iCount).Text)
        Next iCount

        If g_sProtocol = "ASCII" Then
            ' Function 10H write to station 0 starting at register 1274 with a fixed count of 8
            ' registers.
            strOutput = Modbus10H_ASCII(0, 1274, 8, sWriteValue)
        Else
            strOutput = Modbus10H_RTU(0, 1274, 8, sWriteValue)
        End If

        ' A lost port here removes the module's tree node rather than only clearing the form.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Or strOutput = "" Then
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Reads the values back from the device so the form shows what was actually stored.
        ReadMisc(False)

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)


    End Sub
    ''' <summary>
    ''' Encodes a signed value as a 16-bit two's-complement hex word. For example, -5 gives 65536-5
    ''' = 65531 = "FFFB", and 10 gives "000A" after left-padding and keeping the right four
    ''' characters.
    ''' </summary>
    Private Function GetWriteValue(ByVal iWrite As Integer) As String

        If iWrite < 0 Then
            iWrite = iWrite * -1
            iWrite = 65536 - iWrite
        End If
        GetWriteValue = Strings.Right("000" & Hex(iWrite), 4)

    End Function

    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        ' Records the visible tab so other code in the class can tell which page is showing.
        m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
    End Sub
    Private Sub TabSubCFS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TabSubCFS.SelectedIndexChanged
        With TabSubCFS
            If .SelectedTab.Name = "TabPFCFS" Then
                lblPFCFS_Title.Text = "AQ"
                PfcfsInput0.Focus()
                ValueChanged(PfcfsInput0)

            ElseIf .SelectedTab.Name = "TabABFCFS" Then
                lblABFCFS_Title.Text = "AB-Phase 0"
                AbPhase0Box.Focus()
                ValueChanged(AbPhase0Box)

            End If
        End With
    End Sub
    Private Sub TabSubPOAO_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TabSubPOAO.SelectedIndexChanged
        With TabSubPOAO
            If .SelectedTab.Name = "TabPFPOAO" Then
                lblPFPOAO_Title.Text = "AQ"
                PfPoaoBox0.Focus()
                ValueChanged(PfPoaoBox0)

            ElseIf .SelectedTab.Name = "TabABFPOAO" Then
                lblABFPOAO_Title.Text = "AB-Phase 0"
                AbValueBox0.Focus()
                ValueChanged(AbValueBox0)

            End If
        End With
    End Sub
    ''' <summary>
    ''' The name is matched with case-sensitive InStr against PFCFS, ABFCFS, PFPOAO and ABFPOAO.
    ''' That picks the frequency label to update; a name that matches none of them changes no label.
    ''' Nothing happens until m_flgLoaded is set.
    ''' </summary>
    Private Sub ValueChanged(ByRef txtPass As TextBox)
        Dim strPass As String
        Dim dblValue As Double
        Dim strMH As String

        If Not m_flgLoaded Then Exit Sub
        If txtPass.Text = "" OrElse Not IsNumeric(txtPass.Text) Then
            If InStr(txtPass.Name, "PFCFS") > 0 Then
                lblPFCFS.Text = "(0 Hz) [0.05ms/pulse]"
            ElseIf InStr(txtPass.Name, "ABFCFS") > 0 Then
                lblABFCFS.Text = "(0 Hz) [0.05ms/pulse]"
            ElseIf InStr(txtPass.Name, "PFPOAO") > 0 Then
                lblPFPOAO.Text = "(0 Hz) [0.05ms/pulse]"
            ElseIf InStr(txtPass.Name, "ABFPOAO") > 0 Then
                lblABFPOAO.Text = "(0 Hz) [0.05ms/pulse]"
            End If
        Else
            strPass = txtPass.Text
            ' The entry counts 0.05 ms pulses per half period, so the frequency is 1000/(n*0.05*2)
            ' Hz. For example, n = 100 gives 1000/10 = 100, shown as "100.00".
            dblValue = 1000 / (CDbl(strPass) * 0.05 * 2)
            strMH = ""
            strMH = Format(dblValue, "##0.00")
            If InStr(txtPass.Name, "PFCFS") > 0 Then
                lblPFCFS.Text = "(" & strMH & " Hz) [0.05ms/pulse]"
            ElseIf InStr(txtPass.Name, "ABFCFS") > 0 Then
                lblABFCFS.Text = "(" & strMH & " Hz) [0.05ms/pulse]"
            ElseIf InStr(txtPass.Name, "PFPOAO") > 0 Then
                lblPFPOAO.Text = "(" & strMH & " Hz) [0.05ms/pulse]"
            ElseIf InStr(txtPass.Name, "ABFPOAO") > 0 Then
                lblABFPOAO.Text = "(" & strMH & " Hz) [0.05ms/pulse]"
            End If
        End If
    End Sub
    Private Sub cmdDO_Click(ByVal Index As Integer)
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        Dim strCom As String
        Dim strOutput As String = ""
        strOutput = ""
        strCom = ""

        ' Tag holds the coil's current state. "0" sends FF00 (Modbus coil ON) and "1" sends 0000
        ' (OFF), so each press inverts the coil.
        If cmdDO(Index).Tag = "0" Then
            strCom = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            strCom = "00"
        End If
        ' During an update the station number is forced to 0.
        If g_flgUpdate = True Then g_iStation = 0

        strCom = strCom & "00"

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        If g_sProtocol = "RTU" Then
            ' Coil addresses start at 112, so DO0 to DO3 map to coils 112 to 115.
            strOutput = Modbus05H_RTU(g_iStation, 112 + Index, strCom)
        ElseIf g_sProtocol = "ASCII" Then
            strOutput = Modbus05H_ASCII(g_iStation, 112 + Index, strCom)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        ' Check Successful Packet.
        If g_strErrMessage = "OK" And strOutput <> "" Then
            ' Waits a baud-dependent delay so the device can settle before polling restarts.
            Thread.Sleep(Delay(g_iBaudRate))
        Else
            ClearFormForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, False)
            Exit Sub
        End If

        Me.Cursor = Cursors.Default
        ' Hands control back to the poller: marks the signal source, clears the pressing flag and
        ' restarts TimerSearch.
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True

    End Sub

    Private Sub cmdDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)

    End Sub
    Private Sub cmdDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)

    End Sub
    Private Sub cmdDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)

    End Sub
    Private Sub cmdDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)

    End Sub
End Class
