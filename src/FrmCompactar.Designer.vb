<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCompactar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCompactar))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BtnExaminar = New System.Windows.Forms.Button()
        Me.PanOculto = New System.Windows.Forms.Panel()
        Me.LabTitulo = New System.Windows.Forms.Label()
        Me.LabMsg = New System.Windows.Forms.Label()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.BtnCompactar = New System.Windows.Forms.Button()
        Me.BtnCambiarClave = New System.Windows.Forms.Button()
        Me.PanOculto.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'BtnExaminar
        '
        Me.BtnExaminar.Image = CType(resources.GetObject("BtnExaminar.Image"), System.Drawing.Image)
        Me.BtnExaminar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExaminar.Location = New System.Drawing.Point(154, 12)
        Me.BtnExaminar.Name = "BtnExaminar"
        Me.BtnExaminar.Size = New System.Drawing.Size(134, 59)
        Me.BtnExaminar.TabIndex = 0
        Me.BtnExaminar.Text = "Examinar"
        Me.BtnExaminar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExaminar.UseVisualStyleBackColor = True
        '
        'PanOculto
        '
        Me.PanOculto.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PanOculto.Controls.Add(Me.LabTitulo)
        Me.PanOculto.Location = New System.Drawing.Point(308, 12)
        Me.PanOculto.Name = "PanOculto"
        Me.PanOculto.Size = New System.Drawing.Size(450, 173)
        Me.PanOculto.TabIndex = 9
        Me.PanOculto.Visible = False
        '
        'LabTitulo
        '
        Me.LabTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTitulo.ForeColor = System.Drawing.Color.White
        Me.LabTitulo.Location = New System.Drawing.Point(8, 80)
        Me.LabTitulo.Name = "LabTitulo"
        Me.LabTitulo.Size = New System.Drawing.Size(437, 18)
        Me.LabTitulo.TabIndex = 0
        Me.LabTitulo.Text = "Compactando..."
        Me.LabTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabMsg
        '
        Me.LabMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabMsg.ForeColor = System.Drawing.Color.Black
        Me.LabMsg.Location = New System.Drawing.Point(13, 74)
        Me.LabMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabMsg.Name = "LabMsg"
        Me.LabMsg.Size = New System.Drawing.Size(441, 47)
        Me.LabMsg.TabIndex = 8
        Me.LabMsg.Text = "ruta"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancelar.Image = CType(resources.GetObject("BtnCancelar.Image"), System.Drawing.Image)
        Me.BtnCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCancelar.Location = New System.Drawing.Point(308, 125)
        Me.BtnCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnCancelar.Size = New System.Drawing.Size(146, 53)
        Me.BtnCancelar.TabIndex = 7
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCancelar.UseVisualStyleBackColor = True
        '
        'BtnCompactar
        '
        Me.BtnCompactar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCompactar.Enabled = False
        Me.BtnCompactar.Image = CType(resources.GetObject("BtnCompactar.Image"), System.Drawing.Image)
        Me.BtnCompactar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCompactar.Location = New System.Drawing.Point(4, 125)
        Me.BtnCompactar.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCompactar.Name = "BtnCompactar"
        Me.BtnCompactar.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnCompactar.Size = New System.Drawing.Size(146, 53)
        Me.BtnCompactar.TabIndex = 6
        Me.BtnCompactar.Text = "Compactar"
        Me.BtnCompactar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCompactar.UseVisualStyleBackColor = True
        '
        'BtnCambiarClave
        '
        Me.BtnCambiarClave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnCambiarClave.Enabled = False
        Me.BtnCambiarClave.Image = CType(resources.GetObject("BtnCambiarClave.Image"), System.Drawing.Image)
        Me.BtnCambiarClave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCambiarClave.Location = New System.Drawing.Point(154, 125)
        Me.BtnCambiarClave.Margin = New System.Windows.Forms.Padding(4)
        Me.BtnCambiarClave.Name = "BtnCambiarClave"
        Me.BtnCambiarClave.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnCambiarClave.Size = New System.Drawing.Size(146, 53)
        Me.BtnCambiarClave.TabIndex = 11
        Me.BtnCambiarClave.Text = "Cambio clave"
        Me.BtnCambiarClave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCambiarClave.UseVisualStyleBackColor = True
        Me.BtnCambiarClave.Visible = False
        '
        'FrmCompactar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(461, 181)
        Me.Controls.Add(Me.PanOculto)
        Me.Controls.Add(Me.LabMsg)
        Me.Controls.Add(Me.BtnCambiarClave)
        Me.Controls.Add(Me.BtnExaminar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.BtnCompactar)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCompactar"
        Me.Text = "Compactador 2012 con linea de comandos"
        Me.PanOculto.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnExaminar As System.Windows.Forms.Button
    Friend WithEvents PanOculto As System.Windows.Forms.Panel
    Friend WithEvents LabTitulo As System.Windows.Forms.Label
    Friend WithEvents LabMsg As System.Windows.Forms.Label
    Friend WithEvents BtnCancelar As System.Windows.Forms.Button
    Friend WithEvents BtnCompactar As System.Windows.Forms.Button
    Friend WithEvents BtnCambiarClave As System.Windows.Forms.Button

End Class
