<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fr_CuentaEmail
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Fr_CuentaEmail))
        Me.Lbl_Email = New System.Windows.Forms.Label
        Me.Cl_Email = New System.Windows.Forms.TextBox
        Me.Cl_Pass = New System.Windows.Forms.TextBox
        Me.Lbl_Clave = New System.Windows.Forms.Label
        Me.Cl_Host = New System.Windows.Forms.TextBox
        Me.Lbl_Host = New System.Windows.Forms.Label
        Me.List_Email = New System.Windows.Forms.ListBox
        Me.ListaImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Bot_Kill = New System.Windows.Forms.Button
        Me.ListaImagesPerfil = New System.Windows.Forms.ImageList(Me.components)
        Me.Bot_Add = New System.Windows.Forms.Button
        Me.Bot_Cancelar = New System.Windows.Forms.Button
        Me.Bot_Aceptar = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.BotSalir = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Cl_Puerto = New System.Windows.Forms.TextBox
        Me.Lbl_Puerto = New System.Windows.Forms.Label
        Me.Ch_ActivSSL = New System.Windows.Forms.CheckBox
        Me.Lbl_Usuario = New System.Windows.Forms.Label
        Me.Cl_Usuario = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cl_EmailsXMin = New System.Windows.Forms.TextBox
        Me.Cl_DestXEmails = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Lbl_Email
        '
        Me.Lbl_Email.AutoSize = True
        Me.Lbl_Email.BackColor = System.Drawing.Color.White
        Me.Lbl_Email.ForeColor = System.Drawing.Color.DarkGray
        Me.Lbl_Email.Location = New System.Drawing.Point(49, 115)
        Me.Lbl_Email.Name = "Lbl_Email"
        Me.Lbl_Email.Size = New System.Drawing.Size(32, 13)
        Me.Lbl_Email.TabIndex = 0
        Me.Lbl_Email.Text = "Email"
        '
        'Cl_Email
        '
        Me.Cl_Email.ForeColor = System.Drawing.Color.DimGray
        Me.Cl_Email.Location = New System.Drawing.Point(46, 112)
        Me.Cl_Email.Name = "Cl_Email"
        Me.Cl_Email.Size = New System.Drawing.Size(432, 20)
        Me.Cl_Email.TabIndex = 1
        '
        'Cl_Pass
        '
        Me.Cl_Pass.ForeColor = System.Drawing.Color.DimGray
        Me.Cl_Pass.Location = New System.Drawing.Point(46, 173)
        Me.Cl_Pass.Name = "Cl_Pass"
        Me.Cl_Pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Cl_Pass.Size = New System.Drawing.Size(113, 20)
        Me.Cl_Pass.TabIndex = 3
        '
        'Lbl_Clave
        '
        Me.Lbl_Clave.AutoSize = True
        Me.Lbl_Clave.BackColor = System.Drawing.Color.White
        Me.Lbl_Clave.ForeColor = System.Drawing.Color.DarkGray
        Me.Lbl_Clave.Location = New System.Drawing.Point(49, 176)
        Me.Lbl_Clave.Name = "Lbl_Clave"
        Me.Lbl_Clave.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_Clave.TabIndex = 2
        Me.Lbl_Clave.Text = "Clave"
        '
        'Cl_Host
        '
        Me.Cl_Host.ForeColor = System.Drawing.Color.DimGray
        Me.Cl_Host.Location = New System.Drawing.Point(46, 203)
        Me.Cl_Host.Name = "Cl_Host"
        Me.Cl_Host.Size = New System.Drawing.Size(432, 20)
        Me.Cl_Host.TabIndex = 4
        '
        'Lbl_Host
        '
        Me.Lbl_Host.AutoSize = True
        Me.Lbl_Host.BackColor = System.Drawing.Color.White
        Me.Lbl_Host.ForeColor = System.Drawing.Color.DarkGray
        Me.Lbl_Host.Location = New System.Drawing.Point(49, 206)
        Me.Lbl_Host.Name = "Lbl_Host"
        Me.Lbl_Host.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_Host.TabIndex = 4
        Me.Lbl_Host.Text = "Host"
        '
        'List_Email
        '
        Me.List_Email.FormattingEnabled = True
        Me.List_Email.Location = New System.Drawing.Point(46, 320)
        Me.List_Email.Name = "List_Email"
        Me.List_Email.Size = New System.Drawing.Size(694, 108)
        Me.List_Email.TabIndex = 11
        '
        'ListaImages
        '
        Me.ListaImages.ImageStream = CType(resources.GetObject("ListaImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImages.Images.SetKeyName(0, "add.png")
        Me.ListaImages.Images.SetKeyName(1, "edit.png")
        Me.ListaImages.Images.SetKeyName(2, "delete.png")
        Me.ListaImages.Images.SetKeyName(3, "settings.png")
        '
        'Bot_Kill
        '
        Me.Bot_Kill.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Kill.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Kill.FlatAppearance.BorderSize = 0
        Me.Bot_Kill.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Kill.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Kill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Kill.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Kill.ImageIndex = 2
        Me.Bot_Kill.ImageList = Me.ListaImagesPerfil
        Me.Bot_Kill.Location = New System.Drawing.Point(715, 287)
        Me.Bot_Kill.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Kill.Name = "Bot_Kill"
        Me.Bot_Kill.Size = New System.Drawing.Size(26, 24)
        Me.Bot_Kill.TabIndex = 17
        Me.Bot_Kill.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Kill.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_Kill.UseVisualStyleBackColor = False
        '
        'ListaImagesPerfil
        '
        Me.ListaImagesPerfil.ImageStream = CType(resources.GetObject("ListaImagesPerfil.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagesPerfil.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImagesPerfil.Images.SetKeyName(0, "adds.png")
        Me.ListaImagesPerfil.Images.SetKeyName(1, "editsb.png")
        Me.ListaImagesPerfil.Images.SetKeyName(2, "cancel.png")
        '
        'Bot_Add
        '
        Me.Bot_Add.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Add.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Add.FlatAppearance.BorderSize = 0
        Me.Bot_Add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Add.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Add.ImageIndex = 0
        Me.Bot_Add.ImageList = Me.ListaImagesPerfil
        Me.Bot_Add.Location = New System.Drawing.Point(688, 287)
        Me.Bot_Add.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Add.Name = "Bot_Add"
        Me.Bot_Add.Size = New System.Drawing.Size(21, 24)
        Me.Bot_Add.TabIndex = 16
        Me.Bot_Add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Add.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_Add.UseVisualStyleBackColor = False
        '
        'Bot_Cancelar
        '
        Me.Bot_Cancelar.BackColor = System.Drawing.Color.Silver
        Me.Bot_Cancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Cancelar.FlatAppearance.BorderSize = 0
        Me.Bot_Cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Cancelar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_Cancelar.ForeColor = System.Drawing.Color.White
        Me.Bot_Cancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Bot_Cancelar.Location = New System.Drawing.Point(636, 444)
        Me.Bot_Cancelar.Name = "Bot_Cancelar"
        Me.Bot_Cancelar.Size = New System.Drawing.Size(104, 28)
        Me.Bot_Cancelar.TabIndex = 10
        Me.Bot_Cancelar.Text = "Cancelar"
        Me.Bot_Cancelar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Bot_Cancelar.UseVisualStyleBackColor = False
        '
        'Bot_Aceptar
        '
        Me.Bot_Aceptar.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Bot_Aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Aceptar.FlatAppearance.BorderSize = 0
        Me.Bot_Aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Aceptar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_Aceptar.ForeColor = System.Drawing.Color.White
        Me.Bot_Aceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Bot_Aceptar.Location = New System.Drawing.Point(46, 444)
        Me.Bot_Aceptar.Name = "Bot_Aceptar"
        Me.Bot_Aceptar.Size = New System.Drawing.Size(322, 28)
        Me.Bot_Aceptar.TabIndex = 9
        Me.Bot_Aceptar.Text = "Aceptar"
        Me.Bot_Aceptar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Bot_Aceptar.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoEllipsis = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Light", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Silver
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(-29, -54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(375, 43)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Configuración Plantilla"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Light", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Silver
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(12, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(375, 43)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Cuentas "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Location = New System.Drawing.Point(15, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(169, 30)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Perfil de Cuentas"
        '
        'BotSalir
        '
        Me.BotSalir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BotSalir.FlatAppearance.BorderSize = 0
        Me.BotSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BotSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BotSalir.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BotSalir.ForeColor = System.Drawing.Color.DimGray
        Me.BotSalir.Location = New System.Drawing.Point(748, 12)
        Me.BotSalir.Name = "BotSalir"
        Me.BotSalir.Size = New System.Drawing.Size(23, 29)
        Me.BotSalir.TabIndex = 53
        Me.BotSalir.Text = "X"
        Me.BotSalir.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Location = New System.Drawing.Point(15, 287)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(201, 30)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Cuentas Disponibles"
        '
        'Cl_Puerto
        '
        Me.Cl_Puerto.ForeColor = System.Drawing.Color.DimGray
        Me.Cl_Puerto.Location = New System.Drawing.Point(46, 229)
        Me.Cl_Puerto.Name = "Cl_Puerto"
        Me.Cl_Puerto.Size = New System.Drawing.Size(113, 20)
        Me.Cl_Puerto.TabIndex = 5
        '
        'Lbl_Puerto
        '
        Me.Lbl_Puerto.AutoSize = True
        Me.Lbl_Puerto.BackColor = System.Drawing.Color.White
        Me.Lbl_Puerto.ForeColor = System.Drawing.Color.DarkGray
        Me.Lbl_Puerto.Location = New System.Drawing.Point(49, 232)
        Me.Lbl_Puerto.Name = "Lbl_Puerto"
        Me.Lbl_Puerto.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_Puerto.TabIndex = 55
        Me.Lbl_Puerto.Text = "Puerto"
        '
        'Ch_ActivSSL
        '
        Me.Ch_ActivSSL.AutoSize = True
        Me.Ch_ActivSSL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Ch_ActivSSL.ForeColor = System.Drawing.Color.DimGray
        Me.Ch_ActivSSL.Location = New System.Drawing.Point(46, 258)
        Me.Ch_ActivSSL.Name = "Ch_ActivSSL"
        Me.Ch_ActivSSL.Size = New System.Drawing.Size(79, 17)
        Me.Ch_ActivSSL.TabIndex = 6
        Me.Ch_ActivSSL.Text = "Activar SSL"
        Me.Ch_ActivSSL.UseVisualStyleBackColor = True
        '
        'Lbl_Usuario
        '
        Me.Lbl_Usuario.AutoSize = True
        Me.Lbl_Usuario.BackColor = System.Drawing.Color.White
        Me.Lbl_Usuario.ForeColor = System.Drawing.Color.DarkGray
        Me.Lbl_Usuario.Location = New System.Drawing.Point(49, 146)
        Me.Lbl_Usuario.Name = "Lbl_Usuario"
        Me.Lbl_Usuario.Size = New System.Drawing.Size(43, 13)
        Me.Lbl_Usuario.TabIndex = 58
        Me.Lbl_Usuario.Text = "Usuario"
        '
        'Cl_Usuario
        '
        Me.Cl_Usuario.ForeColor = System.Drawing.Color.DimGray
        Me.Cl_Usuario.Location = New System.Drawing.Point(46, 143)
        Me.Cl_Usuario.Name = "Cl_Usuario"
        Me.Cl_Usuario.Size = New System.Drawing.Size(432, 20)
        Me.Cl_Usuario.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Location = New System.Drawing.Point(509, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 30)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Control Anti-Spam"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(511, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 62)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Revise el contrato que tiene con su servidor de correos y estipule la cantidad de" & _
            " envíos masivos y tiempos entre ellos para no ser marcado como Spam. 0 = Sin lími" & _
            "tes"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(511, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 13)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "Cantidad de Emails por minuto"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.ForeColor = System.Drawing.Color.DarkGray
        Me.Label8.Location = New System.Drawing.Point(511, 210)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 13)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Cantidad de destinatarios por Email"
        '
        'cl_EmailsXMin
        '
        Me.cl_EmailsXMin.ForeColor = System.Drawing.Color.DimGray
        Me.cl_EmailsXMin.Location = New System.Drawing.Point(688, 177)
        Me.cl_EmailsXMin.Name = "cl_EmailsXMin"
        Me.cl_EmailsXMin.Size = New System.Drawing.Size(52, 20)
        Me.cl_EmailsXMin.TabIndex = 7
        Me.cl_EmailsXMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cl_DestXEmails
        '
        Me.Cl_DestXEmails.BackColor = System.Drawing.Color.Silver
        Me.Cl_DestXEmails.Enabled = False
        Me.Cl_DestXEmails.ForeColor = System.Drawing.Color.DimGray
        Me.Cl_DestXEmails.Location = New System.Drawing.Point(689, 203)
        Me.Cl_DestXEmails.Name = "Cl_DestXEmails"
        Me.Cl_DestXEmails.Size = New System.Drawing.Size(51, 20)
        Me.Cl_DestXEmails.TabIndex = 8
        Me.Cl_DestXEmails.Text = "1"
        Me.Cl_DestXEmails.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fr_CuentaEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(783, 483)
        Me.Controls.Add(Me.Cl_DestXEmails)
        Me.Controls.Add(Me.cl_EmailsXMin)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Lbl_Usuario)
        Me.Controls.Add(Me.Cl_Usuario)
        Me.Controls.Add(Me.Ch_ActivSSL)
        Me.Controls.Add(Me.Lbl_Puerto)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BotSalir)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Bot_Cancelar)
        Me.Controls.Add(Me.Bot_Aceptar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Bot_Kill)
        Me.Controls.Add(Me.Bot_Add)
        Me.Controls.Add(Me.List_Email)
        Me.Controls.Add(Me.Lbl_Host)
        Me.Controls.Add(Me.Lbl_Clave)
        Me.Controls.Add(Me.Lbl_Email)
        Me.Controls.Add(Me.Cl_Email)
        Me.Controls.Add(Me.Cl_Pass)
        Me.Controls.Add(Me.Cl_Host)
        Me.Controls.Add(Me.Cl_Puerto)
        Me.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Fr_CuentaEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_Email As System.Windows.Forms.Label
    Friend WithEvents Cl_Email As System.Windows.Forms.TextBox
    Friend WithEvents Cl_Pass As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Clave As System.Windows.Forms.Label
    Friend WithEvents Cl_Host As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Host As System.Windows.Forms.Label
    Friend WithEvents List_Email As System.Windows.Forms.ListBox
    Friend WithEvents ListaImages As System.Windows.Forms.ImageList
    Friend WithEvents Bot_Kill As System.Windows.Forms.Button
    Friend WithEvents Bot_Add As System.Windows.Forms.Button
    Friend WithEvents Bot_Cancelar As System.Windows.Forms.Button
    Friend WithEvents Bot_Aceptar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BotSalir As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cl_Puerto As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Puerto As System.Windows.Forms.Label
    Friend WithEvents ListaImagesPerfil As System.Windows.Forms.ImageList
    Friend WithEvents Ch_ActivSSL As System.Windows.Forms.CheckBox
    Friend WithEvents Lbl_Usuario As System.Windows.Forms.Label
    Friend WithEvents Cl_Usuario As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cl_EmailsXMin As System.Windows.Forms.TextBox
    Friend WithEvents Cl_DestXEmails As System.Windows.Forms.TextBox
End Class
