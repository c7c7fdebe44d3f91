Imports System.Data.SqlClient
Imports obvezo.DAL.MainService
Imports obvezo.ExchangeOrde.Utility
Imports obvezo.AppCore


Namespace ExchangeOrde
Partial Public Class frmMainEX_ORDER
    Inherits System.Windows.Forms.Form

End Class
End Namespace
