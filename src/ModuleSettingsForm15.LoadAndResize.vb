' On load, the form takes the module type from the selected tree node's text and sets the
' controls, button positions and key length for the two known types. It then fills the main
' window's status bar, reads the module parameters and starts the search timer. Window redraw is
' locked while this runs. Resize only scales the picture panel once loading has finished.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm15
    Inherits System.Windows.Forms.Form

	'*** Does read setting of remote module happen when form load
	Public Sub frm3289_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'*** 0. Initialization
		Me.Cursor = Cursors.WaitCursor
		frmTree.Cursor = Cursors.WaitCursor
		LockWindowUpdate(frmMainMDI.Handle.ToInt64)
		Try
		If g_flgReloadFrom = True Then
			'Do nothing
		Else
			Me.MdiParent = frmMainMDI
			Me.picModule.Location = New System.Drawing.Point(3, 5)
		End If
		' A "*" as second character means update mode, with the type from the fourth character on;
		' "(*)3290" gives "3290".
		If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
			m_sModuleType = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
			g_flgUpdate = True
		Else
			Dim pos As Integer
			' Otherwise the type is everything after the first ")"; "(5)3289" gives pos 3 and
			' "3289".
			pos = InStr(g_SelectedNode.Text, ")")
			m_sModuleType = Mid(g_SelectedNode.Text, pos + 1, Len(g_SelectedNode.Text) - pos)
			g_flgUpdate = False
		End If
		' Any other type leaves m_iTop and the control visibility as they already were.
		If m_sModuleType = "3289" Then
			m_iTop = 380
			Me.lblLine2.Visible = False
			Me.grpRemote.Visible = False
			Me.grpLocal.Visible = False
			Me.txtWiFiKey.MaxLength = 6
		ElseIf m_sModuleType = "3290" Then
			m_iTop = 538
			Me.lblLine2.Visible = True
			Me.grpRemote.Visible = True
			Me.grpLocal.Visible = True
			Me.txtWiFiKey.MaxLength = 7
		End If
		Me.cmdUpdate.Top = m_iTop
		Me.cmdReset.Top = m_iTop

		g_flgQueryDIDO = True
		frmMainMDI.Status1.Text = g_sProtocol
		frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
		frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
		g_flgStopQuerying = False
		'*** 1. Read setting
		'**** This is when form firstly open: read setting from module and LAN I/O Query S bit
		ReadParameters(True)
		SetIP()
		System.Threading.Thread.Sleep(100)
		Me.TimerSearch.Enabled = True
		Finally
		' Runs in Finally, so drawing is re-enabled even if reading parameters throws.
		LockWindowUpdate(0)
		Me.Cursor = Cursors.Default
		frmTree.Cursor = Cursors.Default
		g_isTreeProcessing = False
		End Try
		' Not reached if loading throws, so Resize keeps ignoring events.
		m_flgLoaded = True
	End Sub
    Private Sub frm3289_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not m_flgLoaded Then Return
        Me.picModule.Height = Me.Height - 8
        Me.picModule.Width = Me.Width - 8
    End Sub


End Class
