Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class DigitalOutputForm4
	Inherits System.Windows.Forms.Form
End Class
