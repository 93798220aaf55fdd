<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fr_HtmlDesign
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ClEtiqueta = New System.Windows.Forms.TextBox()
        Me.Cancelar = New System.Windows.Forms.Button()
        Me.Aceptar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Bot_FicheroHTML = New System.Windows.Forms.Button()
        Me.Cl_FicheroHTML = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BotSalir = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Cl_asunto = New System.Windows.Forms.TextBox()
        Me.Bot_AddArchivo = New System.Windows.Forms.Button()
        Me.List_Archivos = New System.Windows.Forms.ListBox()
        Me.Bot_EliminarArchivo = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Ch_FacturasPeriodicas = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Location = New System.Drawing.Point(12, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 30)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Etiqueta"
        '
        'ClEtiqueta
        '
        Me.ClEtiqueta.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.ClEtiqueta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ClEtiqueta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClEtiqueta.Location = New System.Drawing.Point(172, 97)
        Me.ClEtiqueta.Name = "ClEtiqueta"
        Me.ClEtiqueta.Size = New System.Drawing.Size(408, 23)
        Me.ClEtiqueta.TabIndex = 35
        '
        'Cancelar
        '
        Me.Cancelar.BackColor = System.Drawing.Color.Silver
        Me.Cancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Cancelar.FlatAppearance.BorderSize = 0
        Me.Cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancelar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancelar.ForeColor = System.Drawing.Color.White
        Me.Cancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cancelar.Location = New System.Drawing.Point(431, 500)
        Me.Cancelar.Name = "Cancelar"
        Me.Cancelar.Size = New System.Drawing.Size(149, 28)
        Me.Cancelar.TabIndex = 40
        Me.Cancelar.Text = "Cancelar"
        Me.Cancelar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cancelar.UseVisualStyleBackColor = False
        '
        'Aceptar
        '
        Me.Aceptar.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.Aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Aceptar.FlatAppearance.BorderSize = 0
        Me.Aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Aceptar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aceptar.ForeColor = System.Drawing.Color.White
        Me.Aceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Aceptar.Location = New System.Drawing.Point(17, 500)
        Me.Aceptar.Name = "Aceptar"
        Me.Aceptar.Size = New System.Drawing.Size(408, 28)
        Me.Aceptar.TabIndex = 39
        Me.Aceptar.Text = "Aceptar"
        Me.Aceptar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Aceptar.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Light", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(9, -5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(375, 43)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Configuración Plantilla"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Bot_FicheroHTML
        '
        Me.Bot_FicheroHTML.BackColor = System.Drawing.Color.Silver
        Me.Bot_FicheroHTML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_FicheroHTML.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_FicheroHTML.ForeColor = System.Drawing.Color.White
        Me.Bot_FicheroHTML.Location = New System.Drawing.Point(553, 237)
        Me.Bot_FicheroHTML.Name = "Bot_FicheroHTML"
        Me.Bot_FicheroHTML.Size = New System.Drawing.Size(27, 35)
        Me.Bot_FicheroHTML.TabIndex = 42
        Me.Bot_FicheroHTML.Text = "..."
        Me.Bot_FicheroHTML.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Bot_FicheroHTML.UseVisualStyleBackColor = False
        '
        'Cl_FicheroHTML
        '
        Me.Cl_FicheroHTML.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.Cl_FicheroHTML.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cl_FicheroHTML.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cl_FicheroHTML.Location = New System.Drawing.Point(174, 244)
        Me.Cl_FicheroHTML.Name = "Cl_FicheroHTML"
        Me.Cl_FicheroHTML.Size = New System.Drawing.Size(375, 16)
        Me.Cl_FicheroHTML.TabIndex = 43
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(172, 235)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(411, 39)
        Me.Label3.TabIndex = 44
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label5.Location = New System.Drawing.Point(12, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(256, 30)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Plantilla HTML para Enviar"
        '
        'BotSalir
        '
        Me.BotSalir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BotSalir.FlatAppearance.BorderSize = 0
        Me.BotSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BotSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BotSalir.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BotSalir.ForeColor = System.Drawing.Color.DimGray
        Me.BotSalir.Location = New System.Drawing.Point(572, -1)
        Me.BotSalir.Name = "BotSalir"
        Me.BotSalir.Size = New System.Drawing.Size(23, 29)
        Me.BotSalir.TabIndex = 52
        Me.BotSalir.Text = "X"
        Me.BotSalir.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(50, 196)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Asunto"
        '
        'Cl_asunto
        '
        Me.Cl_asunto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cl_asunto.Location = New System.Drawing.Point(172, 192)
        Me.Cl_asunto.Name = "Cl_asunto"
        Me.Cl_asunto.Size = New System.Drawing.Size(410, 20)
        Me.Cl_asunto.TabIndex = 55
        '
        'Bot_AddArchivo
        '
        Me.Bot_AddArchivo.Location = New System.Drawing.Point(340, 289)
        Me.Bot_AddArchivo.Name = "Bot_AddArchivo"
        Me.Bot_AddArchivo.Size = New System.Drawing.Size(117, 23)
        Me.Bot_AddArchivo.TabIndex = 56
        Me.Bot_AddArchivo.Text = "Adjuntar Archivo"
        Me.Bot_AddArchivo.UseVisualStyleBackColor = True
        '
        'List_Archivos
        '
        Me.List_Archivos.AllowDrop = True
        Me.List_Archivos.FormattingEnabled = True
        Me.List_Archivos.Location = New System.Drawing.Point(172, 318)
        Me.List_Archivos.Name = "List_Archivos"
        Me.List_Archivos.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.List_Archivos.Size = New System.Drawing.Size(410, 69)
        Me.List_Archivos.TabIndex = 57
        '
        'Bot_EliminarArchivo
        '
        Me.Bot_EliminarArchivo.Location = New System.Drawing.Point(463, 289)
        Me.Bot_EliminarArchivo.Name = "Bot_EliminarArchivo"
        Me.Bot_EliminarArchivo.Size = New System.Drawing.Size(117, 23)
        Me.Bot_EliminarArchivo.TabIndex = 58
        Me.Bot_EliminarArchivo.Text = "Eliminar Archivo"
        Me.Bot_EliminarArchivo.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(50, 237)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 43)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "Seleccione el fichero HTML que usará para el contenido"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(50, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Nombre"
        '
        'Ch_FacturasPeriodicas
        '
        Me.Ch_FacturasPeriodicas.AutoSize = True
        Me.Ch_FacturasPeriodicas.Location = New System.Drawing.Point(55, 451)
        Me.Ch_FacturasPeriodicas.Name = "Ch_FacturasPeriodicas"
        Me.Ch_FacturasPeriodicas.Size = New System.Drawing.Size(168, 17)
        Me.Ch_FacturasPeriodicas.TabIndex = 61
        Me.Ch_FacturasPeriodicas.Text = "Enviar Facturación  Periódica "
        Me.Ch_FacturasPeriodicas.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Location = New System.Drawing.Point(12, 418)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(172, 30)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "Envios Especiales"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(50, 318)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Añadir Ficheros"
        '
        'Fr_HtmlDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(605, 566)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Ch_FacturasPeriodicas)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Bot_EliminarArchivo)
        Me.Controls.Add(Me.List_Archivos)
        Me.Controls.Add(Me.Bot_AddArchivo)
        Me.Controls.Add(Me.Cl_asunto)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BotSalir)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Bot_FicheroHTML)
        Me.Controls.Add(Me.Cl_FicheroHTML)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Cancelar)
        Me.Controls.Add(Me.Aceptar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ClEtiqueta)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Fr_HtmlDesign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Documento HTML"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ClEtiqueta As System.Windows.Forms.TextBox
    Friend WithEvents Cancelar As System.Windows.Forms.Button
    Friend WithEvents Aceptar As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Bot_FicheroHTML As System.Windows.Forms.Button
    Friend WithEvents Cl_FicheroHTML As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BotSalir As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Cl_asunto As System.Windows.Forms.TextBox
    Friend WithEvents Bot_AddArchivo As System.Windows.Forms.Button
    Friend WithEvents List_Archivos As System.Windows.Forms.ListBox
    Friend WithEvents Bot_EliminarArchivo As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Ch_FacturasPeriodicas As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
