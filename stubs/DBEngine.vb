' Stand-in for the Access database engine (DAO DBEngine), which is Windows COM and can't be had
' here. CompactDatabase writes the "compacted" database as a plain copy of the source; it neither
' rewrites the file nor checks the password.
Public Class DBEngine

    ''' <summary>
    ''' Fails as the engine does when SrcName is missing or DstName already exists.
    ''' </summary>
    Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String, Optional ByVal DstLocale As Object = Nothing, Optional ByVal Options As Object = Nothing, Optional ByVal SrcLocale As Object = Nothing)
        System.IO.File.Copy(SrcName, DstName, False)
    End Sub

End Class
