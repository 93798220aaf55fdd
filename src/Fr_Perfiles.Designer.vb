<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fr_Perfiles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Fr_Perfiles))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BotSalir = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.List_Filtro = New System.Windows.Forms.ListBox()
        Me.Lbl_Campos = New System.Windows.Forms.Label()
        Me.Cl_Valor = New System.Windows.Forms.TextBox()
        Me.Lbl_Valor = New System.Windows.Forms.Label()
        Me.List_Campos = New System.Windows.Forms.ComboBox()
        Me.Cl_Perfil = New System.Windows.Forms.TextBox()
        Me.Lbl_Perfil = New System.Windows.Forms.Label()
        Me.ListaImagesPerfil = New System.Windows.Forms.ImageList(Me.components)
        Me.Bot_Kill = New System.Windows.Forms.Button()
        Me.Bot_Add = New System.Windows.Forms.Button()
        Me.ListaImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Bot_Borrar = New System.Windows.Forms.Button()
        Me.Bot_Grabar = New System.Windows.Forms.Button()
        Me.List_Op = New System.Windows.Forms.ComboBox()
        Me.Lbl_OP = New System.Windows.Forms.Label()
        Me.Bot_Cancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Location = New System.Drawing.Point(44, 228)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(141, 30)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Filtros Activos"
        '
        'BotSalir
        '
        Me.BotSalir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BotSalir.FlatAppearance.BorderSize = 0
        Me.BotSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BotSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BotSalir.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BotSalir.ForeColor = System.Drawing.Color.DimGray
        Me.BotSalir.Location = New System.Drawing.Point(602, 0)
        Me.BotSalir.Name = "BotSalir"
        Me.BotSalir.Size = New System.Drawing.Size(23, 29)
        Me.BotSalir.TabIndex = 68
        Me.BotSalir.Text = "X"
        Me.BotSalir.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Location = New System.Drawing.Point(44, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 30)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Filtros"
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Light", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Silver
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(12, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(247, 43)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "Perfil de Envio"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'List_Filtro
        '
        Me.List_Filtro.FormattingEnabled = True
        Me.List_Filtro.Location = New System.Drawing.Point(75, 272)
        Me.List_Filtro.Name = "List_Filtro"
        Me.List_Filtro.Size = New System.Drawing.Size(489, 160)
        Me.List_Filtro.TabIndex = 61
        '
        'Lbl_Campos
        '
        Me.Lbl_Campos.AutoSize = True
        Me.Lbl_Campos.BackColor = System.Drawing.Color.White
        Me.Lbl_Campos.ForeColor = System.Drawing.Color.Silver
        Me.Lbl_Campos.Location = New System.Drawing.Point(77, 134)
        Me.Lbl_Campos.Name = "Lbl_Campos"
        Me.Lbl_Campos.Size = New System.Drawing.Size(45, 13)
        Me.Lbl_Campos.TabIndex = 55
        Me.Lbl_Campos.Text = "Campos"
        '
        'Cl_Valor
        '
        Me.Cl_Valor.ForeColor = System.Drawing.Color.DimGray
        Me.Cl_Valor.Location = New System.Drawing.Point(216, 166)
        Me.Cl_Valor.Name = "Cl_Valor"
        Me.Cl_Valor.Size = New System.Drawing.Size(348, 20)
        Me.Cl_Valor.TabIndex = 73
        '
        'Lbl_Valor
        '
        Me.Lbl_Valor.AutoSize = True
        Me.Lbl_Valor.BackColor = System.Drawing.Color.White
        Me.Lbl_Valor.ForeColor = System.Drawing.Color.Silver
        Me.Lbl_Valor.Location = New System.Drawing.Point(228, 169)
        Me.Lbl_Valor.Name = "Lbl_Valor"
        Me.Lbl_Valor.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_Valor.TabIndex = 72
        Me.Lbl_Valor.Text = "Valor"
        '
        'List_Campos
        '
        Me.List_Campos.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.List_Campos.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.List_Campos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.List_Campos.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_Campos.ForeColor = System.Drawing.Color.DimGray
        Me.List_Campos.FormattingEnabled = True
        Me.List_Campos.Location = New System.Drawing.Point(72, 129)
        Me.List_Campos.Name = "List_Campos"
        Me.List_Campos.Size = New System.Drawing.Size(492, 24)
        Me.List_Campos.TabIndex = 76
        '
        'Cl_Perfil
        '
        Me.Cl_Perfil.ForeColor = System.Drawing.Color.DimGray
        Me.Cl_Perfil.Location = New System.Drawing.Point(72, 69)
        Me.Cl_Perfil.Name = "Cl_Perfil"
        Me.Cl_Perfil.Size = New System.Drawing.Size(492, 20)
        Me.Cl_Perfil.TabIndex = 79
        '
        'Lbl_Perfil
        '
        Me.Lbl_Perfil.AutoSize = True
        Me.Lbl_Perfil.BackColor = System.Drawing.Color.White
        Me.Lbl_Perfil.ForeColor = System.Drawing.Color.Silver
        Me.Lbl_Perfil.Location = New System.Drawing.Point(78, 72)
        Me.Lbl_Perfil.Name = "Lbl_Perfil"
        Me.Lbl_Perfil.Size = New System.Drawing.Size(44, 13)
        Me.Lbl_Perfil.TabIndex = 77
        Me.Lbl_Perfil.Text = "Nombre"
        '
        'ListaImagesPerfil
        '
        Me.ListaImagesPerfil.ImageStream = CType(resources.GetObject("ListaImagesPerfil.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagesPerfil.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImagesPerfil.Images.SetKeyName(0, "adds.png")
        Me.ListaImagesPerfil.Images.SetKeyName(1, "editsb.png")
        Me.ListaImagesPerfil.Images.SetKeyName(2, "cancel.png")
        '
        'Bot_Kill
        '
        Me.Bot_Kill.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Kill.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Kill.FlatAppearance.BorderSize = 0
        Me.Bot_Kill.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Kill.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Kill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Kill.ImageIndex = 2
        Me.Bot_Kill.ImageList = Me.ListaImagesPerfil
        Me.Bot_Kill.Location = New System.Drawing.Point(535, 237)
        Me.Bot_Kill.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Kill.Name = "Bot_Kill"
        Me.Bot_Kill.Size = New System.Drawing.Size(24, 25)
        Me.Bot_Kill.TabIndex = 81
        Me.Bot_Kill.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Kill.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_Kill.UseVisualStyleBackColor = False
        '
        'Bot_Add
        '
        Me.Bot_Add.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Add.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Add.FlatAppearance.BorderSize = 0
        Me.Bot_Add.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Add.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Add.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Add.ImageIndex = 0
        Me.Bot_Add.ImageList = Me.ListaImagesPerfil
        Me.Bot_Add.Location = New System.Drawing.Point(508, 238)
        Me.Bot_Add.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Add.Name = "Bot_Add"
        Me.Bot_Add.Size = New System.Drawing.Size(21, 20)
        Me.Bot_Add.TabIndex = 80
        Me.Bot_Add.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Add.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_Add.UseVisualStyleBackColor = False
        '
        'ListaImages
        '
        Me.ListaImages.ImageStream = CType(resources.GetObject("ListaImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImages.Images.SetKeyName(0, "add.png")
        Me.ListaImages.Images.SetKeyName(1, "edit.png")
        Me.ListaImages.Images.SetKeyName(2, "delete.png")
        Me.ListaImages.Images.SetKeyName(3, "settings.png")
        Me.ListaImages.Images.SetKeyName(4, "save.png")
        '
        'Bot_Borrar
        '
        Me.Bot_Borrar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Borrar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Borrar.FlatAppearance.BorderSize = 0
        Me.Bot_Borrar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Borrar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Borrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Borrar.ImageIndex = 2
        Me.Bot_Borrar.ImageList = Me.ListaImages
        Me.Bot_Borrar.Location = New System.Drawing.Point(528, 22)
        Me.Bot_Borrar.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Borrar.Name = "Bot_Borrar"
        Me.Bot_Borrar.Size = New System.Drawing.Size(36, 41)
        Me.Bot_Borrar.TabIndex = 82
        Me.Bot_Borrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Borrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_Borrar.UseVisualStyleBackColor = False
        '
        'Bot_Grabar
        '
        Me.Bot_Grabar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Grabar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Grabar.FlatAppearance.BorderSize = 0
        Me.Bot_Grabar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Grabar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Grabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Grabar.ImageIndex = 4
        Me.Bot_Grabar.ImageList = Me.ListaImages
        Me.Bot_Grabar.Location = New System.Drawing.Point(486, 22)
        Me.Bot_Grabar.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Grabar.Name = "Bot_Grabar"
        Me.Bot_Grabar.Size = New System.Drawing.Size(36, 41)
        Me.Bot_Grabar.TabIndex = 83
        Me.Bot_Grabar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Grabar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_Grabar.UseVisualStyleBackColor = False
        '
        'List_Op
        '
        Me.List_Op.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.List_Op.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.List_Op.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.List_Op.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_Op.ForeColor = System.Drawing.Color.DimGray
        Me.List_Op.FormattingEnabled = True
        Me.List_Op.Location = New System.Drawing.Point(72, 162)
        Me.List_Op.Name = "List_Op"
        Me.List_Op.Size = New System.Drawing.Size(138, 24)
        Me.List_Op.TabIndex = 84
        '
        'Lbl_OP
        '
        Me.Lbl_OP.AutoSize = True
        Me.Lbl_OP.BackColor = System.Drawing.Color.White
        Me.Lbl_OP.ForeColor = System.Drawing.Color.Silver
        Me.Lbl_OP.Location = New System.Drawing.Point(78, 169)
        Me.Lbl_OP.Name = "Lbl_OP"
        Me.Lbl_OP.Size = New System.Drawing.Size(95, 13)
        Me.Lbl_OP.TabIndex = 85
        Me.Lbl_OP.Text = "Tipo de Operación"
        '
        'Bot_Cancelar
        '
        Me.Bot_Cancelar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Cancelar.FlatAppearance.BorderColor = System.Drawing.Color.LightGray
        Me.Bot_Cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Cancelar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_Cancelar.ForeColor = System.Drawing.Color.DimGray
        Me.Bot_Cancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Bot_Cancelar.Location = New System.Drawing.Point(415, 448)
        Me.Bot_Cancelar.Name = "Bot_Cancelar"
        Me.Bot_Cancelar.Size = New System.Drawing.Size(149, 28)
        Me.Bot_Cancelar.TabIndex = 65
        Me.Bot_Cancelar.Text = "Cancelar"
        Me.Bot_Cancelar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Bot_Cancelar.UseVisualStyleBackColor = False
        '
        'Fr_Perfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(628, 497)
        Me.Controls.Add(Me.Lbl_OP)
        Me.Controls.Add(Me.List_Op)
        Me.Controls.Add(Me.Bot_Grabar)
        Me.Controls.Add(Me.Bot_Borrar)
        Me.Controls.Add(Me.Bot_Kill)
        Me.Controls.Add(Me.Bot_Add)
        Me.Controls.Add(Me.Lbl_Perfil)
        Me.Controls.Add(Me.Lbl_Valor)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BotSalir)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Bot_Cancelar)
        Me.Controls.Add(Me.List_Filtro)
        Me.Controls.Add(Me.Lbl_Campos)
        Me.Controls.Add(Me.Cl_Perfil)
        Me.Controls.Add(Me.List_Campos)
        Me.Controls.Add(Me.Cl_Valor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Fr_Perfiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Perfiles"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BotSalir As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents List_Filtro As System.Windows.Forms.ListBox
    Friend WithEvents Lbl_Campos As System.Windows.Forms.Label
    Friend WithEvents Cl_Valor As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Valor As System.Windows.Forms.Label
    Friend WithEvents List_Campos As System.Windows.Forms.ComboBox
    Friend WithEvents Cl_Perfil As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Perfil As System.Windows.Forms.Label
    Friend WithEvents ListaImagesPerfil As System.Windows.Forms.ImageList
    Friend WithEvents Bot_Kill As System.Windows.Forms.Button
    Friend WithEvents Bot_Add As System.Windows.Forms.Button
    Friend WithEvents ListaImages As System.Windows.Forms.ImageList
    Friend WithEvents Bot_Borrar As System.Windows.Forms.Button
    Friend WithEvents Bot_Grabar As System.Windows.Forms.Button
    Friend WithEvents List_Op As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_OP As System.Windows.Forms.Label
    Friend WithEvents Bot_Cancelar As System.Windows.Forms.Button
End Class
