' Changes the password of an Access database file through OLE DB. Load gets the provider factory
' and builds a base connection string from pRuta and pNombreBD, so pRuta must be set before the
' form is shown. Aceptar validates the three text boxes, adds the current password and exclusive
' mode to that string, opens a connection and runs ALTER DATABASE PASSWORD. On success, and on
' Cancelar, the whole application ends. On failure the string is put back so another attempt
' starts from the Load state.
Option Explicit On


Public Class FrmCambioClave
    Public pRuta As String
    Public pNombreBD As String = "Gestion.accdb"
    Dim ContraseñaNueva As String = ""

    Dim pFabrica As System.Data.Common.DbProviderFactory
    Dim pCadenaConexion As String
    Public pCredencialesCrea As String

    Dim pProveedorDatos As String = "System.Data.OleDb"
    Dim pC_UsuarioPorDefectoPrograma As String

    Private Sub BtnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles BtnCancelar.Click
        End
    End Sub

    ''' <summary>
    ''' Checked shows all three passwords and hides the confirmation box and its label. BtnAceptar
    ''' reads the label's visibility to decide whether a repetition is required, so in visible mode
    ''' no confirmation is compared.
    ''' </summary>
    Private Sub CheMostrar_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheMostrar.CheckedChanged
        If CheMostrar.Checked = True Then
            TexContraseñaActual.PasswordChar = ""
            TexContraseñaNueva.PasswordChar = ""
            TexContraseñaNuevaConfirmacion.PasswordChar = ""
            TexContraseñaNuevaConfirmacion.Visible = False
            LabRepetirContraseña.Visible = False
        Else
            TexContraseñaActual.PasswordChar = "*"
            TexContraseñaNueva.PasswordChar = "*"
            TexContraseñaNuevaConfirmacion.PasswordChar = "*"
            TexContraseñaNuevaConfirmacion.Visible = True
            LabRepetirContraseña.Visible = True
        End If

    End Sub

    Private Sub BtnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles BtnAceptar.Click

        'VAMOS A COMPROBAR QUE LAS DOS CONTRASEÑAS QUE NATEN SON CORRECTAS.-
        If LabRepetirContraseña.Visible = True Then
            ' The repetition is checked only in masked mode, when the confirmation box is on
            ' screen.
            If TexContraseñaNueva.Text <> TexContraseñaNuevaConfirmacion.Text Then

                MsgBox("La contraseña nueva no coincide con su repetición.", vbCritical, "Error")
                TexContraseñaNueva.Text = ""
                TexContraseñaNuevaConfirmacion.Text = ""
                TexContraseñaNueva.Focus()
                Exit Sub
            End If
        End If

        ' Only a blank or whitespace-only new password is rejected here.
        If TexContraseñaNueva.Text.Trim = "" Then
            MsgBox("La contraseña debe contener números y letras.", vbCritical, "Error")
            TexContraseñaNueva.Focus()
            Exit Sub
        End If

        ' The exact, case-sensitive match stops a change that would alter nothing.
        If TexContraseñaActual.Text = TexContraseñaNueva.Text Then
            MsgBox("La contraseña actual y la nueva es la misma. No se ha cambiado la contraseña.", vbCritical + vbOKOnly, "Error")
            TexContraseñaNueva.Focus()
            Exit Sub
        End If

        ContraseñaNueva = TexContraseñaNueva.Text

        Dim lQuery As String
        ' Kept so that a failed attempt leaves the connection string as Load made it.
        Dim lCadenaConexionInicial As String = pCadenaConexion

        ' With a current password the statement lists the new one, then the old one, for example
        ' current "a" and new "b" give ALTER DATABASE PASSWORD [b] [a]. The connection must also
        ' log in with the old one. An empty current field sends NULL, for a file that has no
        ' password, and adds no password to the connection string.
        If TexContraseñaActual.Text <> "" Then
            lQuery = "ALTER DATABASE PASSWORD [" & TexContraseñaNueva.Text & "] [" & TexContraseñaActual.Text & "]"

            'VAMOS A METER "CONTRASEÑA" = A LA CADENA DE CONEXION
            If Mid(pCadenaConexion, Len(pCadenaConexion), 1) = ";" Then
                pCadenaConexion = pCadenaConexion & "Jet OLEDB:Database Password=" & TexContraseñaActual.Text & ";"
            Else
                pCadenaConexion = pCadenaConexion & ";Jet OLEDB:Database Password=" & TexContraseñaActual.Text & ";"
            End If

        Else
            lQuery = "ALTER DATABASE PASSWORD [" & TexContraseñaNueva.Text & "] NULL"
        End If

        ' The database password can be changed only while the file is opened exclusively.
        If Mid(pCadenaConexion, Len(pCadenaConexion), 1) = ";" Then
            pCadenaConexion = pCadenaConexion & "Mode=Share Exclusive"
        Else
            pCadenaConexion = pCadenaConexion & ";Mode=Share Exclusive"
        End If

        'VAMOS A DAR EL VALOR DE VERDADERO A LabUnMomento. PARA QUE HAYA ALGUNA PALABRA O OPERACION POR LA QUE LE USUARIO ESPERE.-
        LabUnMomento.Visible = True
        Cursor = Cursors.WaitCursor
        ' Lets the waiting label and cursor repaint before Open and ExecuteNonQuery block the UI
        ' thread.
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()

        'ABRIR LA CONEXION
        Dim lConexionAux As System.Data.Common.DbConnection
        Dim lComandoAux As System.Data.Common.DbCommand

        lConexionAux = pFabrica.CreateConnection
        lConexionAux.ConnectionString = pCadenaConexion
        lComandoAux = pFabrica.CreateCommand
        lComandoAux.CommandText = lQuery
        lComandoAux.Connection = lConexionAux

        'VAMOS A COMPROBAR QUE AL CREAR LA CONEXION LA BAE DE DATOS LE RECONOCE LA CONTRASEÑA@
        Try
            ' Open fails here if the current password is wrong or the file cannot be opened
            ' exclusively. The Catch then puts back the original connection string and the normal
            ' cursor.
            lConexionAux.Open()
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()
            Threading.Thread.Sleep(1000)

            lComandoAux.ExecuteNonQuery()
        Catch ex As Exception
            lConexionAux.Close()
            pCadenaConexion = lCadenaConexionInicial
            MsgBox(ex.Message)
            LabUnMomento.Visible = False
            Cursor = Cursors.Default
            Exit Sub
        End Try

        lConexionAux.Close()
        LabUnMomento.Visible = False
        Cursor = Cursors.Default
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()

        MsgBox("La contraseña se ha cambiado con éxito.", vbInformation, "Felicidades")

        ' The application ends right after a success.
        MsgBox("Ahora se va a cerar el programa.", vbInformation, "Atención")

        End

    End Sub


    Private Sub FrmCambioClave_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        pFabrica = System.Data.Common.DbProviderFactories.GetFactory(pProveedorDatos)
        ' pRuta is joined with a backslash, so it is expected without a trailing one.
        pCadenaConexion = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pRuta & "\" & pNombreBD & ";Persist Security Info=False;"
    End Sub

    Private Sub FrmCambioClave_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' The form opens in visible mode, with the confirmation box hidden.
        CheMostrar.Checked = True
    End Sub

    Private Sub TexContraseñaNuevaConfirmacion_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TexContraseñaNuevaConfirmacion.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.BtnAceptar.PerformClick()
        End If
    End Sub

    Private Sub TexContraseñaNueva_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TexContraseñaNueva.KeyDown
        ' Enter submits at once when no confirmation is shown. Otherwise it moves focus to the
        ' repetition box, whose own Enter handler then submits.
        If e.KeyCode = Keys.Enter Then
            If Me.CheMostrar.Checked = True Then
                Me.BtnAceptar.PerformClick()
            Else
                Me.TexContraseñaNuevaConfirmacion.Focus()
            End If
        End If
    End Sub
End Class
