' Windows form that compacts an Access database file and opens a separate form for changing its
' password. The path, file name and password live in the shared fields of basCompactador, which
' can be filled from command-line switches or by the file dialog. They must be set before the form
' loads or before Compactar is pressed, because the Load handler and the Compactar handler read
' them directly. Progress and the result appear on a panel sized to cover the whole form; clicking
' the panel hides it again.
Imports Microsoft.Office.Interop.Access.Dao


Public Class FrmCompactar
   
    ''' <summary>
    ''' Returns 0 when there are no arguments and 1 otherwise. Unknown switches and arguments
    ''' without "=" are ignored, and a repeated switch keeps its last value.
    ''' </summary>
    Private Function LeerLineaComandos() As Integer
        Dim item, ValorTemp As String
        Dim llc As Integer
        llc = My.Application.CommandLineArgs.Count
        If llc = 0 Then Return 0
        For Each item In My.Application.CommandLineArgs
            Dim elem As String
            ValorTemp = item.ToLower
            ' Takes the lowercased prefix up to and including "=", so switch names match in any
            ' case. For "/BaseDatos=Datos.mdb", "=" is at position 11, giving "/basedatos=". When
            ' there is no "=", InStr returns 0 and the prefix is empty.
            elem = Mid(ValorTemp, 1, InStr(1, ValorTemp, "=", vbBinaryCompare))
            Select Case elem
                Case "/ruta="
                    ' The value is cut from the original item, not the lowered copy, so
                    ' "Datos.mdb" keeps its case.
                    basCompactador.ruta = item.Remove(0, elem.Length)
                    ' The "@" character stands for spaces in the path.
                    basCompactador.ruta = basCompactador.ruta.Replace("@", " ")
                Case "/basedatos="
                    basCompactador.BaseDatos = item.Remove(0, elem.Length)
                Case "/clave="
                    basCompactador.clave = item.Remove(0, elem.Length)
            End Select
        Next
        Return 1
    End Function

    Private Sub BtnExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExaminar.Click
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "Microsoft Access Database 97|*.mdb|Microsoft Access Database 2010|*.accdb|All files (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Base de datos a compactar"
        OpenFileDialog1.RestoreDirectory = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Visualizar los datos de la ruta a compactar
            basCompactador.BaseDatos = OpenFileDialog1.SafeFileName
            ' The folder is the full name minus the file name, so it keeps its trailing backslash.
            ' For example, "C:\Datos\x.mdb" with "x.mdb" gives "C:\Datos\".
            basCompactador.ruta = Mid(OpenFileDialog1.FileName, 1, OpenFileDialog1.FileName.Length - basCompactador.BaseDatos.Length)
            LabMsg.Text = "Base de datos: " & basCompactador.BaseDatos & vbCrLf
            LabMsg.Text += "Ruta: " & basCompactador.ruta & vbCrLf
            BtnCompactar.Enabled = True
            BtnCambiarClave.Enabled = True
        Else
            ' Cancelling clears any earlier choice and disables both actions.
            basCompactador.BaseDatos = ""
            basCompactador.ruta = ""
            LabMsg.Text = "Base de datos: " & basCompactador.BaseDatos & vbCrLf
            LabMsg.Text += "Ruta: " & basCompactador.ruta & vbCrLf
            BtnCompactar.Enabled = False
            BtnCambiarClave.Enabled = False
        End If
    End Sub

    Private Sub BtnCompactar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCompactar.Click
        Dim errmsg As String
        errmsg = ""

        ' The built-in password is used only when no other was given.
        If basCompactador.clave = "" Then basCompactador.clave = "CLAVE_BASE_DATOS"
        PanOculto.Visible = True
        Me.PanOculto.BringToFront()
        ' The panel is raised and messages are pumped so that it paints before the blocking
        ' compaction call runs.
        Application.DoEvents()
        Me.PanOculto.BringToFront()
        Application.DoEvents()
        LabTitulo.Text = "Compactando..."
        If basCompactador.CompactarBD(basCompactador.ruta, basCompactador.BaseDatos, basCompactador.clave, False, errmsg) Then
            PanOculto.BackColor = Color.Green
            LabTitulo.Text = "La compactación se ha realizado con éxito."
        Else
            ' A failure shows red behind the error text, even after an earlier success.
            PanOculto.BackColor = Color.FromArgb(192, 0, 0)
            ' The text returned in errmsg becomes the panel title.
            LabTitulo.Text = errmsg
        End If


    End Sub

    ''' <summary>
    ''' End stops the whole process at once, without the usual form closing events.
    ''' </summary>
    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        End
    End Sub

    Private Sub FrmCompactar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PanOculto.Width = Me.ClientRectangle.Width
        PanOculto.Height = Me.ClientRectangle.Height
        ' The panel covers the client area.
        PanOculto.Location = New Point(0, 0)

        If basCompactador.BaseDatos = "" Then
            BtnCompactar.Enabled = False
            BtnExaminar.Visible = True
        Else
            LabMsg.Text = "Base de datos: " & basCompactador.BaseDatos & vbCrLf
            LabMsg.Text += "Ruta: " & basCompactador.ruta & vbCrLf
            ' The password is shown only when the database came in before loading, such as from
            ' the command line.
            LabMsg.Text += "Clave: " & basCompactador.clave & vbCrLf
            BtnCompactar.Enabled = True
            BtnExaminar.Visible = False
        End If
    End Sub

    Private Sub BtnCambiarClave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCambiarClave.Click
        ' The values are handed to the default instance of FrmCambioClave before it opens without
        ' blocking this form.
        FrmCambioClave.pRuta = basCompactador.ruta
        FrmCambioClave.pNombreBD = basCompactador.BaseDatos
        FrmCambioClave.Show()
    End Sub

    Private Sub PanOculto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanOculto.Click
        ' Hides the result panel so the form's buttons can be used again.
        PanOculto.Visible = False
    End Sub

    Private Sub PanOculto_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanOculto.Paint

    End Sub
End Class
