Option Explicit On

Imports System.Data.OleDb
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
    
#End Region

End Class
