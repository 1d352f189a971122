''' <summary>
''' Sorts FileInfo entries by date, oldest first, so the newest file is the last one.
''' </summary>
Public Class clsCompareFileInfo
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return DateTime.Compare(CType(x, IO.FileInfo).LastWriteTime, CType(y, IO.FileInfo).LastWriteTime)
    End Function

End Class
