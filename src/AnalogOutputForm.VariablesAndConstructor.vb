' Holds the form's arrays of option buttons, check boxes, text boxes and buttons along with its
' state flags, grid colours and counters, and sets up construction and disposal of the form's
' components.
Option Strict Off
Option Explicit On

Partial Public Class AnalogOutputForm
	Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    #Region "Variables Definition"
    ''' <summary>
    ''' In Visual Basic the bound is the last index, so each (3) array has four slots (0 to 3) and
    ''' each (7) array has eight (0 to 7).
    ''' </summary>
    Private optAQnABDCFS(3) As System.Windows.Forms.RadioButton
    Private optAQn1ABDCFS(3) As System.Windows.Forms.RadioButton
    Private optAQnABDPOAO(3) As System.Windows.Forms.RadioButton
    Private optAQn1ABDPOAO(3) As System.Windows.Forms.RadioButton
    Private _pmwCheckBoxes(7) As System.Windows.Forms.CheckBox
    Private chkABPhase(3) As System.Windows.Forms.CheckBox
    Private txtAQOffset(7) As System.Windows.Forms.TextBox
    Private cmdDO(3) As System.Windows.Forms.Button
    Private _coilCount As Integer = 4
    Private m_flgReadHigh As Boolean = True
    Private m_flgExitUpdate As Boolean = False
    Private m_GridCellBgColor As System.Drawing.Color = System.Drawing.Color.Azure
    Private m_GridCellBgColor2 As System.Drawing.Color = System.Drawing.Color.LightGoldenrodYellow
    Private m_flgLoaded As Boolean = False
    Private m_iMonitorCount As Integer = -1
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, when disposing is True,
            ' and only if the container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form's disposal still runs even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
