' Compacts a Microsoft Access database through the DAO engine, driven by command-line switches or,
' when there are none, by a form. main parses the switches into module fields and passes them to
' CompactarBD. CompactarBD writes a compacted copy beside the source, then either replaces the
' original or keeps it and names the copy with the date, optionally also saving a prefixed copy.
' CompactarBD and SalvarLog read the module fields prefijo and ruta directly, so those must be set
' before compacting.
Imports Microsoft.VisualBasic.FileIO

Module basCompactador

    Public ruta As String = ""
    Public BaseDatos As String = ""
    Public clave As String = ""
    Public prefijo As String = ""

    Public Sub main()
        If My.Application.CommandLineArgs.Count > 0 Then
            Dim addYear As Boolean = False
            For Each x As String In My.Application.CommandLineArgs
                ' The key is the text up to and including the first "=", lowercased, so switches
                ' match in any case. An argument with no "=" gives an empty key and is ignored.
                ' Each case strips the key's length from the front, so "/Ruta=C:\Datos@Viejos"
                ' yields "C:\Datos Viejos\".
                Select Case Mid(x, 1, InStr(1, x, "=", CompareMethod.Binary)).ToLower
                    Case "/ruta="
                        ruta = x.Remove(0, Mid(x, 1, InStr(1, x, "=", CompareMethod.Binary)).ToLower.Length)
                        ' "@" stands in for spaces in the path, and a trailing backslash is
                        ' ensured because CompactarBD joins the path and file name directly.
                        ruta = ruta.Replace("@", " ")
                        If Mid(ruta, ruta.Length, 1) <> "\" Then
                            ruta &= "\"
                        End If
                    Case "/basedatos="
                        BaseDatos = x.Remove(0, Mid(x, 1, InStr(1, x, "=", CompareMethod.Binary)).ToLower.Length)
                    Case "/clave="
                        clave = x.Remove(0, Mid(x, 1, InStr(1, x, "=", CompareMethod.Binary)).ToLower.Length)
                        If clave = "DEFECTO" Then
                            clave = "<CLAVE_POR_DEFECTO>"
                        End If
                    Case "/addyear="
                        addYear = CBool(x.Remove(0, Mid(x, 1, InStr(1, x, "=", CompareMethod.Binary)).ToLower.Length))
                    Case "/prefijo="
                        prefijo = x.Remove(0, Mid(x, 1, InStr(1, x, "=", CompareMethod.Binary)).ToLower.Length)
                End Select
            Next
            CompactarBD(ruta, BaseDatos, clave, addYear)
        Else
            ' Shows the form and pumps events until it is hidden, then End below terminates the
            ' process.
            FrmCompactar.Show()
            While FrmCompactar.Visible
                Application.DoEvents()
            End While
        End If
        End
    End Sub

    Public Function CompactarBD(ByVal strRuta As String, ByVal strBaseDatos As String, ByVal clave As String, ByVal AddYear As Boolean, Optional ByRef RetornoStr As String = "") As Boolean
        Dim nomArchivoDestino As String ' - Nombre final de la Base de Datos compactada
        ' Only the ending "mdb" is tested; any other name is treated as accdb. The compacted
        ' output always goes to a fixed name in the same folder.
        If strBaseDatos.ToLower.EndsWith("mdb") Then
            nomArchivoDestino = "Compactada.mdb"
        Else
            nomArchivoDestino = "Compactada.accdb"
        End If
        Dim rutaBDDestino As String
        If strRuta.EndsWith("\") Then
            rutaBDDestino = strRuta & nomArchivoDestino
        Else
            rutaBDDestino = strRuta & "\" & nomArchivoDestino
        End If
        Dim rutaBD As String ' - Ruta y Nombre de la Base de Datos a Compactar
        ' Unlike rutaBDDestino, this adds no separator, so strRuta must already end with a
        ' backslash.
        rutaBD = strRuta & strBaseDatos

        Dim acc As New Microsoft.Office.Interop.Access.Dao.DBEngine

        Try
            Try
                ' Removes a leftover output to the recycle bin; failures are ignored so compaction
                ' is still attempted.
                If System.IO.File.Exists(rutaBDDestino) Then
                    My.Computer.FileSystem.DeleteFile(rutaBDDestino, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin, UICancelOption.DoNothing)
                End If
            Catch ex As Exception
            End Try

            If clave <> "" Then
                ' The password is passed as the source's connect string so a protected database
                ' can be opened.
                acc.CompactDatabase(rutaBD, rutaBDDestino, , , ";pwd=" & clave)
            Else
                acc.CompactDatabase(rutaBD, rutaBDDestino)
            End If
            ' Without AddYear the original goes to the recycle bin and the compacted file takes
            ' its name; with prefijo, a copy named prefijo_name is written first.
            If AddYear = False Then
                My.Computer.FileSystem.DeleteFile(rutaBD, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin, UICancelOption.DoNothing)
                If prefijo = "" Then
                    My.Computer.FileSystem.RenameFile(rutaBDDestino, strBaseDatos)
                Else
                    If System.IO.File.Exists(strRuta & prefijo & "_" & strBaseDatos) Then
                        Try : My.Computer.FileSystem.DeleteFile(strRuta & prefijo & "_" & strBaseDatos, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin, UICancelOption.DoNothing) : Catch ex As Exception : End Try
                    End If
                    My.Computer.FileSystem.CopyFile(rutaBDDestino, strRuta & prefijo & "_" & strBaseDatos)
                    My.Computer.FileSystem.RenameFile(rutaBDDestino, strBaseDatos)
                End If
            Else
                Dim nomArchivoDestinoAnio As String
                If strBaseDatos.ToLower.EndsWith("mdb") Then
                    ' Strips ".mdb" (4 chars) or ".accdb" (6 chars) and appends the full date as
                    ' yyyyMMdd, so "Ventas.mdb" becomes "Ventas" + yyyyMMdd + ".mdb"; the original
                    ' is kept.
                    nomArchivoDestinoAnio = Mid(strBaseDatos, 1, strBaseDatos.Length - 4)
                    nomArchivoDestinoAnio &= Format(Now, "yyyyMMdd") & ".mdb"
                Else
                    nomArchivoDestinoAnio = Mid(strBaseDatos, 1, strBaseDatos.Length - 6)
                    nomArchivoDestinoAnio &= Format(Now, "yyyyMMdd") & ".accdb"
                End If

                If prefijo = "" Then
                    ' RenameFile takes only a new name, so the file stays in strRuta.
                    My.Computer.FileSystem.RenameFile(rutaBDDestino, nomArchivoDestinoAnio)
                Else
                    If System.IO.File.Exists(strRuta & prefijo & "_" & nomArchivoDestinoAnio) Then
                        Try : My.Computer.FileSystem.DeleteFile(strRuta & prefijo & "_" & nomArchivoDestinoAnio, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin, UICancelOption.DoNothing) : Catch ex As Exception : End Try
                    End If
                    My.Computer.FileSystem.CopyFile(rutaBDDestino, strRuta & prefijo & "_" & nomArchivoDestinoAnio)
                    My.Computer.FileSystem.RenameFile(rutaBDDestino, nomArchivoDestinoAnio)
                End If
            End If
            RetornoStr = ""
            SalvarLog("¡Compactado OK: " & rutaBD)
            Return True
        Catch ex As Exception
            RetornoStr = ex.Message
            SalvarLog(ex.Message)
            Return False
        End Try

    End Function

    Private Sub SalvarLog(ByVal LogTxt As String)
        Try
            ' Uses the module-level ruta, not strRuta. The log is appended, and write failures are
            ' swallowed so logging never changes the result.
            Dim Archivo As New System.IO.StreamWriter(ruta & "Compactador2012.txt", True)
            Archivo.WriteLine(Now.ToString & vbTab & LogTxt)
            Archivo.Close()
        Catch ex As Exception
        End Try
    End Sub

End Module
