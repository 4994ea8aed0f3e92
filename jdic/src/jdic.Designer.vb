Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class jdic
	Inherits System.Windows.Forms.Form
#Region "Windows Form デザイナで生成されたコード "
#End Region
End Class
