Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Private m_flgReadSerialNum As Boolean = False
    Private m_flgInitializing As Boolean = True
    Private m_flgHandleDel As Boolean = False
    Private m_flgLoaded As Boolean = False
    Private m_flgExitKeyDown As Boolean = False
    Dim btn(127) As Button
    Dim _auxMemBank As Integer = 1
    Dim AuxKButtons(127) As Button
    Dim _auxKMemBank As Integer = 1
    Dim m_iAnalogMem As Integer = 1
    Dim m_iAnalogKMem As Integer = 1
    Private m_flgImage As Boolean = False
    Private m_flgLoadHasDone As Boolean = False
    Dim flgTimer As Boolean = False
    Dim m_flgDBFileChanged As Boolean = False
    Dim m_flgResetWriting As Boolean = False
    Dim m_flgWriting As Boolean = False
    Dim m_arrHistPen(10) As CheckBox
    Dim m_arrHistoricalX(10)() As Object
    Dim m_arrHistoricalValue(10)() As Object
    Dim m_iRealTimeTrendLength As Integer = 90
    Dim AxChartPens(10) As AxOWC11.AxChartSpace
    Dim m_arrRealTimeX(10)() As Object
    Dim m_arrRealTimeValue(10)() As Object
    Dim m_arrHighValue(10)() As Object
    Dim m_arrLowValue(10)() As Object

    Dim lblDataLeft(10) As Label
    Dim lblMaxLeft(10) As Label
    Dim lblValLeft(10) As Label
    Dim lblHighLeft(10) As Label
    Dim lblLowLeft(10) As Label
    Dim lblPercentLeft(10) As Label
    Dim lblDataRight(10) As Label
    Dim lblMaxRight(10) As Label
    Dim lblValRight(10) As Label
    Dim lblHighRight(10) As Label
    Dim lblLowRight(10) As Label
    Dim lblPercentRight(10) As Label
    Dim arrLight(10)() As Panel
    Dim m_sPenName(9) As String
    Dim m_iPenIndex(9) As String
    Dim cmdSwitch(10) As Button
    Dim arrSwitch(10) As Boolean
    Dim cmdPen(10) As Button

    Dim cmdAlarm(10) As Button
    Dim arrAlarm(10) As Boolean
    Private m_flgAlarmOnOff(10) As Boolean
End Class
