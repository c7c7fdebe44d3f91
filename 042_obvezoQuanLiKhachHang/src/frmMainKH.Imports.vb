#Region "Imports"
Imports obvezo.DAL
Imports PinkieControls
Imports obvezo.CustomerViewer
Imports obvezo.EmployViewer
#End Region

Partial Public Class frmMainKH
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
