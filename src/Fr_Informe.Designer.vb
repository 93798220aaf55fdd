<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fr_Informe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Fr_Informe))
        Me.Bot_Copy = New System.Windows.Forms.Button()
        Me.ListaImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Aceptar = New System.Windows.Forms.Button()
        Me.List_Report = New System.Windows.Forms.ListBox()
        Me.ClHFecha = New System.Windows.Forms.MaskedTextBox()
        Me.ClDfecha = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.List_Perfil = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Bot_Copy
        '
        Me.Bot_Copy.BackColor = System.Drawing.Color.White
        Me.Bot_Copy.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Bot_Copy.FlatAppearance.BorderSize = 0
        Me.Bot_Copy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Bot_Copy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.Bot_Copy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Copy.ImageIndex = 4
        Me.Bot_Copy.ImageList = Me.ListaImages
        Me.Bot_Copy.Location = New System.Drawing.Point(931, 10)
        Me.Bot_Copy.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Bot_Copy.Name = "Bot_Copy"
        Me.Bot_Copy.Size = New System.Drawing.Size(36, 41)
        Me.Bot_Copy.TabIndex = 58
        Me.Bot_Copy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bot_Copy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Bot_Copy.UseVisualStyleBackColor = False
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
        '
        'Aceptar
        '
        Me.Aceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Aceptar.BackColor = System.Drawing.Color.Silver
        Me.Aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Aceptar.FlatAppearance.BorderSize = 0
        Me.Aceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gray
        Me.Aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Aceptar.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aceptar.ForeColor = System.Drawing.Color.White
        Me.Aceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Aceptar.Location = New System.Drawing.Point(825, 496)
        Me.Aceptar.Name = "Aceptar"
        Me.Aceptar.Size = New System.Drawing.Size(142, 28)
        Me.Aceptar.TabIndex = 60
        Me.Aceptar.Text = "Salir"
        Me.Aceptar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Aceptar.UseVisualStyleBackColor = False
        '
        'List_Report
        '
        Me.List_Report.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List_Report.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.List_Report.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_Report.FormattingEnabled = True
        Me.List_Report.ItemHeight = 16
        Me.List_Report.Location = New System.Drawing.Point(27, 94)
        Me.List_Report.Name = "List_Report"
        Me.List_Report.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.List_Report.Size = New System.Drawing.Size(940, 386)
        Me.List_Report.Sorted = True
        Me.List_Report.TabIndex = 61
        '
        'ClHFecha
        '
        Me.ClHFecha.BackColor = System.Drawing.Color.Gainsboro
        Me.ClHFecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClHFecha.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClHFecha.Location = New System.Drawing.Point(268, 69)
        Me.ClHFecha.Mask = "00/00/00"
        Me.ClHFecha.Name = "ClHFecha"
        Me.ClHFecha.Size = New System.Drawing.Size(56, 17)
        Me.ClHFecha.TabIndex = 84
        '
        'ClDfecha
        '
        Me.ClDfecha.BackColor = System.Drawing.Color.Gainsboro
        Me.ClDfecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClDfecha.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClDfecha.Location = New System.Drawing.Point(139, 69)
        Me.ClDfecha.Mask = "00/00/00"
        Me.ClDfecha.Name = "ClDfecha"
        Me.ClDfecha.Size = New System.Drawing.Size(56, 17)
        Me.ClDfecha.TabIndex = 83
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(227, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "Hasta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(95, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "Desde"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Location = New System.Drawing.Point(22, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 30)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Fecha"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(448, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 30)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Informes"
        '
        'List_Perfil
        '
        Me.List_Perfil.FormattingEnabled = True
        Me.List_Perfil.Location = New System.Drawing.Point(549, 65)
        Me.List_Perfil.Name = "List_Perfil"
        Me.List_Perfil.Size = New System.Drawing.Size(418, 21)
        Me.List_Perfil.TabIndex = 86
        '
        'Fr_Informe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(993, 551)
        Me.Controls.Add(Me.List_Perfil)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ClHFecha)
        Me.Controls.Add(Me.ClDfecha)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.List_Report)
        Me.Controls.Add(Me.Aceptar)
        Me.Controls.Add(Me.Bot_Copy)
        Me.KeyPreview = True
        Me.Name = "Fr_Informe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Informe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Bot_Copy As System.Windows.Forms.Button
    Friend WithEvents ListaImages As System.Windows.Forms.ImageList
    Friend WithEvents Aceptar As System.Windows.Forms.Button
    Friend WithEvents List_Report As System.Windows.Forms.ListBox
    Friend WithEvents ClHFecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ClDfecha As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents List_Perfil As System.Windows.Forms.ComboBox
End Class
