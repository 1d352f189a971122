Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Convert
Imports MySql.Data
Imports MySql.Data.Types
Imports MySql.Data.MySqlClient
Imports System.Net.Mail


Partial Public Class job_display
    Inherits System.Windows.Forms.Form

End Class
