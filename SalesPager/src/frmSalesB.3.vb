#Region " Imports "

Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Windows.Forms

#End Region

Partial Public Class frmSalesB
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"

#End Region

End Class
