' Holds the form's control arrays, fixed frame layout figures and state flags, and intercepts
' window messages. When a WM_WINDOWPOSCHANGING message arrives with a zero WParam while the form
' is minimized, the window procedure switches it back to the normal state, then passes every
' message on to the base handler.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Const WM_WINDOWPOSCHANGING As Integer = &H46

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' VB array bounds are upper indices, so radSettings(5) gives six slots 0 to 5 and
    ''' chkBaudRate(15) gives sixteen; each slot is Nothing until a control is placed in it.
    ''' </summary>
    Private radSettings(5) As System.Windows.Forms.RadioButton
    Private chkBaudRate(15) As System.Windows.Forms.CheckBox
    Private cmdDO(11) As System.Windows.Forms.Button
    Private cmdCommFailSafe(11) As System.Windows.Forms.Button
    Private cmdPowerOnDO(11) As System.Windows.Forms.Button
    Private cmdDI(15) As System.Windows.Forms.Button
    Private txtCounter(15) As System.Windows.Forms.TextBox
    Private txtTimer(15) As System.Windows.Forms.TextBox

#End Region

    Private m_iFraARLeft As Integer = 12 'FraMain.Left
    Private m_iFraARTop As Integer = 11 'FraMain.Top
    Private m_iFraARHeight As Integer = 289 'FraMain.Height
    Private m_iFraARWidth As Integer = 233 'FraMain.Width
    Private m_iSSTabWidth As Integer = 269 'SSTab1.Width
    Private m_iFraDILeft As Integer = 12 'fraDigitalInputs.Left
    Private m_iFraDITop As Integer = 303 'fraDigitalInputs.Top
    Private m_iFraDI8Height As Integer = 71 'fraDigitalInputs.Height
    Private m_iFraDI12Height As Integer = 101 'fraDKeyPadInput.Height
    Private m_iFraDIWidth As Integer = 509 'fraDigitalInputs.Width
    Private m_iRFLeft As Integer = 12 'fraRF.Left
    Private m_iRFTop As Integer = 421 'fraRF.Top
    Private m_iRFHeight As Integer = 123 'fraRF.Height
    Private m_iRFWidth As Integer = 512 'fraRF.Width

    Private m_flgReadHigh As Boolean = True
    Private m_flgExitSub As Boolean = True
    Private m_flgExitUpdate As Boolean = False

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Both conditions must hold; a nonzero WParam leaves the window state untouched.
        If m.Msg = WM_WINDOWPOSCHANGING AndAlso m.WParam = CType(0, IntPtr) Then
            If WindowState = System.Windows.Forms.FormWindowState.Minimized Then WindowState = System.Windows.Forms.FormWindowState.Normal
        End If
        ' Called for every message, including the intercepted one, so default handling still runs.
        MyBase.WndProc(m)
    End Sub

End Class
