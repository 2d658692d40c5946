Imports System.Data.OleDb
Imports System.Threading
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports System.Windows.Forms


Partial Public Class FORM_MAIN
    Inherits System.Windows.Forms.Form


End Class
