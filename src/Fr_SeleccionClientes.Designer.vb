<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fr_SeleccionClientes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Fr_SeleccionClientes))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"", "", "", "", "", "", ""}, -1)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Cancelar = New System.Windows.Forms.Button()
        Me.Aceptar = New System.Windows.Forms.Button()
        Me.BotMarcar = New System.Windows.Forms.Button()
        Me.ListaImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Bot_DesMarcar = New System.Windows.Forms.Button()
        Me.Bot_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ClDfecha = New System.Windows.Forms.MaskedTextBox()
        Me.ClHFecha = New System.Windows.Forms.MaskedTextBox()
        Me.Codigo = New System.Windows.Forms.ColumnHeader()
        Me.ColNombre = New System.Windows.Forms.ColumnHeader()
        Me.ColFecha = New System.Windows.Forms.ColumnHeader()
        Me.ColDocumento = New System.Windows.Forms.ColumnHeader()
        Me.ColEmail = New System.Windows.Forms.ColumnHeader()
        Me.ColFicheroPDF = New System.Windows.Forms.ColumnHeader()
        Me.ListaClientes = New System.Windows.Forms.ListView()
        Me.ColCuenta = New System.Windows.Forms.ColumnHeader()
        Me.Cuenta = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoEllipsis = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Light", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Silver
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(3, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(617, 43)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Selección de Clientes"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Location = New System.Drawing.Point(55, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 30)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Fecha"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(128, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Desde"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(260, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Hasta"
        '
        'Cancelar
        '
        Me.Cancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancelar.BackColor = System.Drawing.Color.Silver
        Me.Cancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Cancelar.FlatAppearance.BorderSize = 0
        Me.Cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancelar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancelar.ForeColor = System.Drawing.Color.White
        Me.Cancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cancelar.Location = New System.Drawing.Point(625, 399)
        Me.Cancelar.Name = "Cancelar"
        Me.Cancelar.Size = New System.Drawing.Size(149, 28)
        Me.Cancelar.TabIndex = 75
        Me.Cancelar.Text = "Cancelar"
        Me.Cancelar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cancelar.UseVisualStyleBackColor = False
        '
        'Aceptar
        '
        Me.Aceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Aceptar.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Aceptar.FlatAppearance.BorderSize = 0
        Me.Aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Aceptar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aceptar.ForeColor = System.Drawing.Color.White
        Me.Aceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Aceptar.Location = New System.Drawing.Point(11, 399)
        Me.Aceptar.Name = "Aceptar"
        Me.Aceptar.Size = New System.Drawing.Size(608, 28)
        Me.Aceptar.TabIndex = 74
        Me.Aceptar.Text = "Enviar Email a Clientes Marcados"
        Me.Aceptar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Aceptar.UseVisualStyleBackColor = False
        '
        'BotMarcar
        '
        Me.BotMarcar.BackColor = System.Drawing.Color.White
        Me.BotMarcar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BotMarcar.FlatAppearance.BorderSize = 0
        Me.BotMarcar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BotMarcar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.BotMarcar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BotMarcar.ImageIndex = 5
        Me.BotMarcar.ImageList = Me.ListaImages
        Me.BotMarcar.Location = New System.Drawing.Point(12, 75)
        Me.BotMarcar.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BotMarcar.Name = "BotMarcar"
        Me.BotMarcar.Size = New System.Drawing.Size(23, 23)
        Me.BotMarcar.TabIndex = 76
        Me.BotMarcar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BotMarcar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.BotMarcar, "Marcar Todos los Clientes encontrados")
        Me.BotMarcar.UseVisualStyleBackColor = False
        '
        'ListaImages
        '
        Me.ListaImages.ImageStream = CType(resources.GetObject("ListaImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImages.Images.SetKeyName(0, "add.png")
        Me.ListaImages.Images.SetKeyName(1, "edit.png")
        Me.ListaImages.Images.SetKeyName(2, "delete.png")
        Me.ListaImages.Images.SetKeyName(3, "settings.png")
        Me.ListaImages.Images.SetKeyName(4, "Clipboard.png")
        Me.ListaImages.Images.SetKeyName(5, "Apply.png")
        Me.ListaImages.Images.SetKeyName(6, "Erase.png")
        '
        'Bot_DesMarcar
        '
        Me.Bot_DesMarcar.BackColor = System.Drawing.Color.White
        Me.Bot_DesMarcar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_DesMarcar.FlatAppearance.BorderSize = 0
        Me.Bot_DesMarcar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_DesMarcar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_DesMarcar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_DesMarcar.ImageIndex = 6
        Me.Bot_DesMarcar.ImageList = Me.ListaImages
        Me.Bot_DesMarcar.Location = New System.Drawing.Point(50, 75)
        Me.Bot_DesMarcar.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_DesMarcar.Name = "Bot_DesMarcar"
        Me.Bot_DesMarcar.Size = New System.Drawing.Size(27, 23)
        Me.Bot_DesMarcar.TabIndex = 77
        Me.Bot_DesMarcar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_DesMarcar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_ToolTip.SetToolTip(Me.Bot_DesMarcar, "Anular la Marca de todos los Clientes")
        Me.Bot_DesMarcar.UseVisualStyleBackColor = False
        '
        'Bot_ToolTip
        '
        Me.Bot_ToolTip.AutoPopDelay = 5000
        Me.Bot_ToolTip.BackColor = System.Drawing.Color.White
        Me.Bot_ToolTip.ForeColor = System.Drawing.Color.Black
        Me.Bot_ToolTip.InitialDelay = 100
        Me.Bot_ToolTip.ReshowDelay = 100
        '
        'ClDfecha
        '
        Me.ClDfecha.BackColor = System.Drawing.Color.Gainsboro
        Me.ClDfecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClDfecha.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClDfecha.Location = New System.Drawing.Point(172, 53)
        Me.ClDfecha.Mask = "00/00/00"
        Me.ClDfecha.Name = "ClDfecha"
        Me.ClDfecha.Size = New System.Drawing.Size(56, 17)
        Me.ClDfecha.TabIndex = 78
        '
        'ClHFecha
        '
        Me.ClHFecha.BackColor = System.Drawing.Color.Gainsboro
        Me.ClHFecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClHFecha.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClHFecha.Location = New System.Drawing.Point(301, 53)
        Me.ClHFecha.Mask = "00/00/00"
        Me.ClHFecha.Name = "ClHFecha"
        Me.ClHFecha.Size = New System.Drawing.Size(56, 17)
        Me.ClHFecha.TabIndex = 79
        '
        'Codigo
        '
        '
        'ColNombre
        '
        Me.ColNombre.Text = "Nombre"
        Me.ColNombre.Width = 200
        '
        'ColFecha
        '
        Me.ColFecha.Text = "Fecha"
        Me.ColFecha.Width = 80
        '
        'ColDocumento
        '
        Me.ColDocumento.Text = "Documento"
        Me.ColDocumento.Width = 80
        '
        'ColEmail
        '
        Me.ColEmail.Text = "Email"
        Me.ColEmail.Width = 150
        '
        'ColFicheroPDF
        '
        Me.ColFicheroPDF.Text = "FicheroPDF"
        Me.ColFicheroPDF.Width = 250
        '
        'ListaClientes
        '
        Me.ListaClientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListaClientes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListaClientes.CheckBoxes = True
        Me.ListaClientes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColCuenta, Me.ColNombre, Me.ColFecha, Me.ColDocumento, Me.ColEmail, Me.ColFicheroPDF})
        Me.ListaClientes.FullRowSelect = True
        Me.ListaClientes.GridLines = True
        Me.ListaClientes.HideSelection = False
        ListViewItem1.StateImageIndex = 0
        Me.ListaClientes.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.ListaClientes.Location = New System.Drawing.Point(11, 104)
        Me.ListaClientes.Name = "ListaClientes"
        Me.ListaClientes.Size = New System.Drawing.Size(762, 289)
        Me.ListaClientes.TabIndex = 80
        Me.ListaClientes.UseCompatibleStateImageBehavior = False
        Me.ListaClientes.View = System.Windows.Forms.View.Details
        '
        'ColCuenta
        '
        Me.ColCuenta.Text = "Cuenta"
        Me.ColCuenta.Width = 120
        '
        'Cuenta
        '
        '
        'Fr_SeleccionClientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(786, 440)
        Me.Controls.Add(Me.ListaClientes)
        Me.Controls.Add(Me.ClHFecha)
        Me.Controls.Add(Me.ClDfecha)
        Me.Controls.Add(Me.Bot_DesMarcar)
        Me.Controls.Add(Me.BotMarcar)
        Me.Controls.Add(Me.Cancelar)
        Me.Controls.Add(Me.Aceptar)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.KeyPreview = True
        Me.Name = "Fr_SeleccionClientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Filtrar Clientes a enviar Datos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Cancelar As Button
    Friend WithEvents Aceptar As Button
    Friend WithEvents BotMarcar As Button
    Friend WithEvents ListaImages As ImageList
    Friend WithEvents Bot_DesMarcar As Button
    Friend WithEvents Bot_ToolTip As ToolTip
    Friend WithEvents ClDfecha As MaskedTextBox
    Friend WithEvents ClHFecha As MaskedTextBox
    Friend WithEvents Codigo As ColumnHeader
    Friend WithEvents ColNombre As ColumnHeader
    Friend WithEvents ColFecha As ColumnHeader
    Friend WithEvents ColDocumento As ColumnHeader
    Friend WithEvents ColEmail As ColumnHeader
    Friend WithEvents ColFicheroPDF As ColumnHeader
    Friend WithEvents ListaClientes As ListView
    Friend WithEvents Cuenta As ColumnHeader
    Friend WithEvents ColCuenta As ColumnHeader
End Class
