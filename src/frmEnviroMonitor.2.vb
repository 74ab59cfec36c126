Imports System.ComponentModel
Imports System.Data.OleDb


Partial Public Class frmEnviroMonitor
    Inherits System.Windows.Forms.Form

End Class
