Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.Math

Imports SlimDAL
Imports SlimEnums

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Parse_Return is declared As Object, so whatever it holds is late-bound and may be Nothing.
    ''' Test it before converting it or calling members on it.
    ''' </summary>
    Private Parse_Return As Object
    Private run_thru As Integer
    ''' <summary>
    ''' Ans_Dec is declared without bounds, so it stays Nothing until assigned or sized with ReDim.
    ''' Indexing it before then throws NullReferenceException.
    ''' </summary>
    Private Hex_Value(2) As String
    Private Dummy_Value As Integer
    ''' <summary>
    ''' Decimal stores base-10 digits exactly, so values kept here avoid the binary rounding a
    ''' Double would add.
    ''' </summary>
    Private Ans_Dec() As Decimal
    Private AddressHighByte As Integer
    Private AddressWriteWord As Integer
    ''' <summary>
    ''' Result starts as DialogResult.None until a dialog's return value is stored in it, so a test
    ''' for OK is false until one has been shown.
    ''' </summary>
    Private Result As DialogResult
End Class
