' Adds to the main form class one stopwatch that every instance of the class shares.
Imports System.io.ports
Imports System.Net.Sockets
Imports System.text
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports SoftwareToolbox.OPCDataControl
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new Stopwatch stays stopped with zero elapsed time until Start is called on it.
    ''' </summary>
    Private Shared swNetComm As New Stopwatch()

End Class
