' Declares part of a Windows Forms class that holds numbered rule picture boxes and labels,
' index-limit constants, public settings fields and private edit and loading state. No methods
' appear here. Every field starts at its language default: Nothing for strings and controls, 0 for
' integers, False for Booleans. The public fields can be read or set by any code that holds a form
' instance.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RuleForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any handler declared with a Handles clause for these fields follow the
    ''' control automatically. When a new PictureBox is assigned to one of these fields, the handler
    ''' is detached from the old control and attached to the new one, so reassigning a field does
    ''' not leave a stale subscription behind.
    ''' </summary>
    Friend WithEvents picRule68 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule67 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule66 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule65 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule64 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule63 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule62 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule61 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule60 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These labels carry the same R-number suffixes as the rule picture boxes, but the suffixes
    ''' are only names. Nothing in these declarations links a label to a picture box or to a
    ''' position in an array, so any such pairing has to be made in code.
    ''' </summary>
    Friend WithEvents lblR69 As System.Windows.Forms.Label
    Friend WithEvents lblR68 As System.Windows.Forms.Label
    Friend WithEvents lblR67 As System.Windows.Forms.Label
    Friend WithEvents lblR66 As System.Windows.Forms.Label
    Friend WithEvents lblR65 As System.Windows.Forms.Label
    Friend WithEvents lblR64 As System.Windows.Forms.Label
    Friend WithEvents lblR63 As System.Windows.Forms.Label
    Friend WithEvents lblR62 As System.Windows.Forms.Label
    Friend WithEvents lblR61 As System.Windows.Forms.Label
    Friend WithEvents lblR60 As System.Windows.Forms.Label
    Friend WithEvents picRule79 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule78 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule77 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule76 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule75 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule74 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule73 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule72 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule71 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule70 As System.Windows.Forms.PictureBox
    Friend WithEvents lblR79 As System.Windows.Forms.Label
    Friend WithEvents lblR78 As System.Windows.Forms.Label
    Friend WithEvents lblR77 As System.Windows.Forms.Label
    Friend WithEvents lblR76 As System.Windows.Forms.Label
    Friend WithEvents lblR75 As System.Windows.Forms.Label
    Friend WithEvents lblR74 As System.Windows.Forms.Label
    Friend WithEvents lblR73 As System.Windows.Forms.Label
    Friend WithEvents lblR72 As System.Windows.Forms.Label
    Friend WithEvents lblR71 As System.Windows.Forms.Label
    Friend WithEvents lblR70 As System.Windows.Forms.Label
    ''' <summary>
    ''' The remaining rule pictures and labels continue the numbered WithEvents pattern downward
    ''' from the upper 120s. Their order in the source follows the designer and has no effect on
    ''' numbering or on runtime behaviour.
    ''' </summary>
    Friend WithEvents picRule126 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule125 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule124 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule123 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule122 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule121 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule120 As System.Windows.Forms.PictureBox
    Friend WithEvents lblR127 As System.Windows.Forms.Label
    Friend WithEvents lblR126 As System.Windows.Forms.Label
    Friend WithEvents lblR125 As System.Windows.Forms.Label
    Friend WithEvents lblR124 As System.Windows.Forms.Label
    Friend WithEvents lblR123 As System.Windows.Forms.Label
    Friend WithEvents lblR122 As System.Windows.Forms.Label
    Friend WithEvents lblR121 As System.Windows.Forms.Label
    Friend WithEvents lblR120 As System.Windows.Forms.Label
    Friend WithEvents picRule119 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule118 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule117 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule116 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule115 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule114 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule113 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule112 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule111 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule110 As System.Windows.Forms.PictureBox
    Friend WithEvents lblR119 As System.Windows.Forms.Label
    Friend WithEvents lblR118 As System.Windows.Forms.Label
    Friend WithEvents lblR117 As System.Windows.Forms.Label
    Friend WithEvents lblR116 As System.Windows.Forms.Label
    Friend WithEvents lblR115 As System.Windows.Forms.Label
    Friend WithEvents lblR114 As System.Windows.Forms.Label
    Friend WithEvents lblR113 As System.Windows.Forms.Label
    Friend WithEvents lblR112 As System.Windows.Forms.Label
    Friend WithEvents lblR111 As System.Windows.Forms.Label
    Friend WithEvents lblR110 As System.Windows.Forms.Label
    Friend WithEvents picRule109 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule108 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule107 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule106 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule105 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule104 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule103 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule102 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule101 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule100 As System.Windows.Forms.PictureBox
    Friend WithEvents lblR109 As System.Windows.Forms.Label
    Friend WithEvents lblR108 As System.Windows.Forms.Label
    Friend WithEvents lblR107 As System.Windows.Forms.Label
    Friend WithEvents lblR106 As System.Windows.Forms.Label
    Friend WithEvents lblR105 As System.Windows.Forms.Label
    Friend WithEvents lblR104 As System.Windows.Forms.Label
    Friend WithEvents lblR103 As System.Windows.Forms.Label
    Friend WithEvents lblR102 As System.Windows.Forms.Label
    Friend WithEvents lblR101 As System.Windows.Forms.Label
    Friend WithEvents lblR100 As System.Windows.Forms.Label
    Friend WithEvents picRule99 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule98 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule97 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule96 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule95 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule94 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule93 As System.Windows.Forms.PictureBox
    Friend WithEvents picRule92 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' VB treats a Const member as implicitly Shared, so RuleForm.f_iRuleMaxIndex can be read
    ''' without a form instance. Read as an inclusive upper bound from 0, 127 gives 128 slots, so
    ''' For i = 0 To f_iRuleMaxIndex runs 128 times.
    ''' </summary>
    Public Const f_iRuleMaxIndex As Integer = 127
    ''' <summary>
    ''' Taken the same way, 15 gives 16 indices, 0 through 15, for both counters and timers. A loop
    ''' from 0 to this value visits 16 entries.
    ''' </summary>
    Public Const f_iCounterMaxIndex As Integer = 15
    Public Const f_iTimerMaxIndex As Integer = 15
    ''' <summary>
    ''' With the same inclusive reading, 6 gives 7 entity slots and the M flag limit of 31 gives 32
    ''' slots.
    ''' </summary>
    Public Const f_iEntityMaxIndex As Integer = 6
    Public Const f_iMFlagMaxIndex As Integer = 31

    ''' <summary>
    ''' These public fields have no validation at this level. An integer that is never assigned
    ''' reads as 0 and a string reads as Nothing, so any caller that needs real values must set them
    ''' before they are read.
    ''' </summary>
    Public f_sProtocol As String
    Public f_iBaudRate As Integer
    Public f_iStation As Integer
    Public f_sSettings As String
    Public f_sForm As String
    Public f_iRuleIndex As Integer
    Public f_iInputIndex As Integer

    ''' <summary>
    ''' The Pre-prefixed gate string and index sit beside an unprefixed gate string and index, plus
    ''' a separate rule index. All five start as Nothing or 0 until they are assigned.
    ''' </summary>
    Private m_sPreModifiedLogicGate As String
    Private m_iPreModifiedGateIndex As Integer
    Private m_iModifiedRuleIndex As Integer
    Private m_sModifiedLogicGate As String
    Private m_iModifiedGateIndex As Integer

    ''' <summary>
    ''' These flags start False and the string fields start as Nothing. Code that concatenates or
    ''' compares these strings before assigning them works on Nothing, which VB string operators
    ''' handle as an empty string.
    ''' </summary>
    Private m_IsLoading As Boolean
    Private m_isLoadedOK As Boolean
    Private m_flgProgressBar As Boolean
    Private m_sStation As String
    Private m_sData As String
    Private m_sRet As String
    Private m_sComponent As String
    Private m_sIndex As String

    ''' <summary>
    ''' The title and file-name fields are public and start as Nothing. Code that uses the file name
    ''' for file access should check that it has been assigned first.
    ''' </summary>
    Public f_sFormTitle As String
    Public f_sRulFName As String
    Private m_sNewFile As String
    ''' <summary>
    ''' Both Boolean flags start False on every new form instance and keep their value until code in
    ''' the class changes them.
    ''' </summary>
    Private m_flgCancel As Boolean
    Private m_flgRuleClicking As Boolean

End Class
