' Resets the form's I/O display after a module times out and marks the status bar as disconnected.
' One routine resets the digital channel indicators, plus the analog and RF fields for 3016-type
' modules; the other clears the audio playback fields.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "General (Used by Specific Program)"
    Private Sub ClearDIDOForTimeout()
        Dim i As Integer
        Dim iNumOfDI, iNumOfDO As Integer

        ' Channel counts come from the selected module's info entry, so the loops visit only that
        ' many indicators, and a count of zero skips a loop.
        iNumOfDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDICh
        iNumOfDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).iDOCh

        'Write OFF for DO for UI Display
        For i = 0 To iNumOfDO - 1
            ' Each DO channel has three indicators (live output, comm fail-safe and power-on), all
            ' reset to one image.
            cmdDO(i).Image = Image16.Images(5)
            cmdCommFailSafe(i).Image = Image16.Images(5)
            cmdPowerOnDO(i).Image = Image16.Images(5)
        Next i

        For i = 0 To iNumOfDI - 1
            cmdDI(i).Image = Image16.Images(5)
        Next i

        'Write Blank field for RF and AIO/AO for UI Display
        If (m_sModuleType = "3016" OrElse m_sModuleType = "3016U") Then
            Call ClearRFValue()
            txtAQ0.Text = ""
            txtAQ1.Text = ""
            txtAI0.Text = ""
            txtAI1.Text = ""
            txtAI2.Text = ""
            txtAI3.Text = ""
            txtAI4.Text = ""
            txtAI5.Text = ""
            txtAI6.Text = ""
            txtAI7.Text = ""
            txtAQ0CFS.Text = ""
            txtAQ1CFS.Text = ""
            txtAQ0POAO.Text = ""
            txtAQ1POAO.Text = ""
        End If

        txtTimeoutCFS.Text = ""
        txtDI.Text = ""
        txtDO.Text = ""
        Status4.Text = "Disconnected"
        Status4.Image = Image16.Images(3)
    End Sub

    Private Sub ClearForTimeoutAudio()
        cboPlayModeCFS.Text = ""
        txtSectionCFS.Text = ""
        txtTimeoutAudio.Text = ""
        cboPlayModePOAO.Text = ""
        txtSectionPOAO.Text = ""
        Status4.Text = "Disconnected"
        Status4.Image = Image16.Images(3)
    End Sub
#End Region
End Class
