' basCompactador keeps its state in module fields, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class CompactadorTests

    ' A new folder whose name holds a space, with its trailing separator as the program keeps ruta.
    Private Shared Function NuevaCarpeta() As String
        ' The "N" format gives 32 hex digits without hyphens, so every call makes a fresh folder
        ' and no test sees another's files.
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "bd " & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(carpeta)
        Return carpeta
    End Function

    Private Shared Sub Preparar(ByVal carpeta As String, ByVal ParamArray bases() As String)
        For Each bd As String In bases
            File.WriteAllText(carpeta & bd, "datos de " & bd)
        Next
        ' The module fields are shared by all tests, so each test sets them again and an earlier
        ' test's values cannot leak in.
        basCompactador.ruta = carpeta
        basCompactador.prefijo = ""
    End Sub

    Private Shared Function Nombres(ByVal carpeta As String) As String()
        Dim lista = Directory.GetFiles(carpeta).Select(Function(f) Path.GetFileName(f)).ToArray()
        ' Ordinal order puts capitals before lowercase, e.g. "Ventas.mdb" ('V' 0x56) before
        ' "copia_Ventas.mdb" ('c' 0x63), so the expected arrays can be written in a fixed order.
        Array.Sort(lista, StringComparer.Ordinal)
        Return lista
    End Function

    <Fact>
    Public Sub LineaDeComandosCompactaEnCarpetaConEspacio()
        Dim carpeta As String = NuevaCarpeta()
        File.WriteAllText(carpeta & "Ventas.mdb", "datos")
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Compactador2012.exe")
        ' The trailing separator is dropped and each space becomes "@", so "…/bd 3f…/" goes on the
        ' command line as "…/bd@3f…", one token without quotes.
        Dim info As New ProcessStartInfo("mono", """" & exe & """ /ruta=" & carpeta.TrimEnd(Path.DirectorySeparatorChar).Replace(" ", "@") & " /basedatos=Ventas.mdb /clave=DEFECTO /prefijo=copia")
        info.UseShellExecute = False
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using proceso As Process = Process.Start(info)
            ' A hung process fails after 60000 ms instead of blocking the run.
            Assert.True(proceso.WaitForExit(60000))
            Assert.Equal(0, proceso.ExitCode)
        End Using
        ' The source stays, the copy gets the prefix plus an underscore, and a log file appears
        ' beside them.
        Assert.Equal({"Compactador2012.txt", "Ventas.mdb", "copia_Ventas.mdb"}, Nombres(carpeta))
        Assert.Equal("datos", File.ReadAllText(carpeta & "copia_Ventas.mdb"))
        Assert.Contains("¡Compactado OK: ", File.ReadAllText(carpeta & "Compactador2012.txt"))
    End Sub

    <Fact>
    Public Sub AddYearConservaElOriginalYAnadeLaFecha()
        Dim carpeta As String = NuevaCarpeta()
        ' A leftover Compactada.mdb from an earlier run is removed before compacting.
        Preparar(carpeta, "Ventas.mdb", "Stock.accdb", "Compactada.mdb")
        ' With "yyyyMMdd", Ventas.mdb is expected to become "Ventas", eight date digits, then
        ' ".mdb".
        Dim fecha As String = Format(Now, "yyyyMMdd")
        Assert.True(basCompactador.CompactarBD(carpeta, "Ventas.mdb", "", True))
        Assert.True(basCompactador.CompactarBD(carpeta, "Stock.accdb", "", True))
        ' Compactada.mdb is absent from the listing and both originals remain.
        Assert.Equal({"Compactador2012.txt", "Stock.accdb", "Stock" & fecha & ".accdb", "Ventas.mdb", "Ventas" & fecha & ".mdb"}, Nombres(carpeta))
        Assert.Equal("datos de Ventas.mdb", File.ReadAllText(carpeta & "Ventas" & fecha & ".mdb"))
        Assert.Equal("datos de Stock.accdb", File.ReadAllText(carpeta & "Stock" & fecha & ".accdb"))
    End Sub

    <Fact>
    Public Sub BaseQueNoExisteDevuelveFalseYLoAnota()
        Dim carpeta As String = NuevaCarpeta()
        Preparar(carpeta)
        Dim errmsg As String = ""
        ' errmsg starts empty, so the next check shows the call itself filled it.
        Assert.False(basCompactador.CompactarBD(carpeta, "NoExiste.mdb", "", False, errmsg))
        Assert.NotEqual("", errmsg)
        ' The same message must also reach the log in the folder.
        Assert.Contains(errmsg, File.ReadAllText(carpeta & "Compactador2012.txt"))
    End Sub

    <Fact>
    Public Sub BotonCompactarPoneElPanelVerdeOMuestraElError()
        Dim carpeta As String = NuevaCarpeta()
        Preparar(carpeta, "Gestion.accdb")
        basCompactador.BaseDatos = "Gestion.accdb"
        ' A password already given is the one the window compacts with.
        basCompactador.clave = "otra"
        Using frm As New FrmCompactar()
            frm.Show()
            frm.BtnCompactar.PerformClick()
            Assert.Equal("otra", basCompactador.clave)
            Assert.Equal(Color.Green, frm.PanOculto.BackColor)
            Assert.Equal("La compactación se ha realizado con éxito.", frm.LabTitulo.Text)
        End Using
        ' After a success the folder holds only the log and the source, with no extra compacted
        ' file left behind.
        Assert.Equal({"Compactador2012.txt", "Gestion.accdb"}, Nombres(carpeta))

        basCompactador.BaseDatos = "NoExiste.accdb"
        Using frm As New FrmCompactar()
            frm.Show()
            ' The panel's starting colour is kept, because a failed compaction must leave it
            ' unchanged.
            Dim rojo As Color = frm.PanOculto.BackColor
            frm.BtnCompactar.PerformClick()
            Assert.Equal(rojo, frm.PanOculto.BackColor)
            Assert.Contains("NoExiste.accdb", frm.LabTitulo.Text)
        End Using
    End Sub

End Class
