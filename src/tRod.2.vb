Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Partial Public Class tRod
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

#End Region

End Class
