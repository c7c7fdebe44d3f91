Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Drawing
Imports obvezo.CustomerViewer
Imports obvezo.EmployViewer
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports obvezo.DAL


Namespace ExchangeOrde
Partial Public Class frmMainEX_ORDER
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
End Class
End Namespace
