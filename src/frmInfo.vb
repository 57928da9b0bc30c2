Option Strict Off
Option Explicit On

''' <summary>
''' Start page: the supported systems and the series of controllers, modules and time switches.
''' Shown at start-up and for the Ports and Ethernet nodes.
''' </summary>
Public Class frmInfo
    Dim m_flgLoaded As Boolean = False

    ''' <summary>
    ''' An MDI child from the start: frmMainMDI's Load shows it directly, and a parent set only in
    ''' Load re-creates the window, which Mono still paints once the page is disposed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainMDI
    End Sub

    Private Sub frmInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        picInfo.Location = New Point(3, 5)
        lblInfo.Text = LoadLangString("0040") & vbCrLf & vbCrLf & LoadLangString("0041")
        For Each sIndex As String In New String() {"0042", "0043", "0044", "0045", "0046", "0048", "0049"}
            lblInfo.Text &= vbCrLf & Space(4) & LoadLangString(sIndex)
        Next
        m_flgLoaded = True
    End Sub

    Private Sub frmInfo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Resize fires while the designer sets the size, before Load runs.
        If m_flgLoaded = False Then Exit Sub
        picInfo.Height = Me.Height - 8
        picInfo.Width = Me.Width - 8
    End Sub
End Class
