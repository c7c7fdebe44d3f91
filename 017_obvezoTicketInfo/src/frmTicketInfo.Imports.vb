Imports System.Data.SqlClient
Imports obvezo.DAL


Partial Public Class frmTicketInfo
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
