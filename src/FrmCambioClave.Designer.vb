<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCambioClave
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCambioClave))
        Me.GroupBoxCambioContraseña = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TexContraseñaActual = New System.Windows.Forms.TextBox()
        Me.LabRepetirContraseña = New System.Windows.Forms.Label()
        Me.TexContraseñaNuevaConfirmacion = New System.Windows.Forms.TextBox()
        Me.TexContraseñaNueva = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnCancelar = New System.Windows.Forms.Button()
        Me.BtnAceptar = New System.Windows.Forms.Button()
        Me.CheMostrar = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabUnMomento = New System.Windows.Forms.Label()
        Me.GroupBoxCambioContraseña.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxCambioContraseña
        '
        Me.GroupBoxCambioContraseña.Controls.Add(Me.Label1)
        Me.GroupBoxCambioContraseña.Controls.Add(Me.TexContraseñaActual)
        Me.GroupBoxCambioContraseña.Controls.Add(Me.LabRepetirContraseña)
        Me.GroupBoxCambioContraseña.Controls.Add(Me.TexContraseñaNuevaConfirmacion)
        Me.GroupBoxCambioContraseña.Controls.Add(Me.TexContraseñaNueva)
        Me.GroupBoxCambioContraseña.Controls.Add(Me.Label5)
        Me.GroupBoxCambioContraseña.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCambioContraseña.Location = New System.Drawing.Point(103, 41)
        Me.GroupBoxCambioContraseña.Name = "GroupBoxCambioContraseña"
        Me.GroupBoxCambioContraseña.Size = New System.Drawing.Size(412, 156)
        Me.GroupBoxCambioContraseña.TabIndex = 0
        Me.GroupBoxCambioContraseña.TabStop = False
        Me.GroupBoxCambioContraseña.Text = "Cambio de contraseña"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Introducir la contraseña actual"
        '
        'TexContraseñaActual
        '
        Me.TexContraseñaActual.Location = New System.Drawing.Point(248, 36)
        Me.TexContraseñaActual.Name = "TexContraseñaActual"
        Me.TexContraseñaActual.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TexContraseñaActual.Size = New System.Drawing.Size(132, 22)
        Me.TexContraseñaActual.TabIndex = 0
        '
        'LabRepetirContraseña
        '
        Me.LabRepetirContraseña.AutoSize = True
        Me.LabRepetirContraseña.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabRepetirContraseña.Location = New System.Drawing.Point(64, 113)
        Me.LabRepetirContraseña.Name = "LabRepetirContraseña"
        Me.LabRepetirContraseña.Size = New System.Drawing.Size(178, 16)
        Me.LabRepetirContraseña.TabIndex = 6
        Me.LabRepetirContraseña.Text = "Repetir la nueva Contraseña"
        '
        'TexContraseñaNuevaConfirmacion
        '
        Me.TexContraseñaNuevaConfirmacion.Location = New System.Drawing.Point(248, 110)
        Me.TexContraseñaNuevaConfirmacion.Name = "TexContraseñaNuevaConfirmacion"
        Me.TexContraseñaNuevaConfirmacion.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TexContraseñaNuevaConfirmacion.Size = New System.Drawing.Size(132, 22)
        Me.TexContraseñaNuevaConfirmacion.TabIndex = 2
        '
        'TexContraseñaNueva
        '
        Me.TexContraseñaNueva.Location = New System.Drawing.Point(248, 73)
        Me.TexContraseñaNueva.Name = "TexContraseñaNueva"
        Me.TexContraseñaNueva.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TexContraseñaNueva.Size = New System.Drawing.Size(132, 22)
        Me.TexContraseñaNueva.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(54, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(188, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Introducir la nueva Contraseña"
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancelar.Image = CType(resources.GetObject("BtnCancelar.Image"), System.Drawing.Image)
        Me.BtnCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCancelar.Location = New System.Drawing.Point(269, 212)
        Me.BtnCancelar.Margin = New System.Windows.Forms.Padding(5)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Padding = New System.Windows.Forms.Padding(5)
        Me.BtnCancelar.Size = New System.Drawing.Size(118, 52)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCancelar.UseVisualStyleBackColor = False
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAceptar.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BtnAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptar.Image = CType(resources.GetObject("BtnAceptar.Image"), System.Drawing.Image)
        Me.BtnAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnAceptar.Location = New System.Drawing.Point(397, 212)
        Me.BtnAceptar.Margin = New System.Windows.Forms.Padding(5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Padding = New System.Windows.Forms.Padding(5)
        Me.BtnAceptar.Size = New System.Drawing.Size(118, 52)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAceptar.UseVisualStyleBackColor = False
        '
        'CheMostrar
        '
        Me.CheMostrar.AutoSize = True
        Me.CheMostrar.Location = New System.Drawing.Point(28, 244)
        Me.CheMostrar.Name = "CheMostrar"
        Me.CheMostrar.Size = New System.Drawing.Size(139, 20)
        Me.CheMostrar.TabIndex = 5
        Me.CheMostrar.Text = "Mostrar caracteres"
        Me.CheMostrar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 83)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'LabUnMomento
        '
        Me.LabUnMomento.AutoSize = True
        Me.LabUnMomento.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabUnMomento.ForeColor = System.Drawing.Color.Red
        Me.LabUnMomento.Location = New System.Drawing.Point(5, 202)
        Me.LabUnMomento.Name = "LabUnMomento"
        Me.LabUnMomento.Size = New System.Drawing.Size(256, 39)
        Me.LabUnMomento.TabIndex = 7
        Me.LabUnMomento.Text = "Un momento...."
        Me.LabUnMomento.Visible = False
        '
        'FrmCambioClave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnCancelar
        Me.ClientSize = New System.Drawing.Size(541, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabUnMomento)
        Me.Controls.Add(Me.CheMostrar)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.Controls.Add(Me.GroupBoxCambioContraseña)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmCambioClave"
        Me.Text = "Cambio de contraseña de la base de datos GESTION"
        Me.GroupBoxCambioContraseña.ResumeLayout(False)
        Me.GroupBoxCambioContraseña.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxCambioContraseña As System.Windows.Forms.GroupBox
    Friend WithEvents LabRepetirContraseña As System.Windows.Forms.Label
    Friend WithEvents TexContraseñaNuevaConfirmacion As System.Windows.Forms.TextBox
    Friend WithEvents TexContraseñaNueva As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnCancelar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TexContraseñaActual As System.Windows.Forms.TextBox
    Friend WithEvents BtnAceptar As System.Windows.Forms.Button
    Friend WithEvents CheMostrar As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabUnMomento As System.Windows.Forms.Label
End Class
