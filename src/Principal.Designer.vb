<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Principal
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Principal))
        Me.Bot_Borrar = New System.Windows.Forms.Button()
        Me.ListaImages = New System.Windows.Forms.ImageList(Me.components)
        Me.BotMas = New System.Windows.Forms.Button()
        Me.BotEditar = New System.Windows.Forms.Button()
        Me.LblEtiqueta = New System.Windows.Forms.Label()
        Me.Bot_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Bot_Email = New System.Windows.Forms.Button()
        Me.Bot_Cuentas = New System.Windows.Forms.Button()
        Me.BotSalir = New System.Windows.Forms.Button()
        Me.Bot_Perfil_ADD = New System.Windows.Forms.Button()
        Me.ListaImagesPerfil = New System.Windows.Forms.ImageList(Me.components)
        Me.Bot_Perfil_Edit = New System.Windows.Forms.Button()
        Me.Bot_informe = New System.Windows.Forms.Button()
        Me.Bot_Minimizar = New System.Windows.Forms.Button()
        Me.Bot_Ocultar = New System.Windows.Forms.Button()
        Me.ListRTF = New System.Windows.Forms.ListBox()
        Me.LblNameEmp = New System.Windows.Forms.Label()
        Me.ListaCuenta = New System.Windows.Forms.ComboBox()
        Me.List_Perfil = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer_Email = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_SPAM = New System.Windows.Forms.Timer(Me.components)
        Me.Ico_BarraTareas = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lbl_CantEnvios = New System.Windows.Forms.Label()
        Me.Lbl_Proceso = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bot_Borrar
        '
        Me.Bot_Borrar.BackColor = System.Drawing.Color.White
        Me.Bot_Borrar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Borrar.FlatAppearance.BorderSize = 0
        Me.Bot_Borrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Borrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Borrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Borrar.ImageIndex = 2
        Me.Bot_Borrar.ImageList = Me.ListaImages
        Me.Bot_Borrar.Location = New System.Drawing.Point(786, 14)
        Me.Bot_Borrar.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Borrar.Name = "Bot_Borrar"
        Me.Bot_Borrar.Size = New System.Drawing.Size(36, 41)
        Me.Bot_Borrar.TabIndex = 15
        Me.Bot_Borrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Borrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.Bot_Borrar, "Borrar")
        Me.Bot_Borrar.UseVisualStyleBackColor = False
        '
        'ListaImages
        '
        Me.ListaImages.ImageStream = CType(resources.GetObject("ListaImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImages.Images.SetKeyName(0, "add.png")
        Me.ListaImages.Images.SetKeyName(1, "edit.png")
        Me.ListaImages.Images.SetKeyName(2, "delete.png")
        Me.ListaImages.Images.SetKeyName(3, "settings.png")
        Me.ListaImages.Images.SetKeyName(4, "Ribbon.png")
        '
        'BotMas
        '
        Me.BotMas.BackColor = System.Drawing.Color.White
        Me.BotMas.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BotMas.FlatAppearance.BorderSize = 0
        Me.BotMas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BotMas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.BotMas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BotMas.ImageIndex = 0
        Me.BotMas.ImageList = Me.ListaImages
        Me.BotMas.Location = New System.Drawing.Point(702, 14)
        Me.BotMas.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BotMas.Name = "BotMas"
        Me.BotMas.Size = New System.Drawing.Size(36, 41)
        Me.BotMas.TabIndex = 14
        Me.BotMas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BotMas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.BotMas, "Nueva")
        Me.BotMas.UseVisualStyleBackColor = False
        '
        'BotEditar
        '
        Me.BotEditar.BackColor = System.Drawing.Color.White
        Me.BotEditar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BotEditar.FlatAppearance.BorderSize = 0
        Me.BotEditar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BotEditar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.BotEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BotEditar.ImageIndex = 1
        Me.BotEditar.ImageList = Me.ListaImages
        Me.BotEditar.Location = New System.Drawing.Point(744, 14)
        Me.BotEditar.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BotEditar.Name = "BotEditar"
        Me.BotEditar.Size = New System.Drawing.Size(36, 41)
        Me.BotEditar.TabIndex = 13
        Me.BotEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BotEditar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.BotEditar, "Editar")
        Me.BotEditar.UseVisualStyleBackColor = False
        '
        'LblEtiqueta
        '
        Me.LblEtiqueta.BackColor = System.Drawing.Color.White
        Me.LblEtiqueta.Font = New System.Drawing.Font("Segoe UI Light", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEtiqueta.ForeColor = System.Drawing.Color.SteelBlue
        Me.LblEtiqueta.Location = New System.Drawing.Point(10, -4)
        Me.LblEtiqueta.Name = "LblEtiqueta"
        Me.LblEtiqueta.Size = New System.Drawing.Size(155, 64)
        Me.LblEtiqueta.TabIndex = 16
        Me.LblEtiqueta.Text = "Emails "
        '
        'Bot_ToolTip
        '
        Me.Bot_ToolTip.AutoPopDelay = 5000
        Me.Bot_ToolTip.BackColor = System.Drawing.Color.White
        Me.Bot_ToolTip.ForeColor = System.Drawing.Color.Black
        Me.Bot_ToolTip.InitialDelay = 100
        Me.Bot_ToolTip.ReshowDelay = 100
        '
        'Bot_Email
        '
        Me.Bot_Email.AutoSize = True
        Me.Bot_Email.BackColor = System.Drawing.Color.White
        Me.Bot_Email.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Email.FlatAppearance.BorderSize = 0
        Me.Bot_Email.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Email.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.Bot_Email.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Email.Image = CType(resources.GetObject("Bot_Email.Image"), System.Drawing.Image)
        Me.Bot_Email.Location = New System.Drawing.Point(29, 184)
        Me.Bot_Email.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Email.Name = "Bot_Email"
        Me.Bot_Email.Size = New System.Drawing.Size(262, 262)
        Me.Bot_Email.TabIndex = 54
        Me.Bot_Email.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Email.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.Bot_Email, "Envio Mail")
        Me.Bot_Email.UseVisualStyleBackColor = False
        '
        'Bot_Cuentas
        '
        Me.Bot_Cuentas.BackColor = System.Drawing.Color.White
        Me.Bot_Cuentas.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Cuentas.FlatAppearance.BorderSize = 0
        Me.Bot_Cuentas.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Cuentas.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Cuentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Cuentas.ImageIndex = 3
        Me.Bot_Cuentas.ImageList = Me.ListaImages
        Me.Bot_Cuentas.Location = New System.Drawing.Point(610, 14)
        Me.Bot_Cuentas.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Cuentas.Name = "Bot_Cuentas"
        Me.Bot_Cuentas.Size = New System.Drawing.Size(40, 41)
        Me.Bot_Cuentas.TabIndex = 55
        Me.Bot_Cuentas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Cuentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.Bot_Cuentas, "Cuentas Email")
        Me.Bot_Cuentas.UseVisualStyleBackColor = False
        '
        'BotSalir
        '
        Me.BotSalir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BotSalir.FlatAppearance.BorderSize = 0
        Me.BotSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BotSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BotSalir.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BotSalir.ForeColor = System.Drawing.Color.DimGray
        Me.BotSalir.Location = New System.Drawing.Point(870, 19)
        Me.BotSalir.Name = "BotSalir"
        Me.BotSalir.Size = New System.Drawing.Size(23, 29)
        Me.BotSalir.TabIndex = 53
        Me.BotSalir.Text = "X"
        Me.Bot_ToolTip.SetToolTip(Me.BotSalir, "Salir")
        Me.BotSalir.UseVisualStyleBackColor = True
        '
        'Bot_Perfil_ADD
        '
        Me.Bot_Perfil_ADD.BackColor = System.Drawing.Color.White
        Me.Bot_Perfil_ADD.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Perfil_ADD.FlatAppearance.BorderSize = 0
        Me.Bot_Perfil_ADD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Perfil_ADD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Perfil_ADD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Perfil_ADD.ImageIndex = 0
        Me.Bot_Perfil_ADD.ImageList = Me.ListaImagesPerfil
        Me.Bot_Perfil_ADD.Location = New System.Drawing.Point(21, 93)
        Me.Bot_Perfil_ADD.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Perfil_ADD.Name = "Bot_Perfil_ADD"
        Me.Bot_Perfil_ADD.Size = New System.Drawing.Size(21, 20)
        Me.Bot_Perfil_ADD.TabIndex = 61
        Me.Bot_Perfil_ADD.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Perfil_ADD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.Bot_Perfil_ADD, "Nueva")
        Me.Bot_Perfil_ADD.UseVisualStyleBackColor = False
        '
        'ListaImagesPerfil
        '
        Me.ListaImagesPerfil.ImageStream = CType(resources.GetObject("ListaImagesPerfil.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagesPerfil.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImagesPerfil.Images.SetKeyName(0, "adds.png")
        Me.ListaImagesPerfil.Images.SetKeyName(1, "editsb.png")
        Me.ListaImagesPerfil.Images.SetKeyName(2, "cancel.png")
        '
        'Bot_Perfil_Edit
        '
        Me.Bot_Perfil_Edit.BackColor = System.Drawing.Color.White
        Me.Bot_Perfil_Edit.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Perfil_Edit.FlatAppearance.BorderSize = 0
        Me.Bot_Perfil_Edit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Perfil_Edit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Perfil_Edit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Perfil_Edit.ImageIndex = 1
        Me.Bot_Perfil_Edit.ImageList = Me.ListaImagesPerfil
        Me.Bot_Perfil_Edit.Location = New System.Drawing.Point(48, 93)
        Me.Bot_Perfil_Edit.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Perfil_Edit.Name = "Bot_Perfil_Edit"
        Me.Bot_Perfil_Edit.Size = New System.Drawing.Size(22, 25)
        Me.Bot_Perfil_Edit.TabIndex = 60
        Me.Bot_Perfil_Edit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Perfil_Edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.Bot_Perfil_Edit, "Editar")
        Me.Bot_Perfil_Edit.UseVisualStyleBackColor = False
        '
        'Bot_informe
        '
        Me.Bot_informe.BackColor = System.Drawing.Color.White
        Me.Bot_informe.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_informe.FlatAppearance.BorderSize = 0
        Me.Bot_informe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_informe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_informe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_informe.ImageIndex = 4
        Me.Bot_informe.ImageList = Me.ListaImages
        Me.Bot_informe.Location = New System.Drawing.Point(656, 14)
        Me.Bot_informe.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_informe.Name = "Bot_informe"
        Me.Bot_informe.Size = New System.Drawing.Size(40, 41)
        Me.Bot_informe.TabIndex = 64
        Me.Bot_informe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_informe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.Bot_informe, "Informe de envio realizado")
        Me.Bot_informe.UseVisualStyleBackColor = False
        '
        'Bot_Minimizar
        '
        Me.Bot_Minimizar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Minimizar.FlatAppearance.BorderSize = 0
        Me.Bot_Minimizar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Bot_Minimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Minimizar.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_Minimizar.ForeColor = System.Drawing.Color.DimGray
        Me.Bot_Minimizar.Location = New System.Drawing.Point(845, 12)
        Me.Bot_Minimizar.Name = "Bot_Minimizar"
        Me.Bot_Minimizar.Size = New System.Drawing.Size(24, 43)
        Me.Bot_Minimizar.TabIndex = 65
        Me.Bot_Minimizar.Text = "_"
        Me.Bot_ToolTip.SetToolTip(Me.Bot_Minimizar, "Minimizar y Ocultar")
        Me.Bot_Minimizar.UseVisualStyleBackColor = True
        '
        'Bot_Ocultar
        '
        Me.Bot_Ocultar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Ocultar.FlatAppearance.BorderSize = 0
        Me.Bot_Ocultar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Bot_Ocultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Ocultar.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_Ocultar.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Bot_Ocultar.Location = New System.Drawing.Point(760, 126)
        Me.Bot_Ocultar.Name = "Bot_Ocultar"
        Me.Bot_Ocultar.Size = New System.Drawing.Size(91, 38)
        Me.Bot_Ocultar.TabIndex = 66
        Me.Bot_Ocultar.Text = "Ocultar hasta su finalización"
        Me.Bot_ToolTip.SetToolTip(Me.Bot_Ocultar, "Minimizar y Ocultar")
        Me.Bot_Ocultar.UseVisualStyleBackColor = True
        '
        'ListRTF
        '
        Me.ListRTF.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListRTF.FormattingEnabled = True
        Me.ListRTF.ItemHeight = 20
        Me.ListRTF.Location = New System.Drawing.Point(342, 126)
        Me.ListRTF.Name = "ListRTF"
        Me.ListRTF.Size = New System.Drawing.Size(564, 324)
        Me.ListRTF.TabIndex = 17
        '
        'LblNameEmp
        '
        Me.LblNameEmp.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNameEmp.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.LblNameEmp.Location = New System.Drawing.Point(26, 60)
        Me.LblNameEmp.Name = "LblNameEmp"
        Me.LblNameEmp.Size = New System.Drawing.Size(373, 20)
        Me.LblNameEmp.TabIndex = 56
        '
        'ListaCuenta
        '
        Me.ListaCuenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ListaCuenta.FormattingEnabled = True
        Me.ListaCuenta.Location = New System.Drawing.Point(29, 149)
        Me.ListaCuenta.Name = "ListaCuenta"
        Me.ListaCuenta.Size = New System.Drawing.Size(264, 21)
        Me.ListaCuenta.TabIndex = 57
        '
        'List_Perfil
        '
        Me.List_Perfil.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.List_Perfil.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.List_Perfil.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.List_Perfil.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_Perfil.ForeColor = System.Drawing.Color.DarkGray
        Me.List_Perfil.FormattingEnabled = True
        Me.List_Perfil.Location = New System.Drawing.Point(29, 119)
        Me.List_Perfil.Name = "List_Perfil"
        Me.List_Perfil.Size = New System.Drawing.Size(264, 24)
        Me.List_Perfil.TabIndex = 58
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(399, 187)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(158, 151)
        Me.PictureBox1.TabIndex = 62
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Light", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(331, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(449, 57)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "Procesando Emails..."
        '
        'Timer_Email
        '
        '
        'Timer_SPAM
        '
        '
        'Ico_BarraTareas
        '
        Me.Ico_BarraTareas.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.Ico_BarraTareas.BalloonTipText = "Zalterio Emails Masivos"
        Me.Ico_BarraTareas.BalloonTipTitle = "Zalterio Emails Masivos"
        Me.Ico_BarraTareas.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Ico_BarraTareas.Icon = CType(resources.GetObject("Ico_BarraTareas.Icon"), System.Drawing.Icon)
        Me.Ico_BarraTareas.Text = "Zalterio Emails Masivos"
        Me.Ico_BarraTareas.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(91, 26)
        '
        'VerToolStripMenuItem
        '
        Me.VerToolStripMenuItem.Name = "VerToolStripMenuItem"
        Me.VerToolStripMenuItem.Size = New System.Drawing.Size(90, 22)
        Me.VerToolStripMenuItem.Text = "Ver"
        '
        'Lbl_CantEnvios
        '
        Me.Lbl_CantEnvios.BackColor = System.Drawing.Color.White
        Me.Lbl_CantEnvios.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_CantEnvios.ForeColor = System.Drawing.Color.Gray
        Me.Lbl_CantEnvios.Location = New System.Drawing.Point(563, 187)
        Me.Lbl_CantEnvios.Name = "Lbl_CantEnvios"
        Me.Lbl_CantEnvios.Size = New System.Drawing.Size(246, 84)
        Me.Lbl_CantEnvios.TabIndex = 67
        '
        'Lbl_Proceso
        '
        Me.Lbl_Proceso.BackColor = System.Drawing.Color.White
        Me.Lbl_Proceso.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Proceso.ForeColor = System.Drawing.Color.Black
        Me.Lbl_Proceso.Location = New System.Drawing.Point(563, 288)
        Me.Lbl_Proceso.Name = "Lbl_Proceso"
        Me.Lbl_Proceso.Size = New System.Drawing.Size(275, 38)
        Me.Lbl_Proceso.TabIndex = 68
        '
        'Principal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(910, 484)
        Me.Controls.Add(Me.ListaCuenta)
        Me.Controls.Add(Me.Bot_informe)
        Me.Controls.Add(Me.BotEditar)
        Me.Controls.Add(Me.BotMas)
        Me.Controls.Add(Me.Bot_Borrar)
        Me.Controls.Add(Me.ListRTF)
        Me.Controls.Add(Me.Lbl_Proceso)
        Me.Controls.Add(Me.Bot_Ocultar)
        Me.Controls.Add(Me.Lbl_CantEnvios)
        Me.Controls.Add(Me.Bot_Minimizar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Bot_Perfil_ADD)
        Me.Controls.Add(Me.Bot_Perfil_Edit)
        Me.Controls.Add(Me.List_Perfil)
        Me.Controls.Add(Me.LblNameEmp)
        Me.Controls.Add(Me.Bot_Cuentas)
        Me.Controls.Add(Me.Bot_Email)
        Me.Controls.Add(Me.BotSalir)
        Me.Controls.Add(Me.LblEtiqueta)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Principal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mails Masivos Zalterio"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Bot_Borrar As System.Windows.Forms.Button
    Friend WithEvents BotMas As System.Windows.Forms.Button
    Friend WithEvents BotEditar As System.Windows.Forms.Button
    Friend WithEvents LblEtiqueta As System.Windows.Forms.Label
    Friend WithEvents Bot_ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ListRTF As System.Windows.Forms.ListBox
    Friend WithEvents BotSalir As System.Windows.Forms.Button
    Friend WithEvents Bot_Email As System.Windows.Forms.Button
    Friend WithEvents ListaImages As System.Windows.Forms.ImageList
    Friend WithEvents Bot_Cuentas As System.Windows.Forms.Button
    Friend WithEvents LblNameEmp As System.Windows.Forms.Label
    Friend WithEvents ListaCuenta As System.Windows.Forms.ComboBox
    Friend WithEvents List_Perfil As System.Windows.Forms.ComboBox
    Friend WithEvents ListaImagesPerfil As System.Windows.Forms.ImageList
    Friend WithEvents Bot_Perfil_ADD As System.Windows.Forms.Button
    Friend WithEvents Bot_Perfil_Edit As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer_Email As System.Windows.Forms.Timer
    Friend WithEvents Bot_informe As System.Windows.Forms.Button
    Friend WithEvents Bot_Minimizar As System.Windows.Forms.Button
    Friend WithEvents Timer_SPAM As System.Windows.Forms.Timer
    Friend WithEvents Ico_BarraTareas As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents VerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bot_Ocultar As System.Windows.Forms.Button
    Friend WithEvents Lbl_CantEnvios As System.Windows.Forms.Label
    Friend WithEvents Lbl_Proceso As System.Windows.Forms.Label

End Class
