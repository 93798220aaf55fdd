''' <summary>
''' Lets the user build, save, reload and delete a named filter profile, where each line joins a
''' field name from Cargar_Campos, an operator from Cargar_Op and a typed value. On load,
''' Configuracion_General fills both lists before Carga_Valores restores the profile named in
''' FicheroPerfiles. Profiles are .pfl files under Direc\List, written by XML_Save with keys C0, C1
''' and so on and read back by XML_Read. The form is dragged with the left mouse button and closes
''' on Escape, and hint labels stand in for empty inputs.
''' </summary>
Public Class Fr_Perfiles
    ''' <summary>
    ''' Releasing capture and sending WM_SYSCOMMAND with MOUSE_MOVE hands the drag to Windows, so no
    ''' pointer coordinates are tracked here.
    ''' </summary>
    Private Sub moverForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0) ' Mueve el formulario
    End Sub
    ''' <summary>
    ''' Draws a 3-pixel translucent grey line (alpha 50) along the bottom and right edges. On a 400
    ''' by 300 form the bottom line lies at y 297 from x 0 to 397, and the right line lies at x 397.
    ''' The pen and brush are disposed on every repaint.
    ''' </summary>
    Sub OnPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Fondo As Color = Color.FromArgb(50, 153, 153, 153)
        With e.Graphics
            Dim mBrush As SolidBrush = New SolidBrush(Fondo)
            Dim mPenMedio As Pen = New Pen(mBrush, 3)
            .DrawLine(mPenMedio, 0, 0 + (Me.Height - 3), 0 + (Me.Width - 3), 0 + (Me.Height - 3))
            .DrawLine(mPenMedio, 0 + (Me.Width - 3), 0, 0 + (Me.Width - 3), 0 + (Me.Height - 3))
            mPenMedio.Dispose()
            mBrush.Dispose()
        End With
    End Sub
    ''' <summary>
    ''' The field and operator lists are filled before the saved filter lines are restored.
    ''' </summary>
    Public Sub Configuracion_General()
        Cargar_Campos()
        Cargar_Op()
        Carga_Valores()
    End Sub
    ''' <summary>
    ''' Lists the field names of the clients table, which the profile lines test.
    ''' </summary>
    Public Sub Cargar_Campos()
        ' Copies the field names of the ges10 table built from Direc and Comun into List_Campos
        ' without clearing the list first.
        Dim Tabla As New NSNFileControL.NSFile
        Tabla.OpenFile(Direc & "\ges10" & Comun & ".nsd", Direc)
        List_Campos.Items.AddRange(Tabla.FieldNames())
        Tabla.CloseDB()
    End Sub
    Public Sub Cargar_Datos()

    End Sub
    Public Sub Cargar_Op()
        List_Op.Items.Add("{Igual}")
        List_Op.Items.Add("{Que Contenga}")
        List_Op.Items.Add("{Menor Que}")
        List_Op.Items.Add("{Menor O Igual}")
        List_Op.Items.Add("{Mayor O Igual}")
        List_Op.Items.Add("{Mayor Que}")
        List_Op.Items.Add("{Distinto De}")
    End Sub
    Public Sub Sumar_Lista()
        ' Trim(...) < " " is true for empty text, so a line is added only when field, operator and
        ' value are all filled, for example "Campo1 {Mayor Que} 100".
        If Trim(List_Campos.Text) < " " Then Exit Sub
        If Trim(List_Op.Text) < " " Then Exit Sub
        If Trim(Cl_Valor.Text) < " " Then Exit Sub
        List_Filtro.Items.Add(List_Campos.Text & " " & List_Op.Text & " " & Cl_Valor.Text)
    End Sub
    Public Sub Borrar_Lista()
        ' With no selected line nothing is removed.
        If List_Filtro.SelectedItems.Count > 0 Then
            List_Filtro.Items.Remove(List_Filtro.SelectedItem)
        End If
    End Sub
    Public Sub Grabar_Valores()
        ' A blank profile name shows message 200 and saves nothing.
        If Trim(Cl_Perfil.Text) < " " Then
            MsgError(200, "")
            Exit Sub
        End If
        Dim Fic As String = Direc & "\List\" & Trim(Cl_Perfil.Text) & ".pfl"
        ' The old file is deleted first so keys from an earlier, longer list cannot survive, and
        ' delete errors are ignored.
        If Dir(Fic, vbArchive) <> "" Then
            On Error Resume Next
            Kill(Fic)
            On Error GoTo 0
        End If
        For Recorrido As Integer = 0 To List_Filtro.Items.Count - 1
            ' Lines are written in list order under keys C0, C1, C2 and so on, which is the order
            ' Carga_Valores reads them back in.
            XML_Save(Fic, "Filtro", "C" & Trim(Recorrido), List_Filtro.Items(Recorrido).ToString)
        Next
        Close()
    End Sub
    Public Sub Carga_Valores()
        ' Does nothing unless FicheroPerfiles holds a name, which also fills Cl_Perfil.
        If Trim(FicheroPerfiles) < " " Then Exit Sub
        Dim Fic As String = Direc & "\List\" & FicheroPerfiles & ".pfl"
        Cl_Perfil.Text = Trim(FicheroPerfiles)
        Lbl_Perfil.Visible = False
        List_Filtro.Items.Clear()
        Dim Dat As String = ""
        ' Reads keys C0 to C100, at most 101 lines, and skips blank results, so gaps in the
        ' numbering are tolerated.
        For Recorrido As Integer = 0 To 100
            Dat = XML_Read(Fic, "Filtro", "C" & Trim(Recorrido))
            If Trim(Dat) > " " Then List_Filtro.Items.Add(Dat)
        Next
    End Sub
    Public Sub Borrar_Perfil()
        Dim Fic As String = Direc & "\List\" & Trim(Cl_Perfil.Text) & ".pfl"
        ' Deletes only when the file exists and MsgError(10, "") returns True, and then closes the
        ' form.
        If Dir(Fic, vbArchive) <> "" Then
            If MsgError(10, "") Then
                On Error Resume Next
                Kill(Fic)
                On Error GoTo 0
                Close()
            End If
        End If
    End Sub
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Paint, AddressOf OnPaint
    End Sub

    Private Sub Fr_Perfiles_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(27)
                Close()
        End Select
    End Sub

    Private Sub Fr_Perfiles_Load(sender As Object, e As EventArgs) Handles Me.Load
        Configuracion_General()
    End Sub

    Private Sub BotSalir_Click(sender As Object, e As EventArgs) Handles BotSalir.Click
        Close()
    End Sub

    Private Sub Bot_Cancelar_Click(sender As Object, e As EventArgs) Handles Bot_Cancelar.Click
        Close()
    End Sub

    Private Sub Fr_Perfiles_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then moverForm()
    End Sub

    ''' <summary>
    ''' Each hint label hides while its control has focus and reappears on leaving only if the
    ''' control is still empty. Clicking a label focuses its control, and the same pattern repeats
    ''' for the field, operator and value inputs.
    ''' </summary>
    Private Sub Cl_Perfil_GotFocus(sender As Object, e As EventArgs) Handles Cl_Perfil.GotFocus
        Lbl_Perfil.Visible = False
    End Sub

    Private Sub Cl_Perfil_LostFocus(sender As Object, e As EventArgs) Handles Cl_Perfil.LostFocus
        If Trim(Cl_Perfil.Text) < " " Then Lbl_Perfil.Visible = True
    End Sub

    Private Sub Cl_Perfil_TextChanged(sender As Object, e As EventArgs) Handles Cl_Perfil.TextChanged

    End Sub

    Private Sub List_Campos_GotFocus(sender As Object, e As EventArgs) Handles List_Campos.GotFocus
        Lbl_Campos.Visible = False
    End Sub

    Private Sub List_Campos_LostFocus(sender As Object, e As EventArgs) Handles List_Campos.LostFocus
        If Trim(List_Campos.Text) < " " Then Lbl_Campos.Visible = True
    End Sub

    Private Sub Lbl_Perfil_Click(sender As Object, e As EventArgs) Handles Lbl_Perfil.Click
        Cl_Perfil.Focus()
    End Sub

    Private Sub Lbl_Campos_Click(sender As Object, e As EventArgs) Handles Lbl_Campos.Click
        List_Campos.Focus()
    End Sub

    Private Sub Lbl_OP_Click(sender As Object, e As EventArgs) Handles Lbl_OP.Click
        List_Op.Focus()
    End Sub

    Private Sub List_Op_GotFocus(sender As Object, e As EventArgs) Handles List_Op.GotFocus
        Lbl_OP.Visible = False
    End Sub

    Private Sub List_Op_LostFocus(sender As Object, e As EventArgs) Handles List_Op.LostFocus
        If Trim(List_Op.Text) < " " Then Lbl_OP.Visible = True
    End Sub

    Private Sub Lbl_Valor_Click(sender As Object, e As EventArgs) Handles Lbl_Valor.Click
        Cl_Valor.Focus()
    End Sub

    Private Sub Cl_Valor_GotFocus(sender As Object, e As EventArgs) Handles Cl_Valor.GotFocus
        Lbl_Valor.Visible = False
    End Sub

    Private Sub Cl_Valor_LostFocus(sender As Object, e As EventArgs) Handles Cl_Valor.LostFocus
        If Trim(Cl_Valor.Text) < " " Then Lbl_Valor.Visible = True
    End Sub

    Private Sub Bot_Add_Click(sender As Object, e As EventArgs) Handles Bot_Add.Click
        Sumar_Lista()
    End Sub

    Private Sub Bot_Grabar_Click(sender As Object, e As EventArgs) Handles Bot_Grabar.Click
        Grabar_Valores()
    End Sub

    Private Sub Bot_Kill_Click(sender As Object, e As EventArgs) Handles Bot_Kill.Click
        Borrar_Lista()
    End Sub

    Private Sub Bot_Borrar_Click(sender As Object, e As EventArgs) Handles Bot_Borrar.Click
        Borrar_Perfil()
    End Sub
End Class
