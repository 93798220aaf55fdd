Public Class Fr_CuentaEmail
    ''' <summary>
    ''' Columns: 0 address, 1 password, 2 host, 3 port, 4 SSL flag, 5 user, 6 emails per minute, 7
    ''' recipients per email.
    ''' </summary>
    Dim Cuentas(100, 7) As String
    Public Sub Configuracion_General()
        Call Cargar_Datos()
    End Sub
    Public Sub Cargar_Datos()
        Dim I As Integer = 0
        Dim Texto As String = ""
        'Cargar la lista de cuentas que se Tienen disponibles 
        List_Email.Items.Clear()
        ' Reads keys Cuenta0, Cuenta1 and so on, and stops at the first blank one. For example,
        ' with Cuenta0 and Cuenta1 set and Cuenta2 missing, the list ends with two items.
        For I = 0 To 100
            Texto = XML_Read(Direc & "\emaildat.con", "Mailing", "Cuenta" & Trim(I))
            ' A trimmed empty value sorts below a space, so this string test stops the load at the
            ' first missing address.
            If Trim(Texto) < " " Then Exit Sub
            Cuentas(I, 0) = XML_Read(Direc & "\emaildat.con", "Mailing", "Cuenta" & Trim(I))
            Cuentas(I, 1) = XML_Read(Direc & "\emaildat.con", "Mailing", "Pass" & Trim(I))
            Cuentas(I, 2) = XML_Read(Direc & "\emaildat.con", "Mailing", "Host" & Trim(I))
            Cuentas(I, 3) = XML_Read(Direc & "\emaildat.con", "Mailing", "Puerto" & Trim(I))
            Cuentas(I, 4) = XML_Read(Direc & "\emaildat.con", "Mailing", "SSL" & Trim(I))
            Cuentas(I, 5) = XML_Read(Direc & "\emaildat.con", "Mailing", "Usuario" & Trim(I))
            Cuentas(I, 6) = XML_Read(Direc & "\emaildat.con", "Mailing", "EmailxMinuto" & Trim(I))
            Cuentas(I, 7) = XML_Read(Direc & "\emaildat.con", "Mailing", "DestinatariosxEmail" & Trim(I))
            ' The item is added in the same pass as its row, which keeps list index and row index
            ' equal.
            List_Email.Items.Add(Cuentas(I, 0))
        Next I
    End Sub
    Public Sub Grabar_Datos()
        Dim I As Integer = 0
        On Error Resume Next
        ' Deleting the old file first means keys from removed accounts are not left behind. The
        ' error is ignored when the file does not exist yet.
        Kill(Direc & "\emaildat.con")
        On Error GoTo 0
        For I = 0 To UBound(Cuentas, 1)
            ' Blank rows are skipped. Borrar_Email keeps the used rows packed from row 0, so the
            ' saved keys have no gaps and Cargar_Datos reads them all back.
            If Trim(Cuentas(I, 0)) > " " Then
                Call XML_Save(Direc & "\emaildat.con", "Mailing", "Cuenta" & Trim(I), Cuentas(I, 0))
                Call XML_Save(Direc & "\emaildat.con", "Mailing", "Pass" & Trim(I), Cuentas(I, 1))
                Call XML_Save(Direc & "\emaildat.con", "Mailing", "Host" & Trim(I), Cuentas(I, 2))
                Call XML_Save(Direc & "\emaildat.con", "Mailing", "Puerto" & Trim(I), Cuentas(I, 3))
                Call XML_Save(Direc & "\emaildat.con", "Mailing", "SSL" & Trim(I), Cuentas(I, 4))
                Call XML_Save(Direc & "\emaildat.con", "Mailing", "Usuario" & Trim(I), Cuentas(I, 5))
                Call XML_Save(Direc & "\emaildat.con", "Mailing", "EmailxMinuto" & Trim(I), Cuentas(I, 6))
                Call XML_Save(Direc & "\emaildat.con", "Mailing", "DestinatariosxEmail" & Trim(I), Cuentas(I, 7))
            End If
        Next I
    End Sub
    Public Sub Cargar_Email()
        Dim I As Integer = 0
        If Trim(List_Email.SelectedItem) > " " Then
            ' Finds the index of the selected text and uses it as the row into Cuentas. If two
            ' items hold the same text, the first one wins.
            For I = 0 To List_Email.Items.Count - 1
                If List_Email.Items(I) = List_Email.SelectedItem Then
                    Cl_Email.Text = List_Email.SelectedItem
                    Cl_Pass.Text = Cuentas(I, 1)
                    Cl_Host.Text = Cuentas(I, 2)
                    Cl_Puerto.Text = Cuentas(I, 3)
                    Cl_Usuario.Text = Cuentas(I, 5)
                    cl_EmailsXMin.Text = Trim(Cuentas(I, 6))
                    Cl_DestXEmails.Text = Trim(Cuentas(I, 7))
                    ' Grabar_Email stores "1" for SSL on and an empty string for off, so any value
                    ' that reads as a positive number counts as on.
                    If Val(Cuentas(I, 4)) > 0 Then
                        Ch_ActivSSL.Checked = True
                    Else
                        Ch_ActivSSL.Checked = False
                    End If
                    ' The fields now hold the account's values, so the placeholder labels are
                    ' hidden.
                    Lbl_Email.Visible = False
                    Lbl_Clave.Visible = False
                    Lbl_Host.Visible = False
                    Lbl_Puerto.Visible = False
                    Lbl_Usuario.Visible = False
                    Exit For
                End If
            Next I
        End If
    End Sub
    Public Sub Grabar_Email()
        Dim iPos As Integer = 0
        ' An account without an address would leave a gap that ends the list when it is loaded
        ' again, and the table holds 101 accounts.
        If Trim(Cl_Email.Text) < " " Or List_Email.Items.Count > UBound(Cuentas, 1) Then Exit Sub
        List_Email.Items.Add(Cl_Email.Text)
        ' The new item is last in the list, so its index is also the next free row.
        iPos = List_Email.Items.Count - 1
        Cuentas(iPos, 0) = Cl_Email.Text
        Cuentas(iPos, 1) = Cl_Pass.Text
        Cuentas(iPos, 2) = Cl_Host.Text
        Cuentas(iPos, 3) = Cl_Puerto.Text
        If Ch_ActivSSL.Checked = True Then
            Cuentas(iPos, 4) = "1"
        Else
            Cuentas(iPos, 4) = ""
        End If
        Cuentas(iPos, 5) = Cl_Usuario.Text
        ' The count fields are passed through DatNumeric before they are stored.
        Cuentas(iPos, 6) = Trim(DatNumeric(cl_EmailsXMin.Text))
        Cuentas(iPos, 7) = Trim(DatNumeric(Cl_DestXEmails.Text))
    End Sub
    Public Sub Borrar_Email()
        Dim Texto As String = ""
        Dim I As Integer = 0
        Dim J As Integer = 0
        Dim K As Integer = 0
        ' Texto stays empty when nothing is selected, and then no row is touched.
        If List_Email.SelectedItems.Count > 0 Then
            Texto = Trim(List_Email.SelectedItem.ToString)
            List_Email.Items.Remove(List_Email.SelectedItem)
        End If
        If Trim(Texto) > " " Then
            For I = 0 To 100
                ' The match ignores case and takes the first matching row, the same row the list
                ' item pointed at when addresses are unique.
                If LCase(Cuentas(I, 0)) = LCase(Texto) Then
                    'Subir las cuentas siguientes para que sigan a la par de la lista
                    For J = I To 99
                        ' Each later row moves up one place. For example, deleting row 2 copies
                        ' row 3 into row 2, row 4 into row 3, and so on up to row 100.
                        For K = 0 To 7
                            Cuentas(J, K) = Cuentas(J + 1, K)
                        Next K
                    Next J
                    ' Row 100 has no row after it to copy from, so it is cleared by hand.
                    For K = 0 To 7
                        Cuentas(100, K) = ""
                    Next K
                    Exit For
                End If
            Next I
        End If
    End Sub
    ''' <summary>
    ''' Releases the mouse capture, then sends a system command to the form's own handle, so a
    ''' left-button drag moves the window.
    ''' </summary>
    Private Sub moverForm()
        ReleaseCapture()
        SendMessage(Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
    End Sub
    Public Sub OnPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Grey with alpha 50, so the lines are mostly transparent.
        Dim colorLinea As Color = Color.FromArgb(50, 153, 153, 153)
        Dim g As Graphics = e.Graphics
        Dim blueBrush As New SolidBrush(colorLinea)
        Dim myPen As New Pen(blueBrush, 3)
        ' A 3-pixel line along the bottom edge, then one along the right edge, both drawn 3 pixels
        ' in from the border.
        g.DrawLine(myPen, 0, 0 + (Me.Height - 3), 0 + (Me.Width - 3), 0 + (Me.Height - 3))
        g.DrawLine(myPen, 0 + (Me.Width - 3), 0, 0 + (Me.Width - 3), 0 + (Me.Height - 3))
        ' The pen and brush are made on every paint, so they are freed here.
        myPen.Dispose()
        blueBrush.Dispose()
    End Sub
    ''' <summary>
    ''' OnPaint has no Handles clause, so it is hooked to Paint here.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        AddHandler Me.Paint, AddressOf OnPaint
    End Sub

    Private Sub Fr_CuentaEmail_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        List_Email.Focus()
    End Sub

    Private Sub Fr_CuentaEmail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            ' Closes without calling Grabar_Datos, so unsaved changes are lost.
            Case Chr(27) ' Esc
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Fills the table and the list when the form opens.
    ''' </summary>
    Private Sub Fr_CuentaEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Configuracion_General()
    End Sub
    Private Sub List_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_Email.Click
        Call Cargar_Email()
    End Sub
    Private Sub Bot_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Add.Click
        Call Grabar_Email()
    End Sub


    ''' <summary>
    ''' The only path that writes the table to disk before the form closes.
    ''' </summary>
    Private Sub Bot_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Aceptar.Click
        Call Grabar_Datos()
        Me.Close()
    End Sub

    Private Sub Bot_Kill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Kill.Click
        Call Borrar_Email()
    End Sub

    ''' <summary>
    ''' Closes without saving.
    ''' </summary>
    Private Sub BotSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotSalir.Click
        Me.Close()
    End Sub

    Private Sub Bot_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Cancelar.Click
        Me.Close()
    End Sub

    Private Sub Fr_CuentaEmail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then Call moverForm()
    End Sub
    Private Sub Cl_Email_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Email.GotFocus
        Lbl_Email.Visible = False
    End Sub

    ''' <summary>
    ''' The placeholder comes back only if the field was left blank.
    ''' </summary>
    Private Sub Cl_Email_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Email.LostFocus
        If Trim(Cl_Email.Text) < " " Then Lbl_Email.Visible = True
    End Sub

    Private Sub Cl_Pass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Pass.GotFocus
        Lbl_Clave.Visible = False
    End Sub

    Private Sub Cl_Pass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Pass.LostFocus
        If Trim(Cl_Pass.Text) < " " Then Lbl_Clave.Visible = True
    End Sub

    Private Sub Cl_Host_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Host.GotFocus
        Lbl_Host.Visible = False
    End Sub

    Private Sub Cl_Host_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Host.LostFocus
        If Trim(Cl_Host.Text) < " " Then Lbl_Host.Visible = True
    End Sub

    Private Sub Cl_Puerto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Puerto.GotFocus
        Lbl_Puerto.Visible = False
    End Sub

    Private Sub Cl_Puerto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Puerto.LostFocus
        If Trim(Cl_Puerto.Text) < " " Then Lbl_Puerto.Visible = True
    End Sub
    ''' <summary>
    ''' Clicking a placeholder sends focus to the field under it, and its GotFocus handler then
    ''' hides the label.
    ''' </summary>
    Private Sub Lbl_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Email.Click
        Cl_Email.Focus()
    End Sub

    Private Sub Lbl_Clave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Clave.Click
        Cl_Pass.Focus()
    End Sub

    Private Sub Lbl_Host_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Host.Click
        Cl_Host.Focus()
    End Sub

    Private Sub Lbl_Puerto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Puerto.Click
        Cl_Puerto.Focus()
    End Sub

    Private Sub Lbl_Usuario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_Usuario.Click
        Cl_Usuario.Focus()
    End Sub

    Private Sub Cl_Usuario_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Usuario.GotFocus
        Lbl_Usuario.Visible = False
    End Sub

    Private Sub Cl_Usuario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cl_Usuario.LostFocus
        If Trim(Cl_Usuario.Text) < " " Then Lbl_Usuario.Visible = True
    End Sub
End Class
