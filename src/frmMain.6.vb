Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Owc11

Partial Public Class frmMain
#Region "Form Variables"
    Inherits System.Windows.Forms.Form
#End Region


End Class
