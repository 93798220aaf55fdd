<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_MsgBox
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
        Me.Bot_Si = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BotSalir = New System.Windows.Forms.Button()
        Me.Lbl_MsgBox = New System.Windows.Forms.Label()
        Me.Bot_No = New System.Windows.Forms.Button()
        Me.Bot_Aceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Bot_Si
        '
        Me.Bot_Si.BackColor = System.Drawing.Color.DodgerBlue
        Me.Bot_Si.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.Bot_Si.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Si.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_Si.ForeColor = System.Drawing.Color.Gainsboro
        Me.Bot_Si.Location = New System.Drawing.Point(23, 162)
        Me.Bot_Si.Name = "Bot_Si"
        Me.Bot_Si.Size = New System.Drawing.Size(113, 40)
        Me.Bot_Si.TabIndex = 0
        Me.Bot_Si.Text = "SI"
        Me.Bot_Si.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Light", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 65)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Atención"
        '
        'BotSalir
        '
        Me.BotSalir.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BotSalir.FlatAppearance.BorderSize = 0
        Me.BotSalir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BotSalir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BotSalir.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BotSalir.ForeColor = System.Drawing.Color.Gainsboro
        Me.BotSalir.Location = New System.Drawing.Point(668, 0)
        Me.BotSalir.Name = "BotSalir"
        Me.BotSalir.Size = New System.Drawing.Size(23, 29)
        Me.BotSalir.TabIndex = 54
        Me.BotSalir.Text = "X"
        Me.BotSalir.UseVisualStyleBackColor = True
        '
        'Lbl_MsgBox
        '
        Me.Lbl_MsgBox.Font = New System.Drawing.Font("Segoe UI Light", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_MsgBox.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Lbl_MsgBox.Location = New System.Drawing.Point(18, 74)
        Me.Lbl_MsgBox.Name = "Lbl_MsgBox"
        Me.Lbl_MsgBox.Size = New System.Drawing.Size(645, 66)
        Me.Lbl_MsgBox.TabIndex = 55
        Me.Lbl_MsgBox.Text = "L"
        '
        'Bot_No
        '
        Me.Bot_No.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.Bot_No.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_No.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_No.ForeColor = System.Drawing.Color.DarkGray
        Me.Bot_No.Location = New System.Drawing.Point(551, 162)
        Me.Bot_No.Name = "Bot_No"
        Me.Bot_No.Size = New System.Drawing.Size(112, 40)
        Me.Bot_No.TabIndex = 56
        Me.Bot_No.Text = "NO"
        Me.Bot_No.UseVisualStyleBackColor = True
        '
        'Bot_Aceptar
        '
        Me.Bot_Aceptar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.Bot_Aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bot_Aceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bot_Aceptar.ForeColor = System.Drawing.Color.White
        Me.Bot_Aceptar.Location = New System.Drawing.Point(242, 162)
        Me.Bot_Aceptar.Name = "Bot_Aceptar"
        Me.Bot_Aceptar.Size = New System.Drawing.Size(203, 40)
        Me.Bot_Aceptar.TabIndex = 57
        Me.Bot_Aceptar.Text = "Aceptar"
        Me.Bot_Aceptar.UseVisualStyleBackColor = True
        '
        'FR_MsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.ClientSize = New System.Drawing.Size(690, 214)
        Me.Controls.Add(Me.Bot_Aceptar)
        Me.Controls.Add(Me.Bot_No)
        Me.Controls.Add(Me.Lbl_MsgBox)
        Me.Controls.Add(Me.BotSalir)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Bot_Si)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FR_MsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Bot_Si As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents BotSalir As Button
    Friend WithEvents Lbl_MsgBox As Label
    Friend WithEvents Bot_No As Button
    Friend WithEvents Bot_Aceptar As Button
End Class
