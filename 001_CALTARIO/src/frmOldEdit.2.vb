Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports GrapeCity


Partial Public Class frmOldEdit
	Inherits System.Windows.Forms.Form

End Class
