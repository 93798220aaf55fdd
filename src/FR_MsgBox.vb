' Shows a message dialog laid out by OpcMSGError's value on opening, then writes the user's answer
' back into it: 100 for Si, 0 otherwise.
Imports System.Windows.Forms

Public Class FR_MsgBox
    Private Sub BotSalir_Click(sender As Object, e As EventArgs) Handles BotSalir.Click
        ' Closing counts as a negative answer, so callers testing for 100 read it as no.
        OpcMSGError = 0
        Me.Close()
    End Sub

    Private Sub Bot_Aceptar_Click(sender As Object, e As EventArgs) Handles Bot_Aceptar.Click
        OpcMSGError = 0
        Me.Close()
    End Sub
    Private Sub Bot_No_Click(sender As Object, e As EventArgs) Handles Bot_No.Click
        OpcMSGError = 0
        Me.Close()
    End Sub
    Private Sub Bot_Si_Click(sender As Object, e As EventArgs) Handles Bot_Si.Click
        ' Only this button leaves a non-zero value behind.
        OpcMSGError = 100
        Me.Close()
    End Sub

    Private Sub FR_MsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Configuracion_General()
    End Sub
    Public Sub Configuracion_General()
        ' Any non-zero value, not only 100, selects the yes/no layout.
        If OpcMSGError = 0 Then
            Bot_Aceptar.Visible = True
            Bot_No.Visible = False
            Bot_Si.Visible = False
        Else
            Bot_Aceptar.Visible = False
            Bot_No.Visible = True
            Bot_Si.Visible = True
        End If
    End Sub

    Private Sub Lbl_MsgBox_Click(sender As Object, e As EventArgs) Handles Lbl_MsgBox.Click

    End Sub

End Class
