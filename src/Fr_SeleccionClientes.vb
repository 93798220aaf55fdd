Public Class Fr_SeleccionClientes

    Dim ListaClientesEmail As New Collection    '--- Donde guardamos los Clientes en Busca de los Emails
    Dim ListaBloquearEmail As New Collection    '--- Donde guardamos los Clientes que SI tienen los datos EMAIL Erroneos, estan ya Bloqueados
    Dim listaMotivosBloqueos As New Collection

    ''' <summary>
    ''' Confirm sets TheEnd to 0 and Cancel sets it to -1, so whoever opened the form can tell the
    ''' two apart after it closes.
    ''' </summary>
    Private Sub Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aceptar.Click

        TheEnd = 0

        ' Retiramos Cualquier cliente erroneo que este validado para que no lo pueda enviar.
        SetRetirarCheckErroneos()

        ' Unchecking the flagged rows must come first; otherwise a row with a non-white background
        ' could still be queued here.
        _GrabarDatos()

        Me.Close()
    End Sub

    Private Sub Fr_SeleccionClientes_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.ClDfecha.Focus()
    End Sub

    Private Sub ClDfecha_KeyDown(sender As Object, e As KeyEventArgs) Handles ClDfecha.KeyDown
        MoverFoco(sender, e)
    End Sub

    Private Sub ClDfecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ClDfecha.KeyPress
        ' Enter jumps to the end date and is marked handled so the masked box never receives it.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.ClHFecha.Focus()
        End If
    End Sub

    Private Sub ClHFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ClHFecha.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter in the end date runs the search.
            BuscarDatos()
        End If
    End Sub
    Private Sub ClHFecha_KeyDown(sender As Object, e As KeyEventArgs) Handles ClHFecha.KeyDown
        MoverFoco(sender, e)
        ' Mono's MaskedTextBox raises no KeyPress, so Enter is taken here, and its KeyPress is
        ' suppressed where one would follow.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            BuscarDatos()
        End If
    End Sub

    Private Sub ClDfecha_GotFocus(sender As Object, e As EventArgs) Handles ClDfecha.GotFocus
        ' Selecting the whole text lets a new date overwrite the old one.
        ClDfecha.SelectionStart = 0
        ClDfecha.SelectionLength = Len(ClDfecha.Text)
    End Sub

    Private Sub ClHfecha_GotFocus(sender As Object, e As EventArgs) Handles ClHFecha.GotFocus
        ClHFecha.SelectionStart = 0
        ClHFecha.SelectionLength = Len(ClHFecha.Text)
    End Sub
    Private Sub Fr_SeleccionClientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Configuracion_General()
    End Sub

    ''' <summary>
    ''' A customer passes unless the saved profile rules reject it. With no profile name it always
    ''' passes, and if the customer code has no record it fails.
    ''' </summary>
    Public Function Filtrar_Emails(ByVal CodigoCliente As String) As Boolean
        ' Hacer la comprobacion por el perfil selecc ionado en el En Envio
        Dim Ncolumna As New Collection
        Dim ncolfiltro As New Collection
        Dim Ncolaccion As New Collection
        Dim cadena As String = ""
        Dim Coma As Integer = 0
        Dim coma2 As Integer = 0
        Dim FiltroOK As Boolean = False
        Dim ELCursor As Long = 0
        Dim PorDonde As Long = 0
        Dim contfiltros As Integer = 0


        EnviarFacturacionClientes.Clear()   'Inicializar los Clientes a Facturar

        FicheroPerfiles = Trim(PerfilLista)  ' Solo movemos el nombre del Perfil... bueno, nada mas hay uno creo

        ' An empty or blank profile name means every customer is sent.
        If Trim(FicheroPerfiles) < " " Then
            '-- Selecciono que enviar Todos los Archivos de Facturacion, Ok
            Return True
        End If


        Dim fichero = Direc & "\List\" & FicheroPerfiles & ".pfl"

        Dim res As NSNFileControL.NSFile = New NSNFileControL.NSFile()

        Dim cadena2 As String = ""
        '-- para que nos lo identifique
        Informe_Email.Add("AAB000001 Perfil Nombre: " & FicheroPerfiles)
        Dim tipo As String = ""
        ' Reads at most 101 rule entries, named C0 to C100.
        For i As Integer = 0 To 100
            cadena2 = XML_Modul.XML_Read(fichero, "Filtro", "C" & Trim(i))
            If Trim(cadena2) > " " Then
                ' An entry has the form column {action} value, as Fr_Perfiles writes it. For example,
                ' "Pais {Igual} ES" gives column "Pais", action "igual" and value "ES".
                cadena = Trim(Mid(cadena2, 1, InStr(cadena2, "{") - 1))
                Ncolumna.Add(cadena)        ' Coluumna

                Coma = InStr(cadena2, "{")
                coma2 = InStr(cadena2, "}") - 1
                ' The action is lowercased so it matches the lowercase names tested below. Column
                ' and value keep their case.
                cadena = LCase(cadena2.Substring(Coma, (coma2 - Coma)))
                Ncolaccion.Add(cadena)     '  añadimos la acción.
                ' The +1 skips the space after the closing brace; "que contenga" compares the value
                ' untrimmed.
                Coma = InStr(cadena2, "}") + 1   ' saltamos la coma
                cadena = cadena2.Substring(Coma)
                ncolfiltro.Add(cadena)       'NoFac
                ' The rule number is padded to three digits, so rule 7 is logged as "AFI000007".
                Informe_Email.Add("AFI000" & i.ToString("000") & " Perfil Filtro: " & cadena2)
            Else
                '-- La primera línea vacía termina el perfil
                Exit For
            End If
        Next

        res.OpenFile(Direc & "\ges10" & Comun & ".nsd", Direc) ' Uds. temp
        res.Filter("codigo = " & CodigoCliente)
        res.MoveFirst()
        ' Actions are checked as groups in a fixed order. Within a group, one matching rule is
        ' enough; every group that has rules must pass, and a failed group stops the later ones.
        If res.RecordCount > 0 Then
            FiltroOK = True
            ' primero vemos si tenemos alguna igual
            For i As Integer = 1 To Ncolumna.Count
                tipo = Ncolaccion(i).ToString()
                If tipo = "igual" Then
                    cadena = res.Fields(Ncolumna(i).ToString())
                    If Trim(res.Fields(Ncolumna(i).ToString()).ToString) = Trim(ncolfiltro(i).ToString) Then
                        FiltroOK = True
                        Exit For
                    Else
                        FiltroOK = False
                    End If
                End If
            Next

            ' Seguimos con los que contengan
            If FiltroOK = True Then
                For i As Integer = 1 To Ncolumna.Count
                    tipo = Ncolaccion(i).ToString()
                    If tipo = "que contenga" Then
                        ' This comparison ignores case. The other actions compare the trimmed text
                        ' exactly.
                        If InStr(LCase(res.Fields(Ncolumna(i).ToString())), LCase(ncolfiltro(i).ToString())) > 0 Then
                            FiltroOK = True
                            Exit For
                        Else
                            FiltroOK = False
                        End If
                    End If
                Next
            End If


            ' Seguimos con los que sean menor que
            If FiltroOK = True Then
                For i As Integer = 1 To Ncolumna.Count
                    tipo = Ncolaccion(i).ToString()
                    If tipo = "menor que" Then
                        ' These comparisons are between strings, not numbers, so "10" is less than
                        ' "9".
                        If Trim(res.Fields(Ncolumna(i).ToString())) < Trim(ncolfiltro(i).ToString) Then
                            FiltroOK = True
                            Exit For
                        Else
                            FiltroOK = False
                        End If
                    End If
                Next
            End If

            ' Seguimos con los que sean menor o igual
            If FiltroOK = True Then
                For i As Integer = 1 To Ncolumna.Count
                    tipo = Ncolaccion(i).ToString()
                    If tipo = "menor o igual" Then
                        If Trim(res.Fields(Ncolumna(i).ToString())) <= Trim(ncolfiltro(i).ToString) Then
                            FiltroOK = True
                            Exit For
                        Else
                            FiltroOK = False
                        End If
                    End If
                Next
            End If

            ' Seguimos con los que sean mayor que
            If FiltroOK = True Then
                For i As Integer = 1 To Ncolumna.Count
                    tipo = Ncolaccion(i).ToString()
                    If tipo = "mayor que" Then
                        If Trim(res.Fields(Ncolumna(i).ToString())) > Trim(ncolfiltro(i).ToString) Then
                            FiltroOK = True
                            Exit For
                        Else
                            FiltroOK = False
                        End If
                    End If
                Next
            End If


            ' Seguimos con los que sean mayor o igual
            If FiltroOK = True Then
                For i As Integer = 1 To Ncolumna.Count
                    tipo = Ncolaccion(i).ToString()
                    If tipo = "mayor o igual" Then
                        If Trim(res.Fields(Ncolumna(i).ToString())) >= Trim(ncolfiltro(i).ToString) Then
                            FiltroOK = True
                            Exit For
                        Else
                            FiltroOK = False
                        End If
                    End If
                Next
            End If

            ' Seguimos con los que sean distinto de
            If FiltroOK = True Then
                For i As Integer = 1 To Ncolumna.Count
                    tipo = Ncolaccion(i).ToString()
                    If tipo = "distinto de" Then
                        If Trim(res.Fields(Ncolumna(i).ToString())) <> Trim(ncolfiltro(i).ToString) Then
                            FiltroOK = True
                            Exit For
                        Else
                            FiltroOK = False
                        End If
                    End If
                Next
            End If
            res.MoveNext()
        End If
        res.CloseDB()
        Return FiltroOK
    End Function
    Private Sub MoverFoco(sender As Object, e As KeyEventArgs)
        ' Up and Down arrows move backwards and forwards through the tab order.
        If e.KeyCode = Keys.Up Then
            If Not Me.GetNextControl(sender, False) Is Nothing Then
                Me.GetNextControl(sender, False).Focus()
            End If
        ElseIf e.KeyCode = Keys.Down Then
            If Not Me.GetNextControl(sender, True) Is Nothing Then
                Me.GetNextControl(sender, True).Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the invoices dated from ClDfecha to ClHFecha, one row per invoice, leaving out the
    ''' clients that the chosen profile rejects. A row without "@" in its email or whose PDF file
    ''' does not exist shows "Error: (…)" in that cell and gets a background other than white.
    ''' </summary>
    Public Sub BuscarDatos()
        Dim Facturas As New NSNFileControL.NSFile
        Dim Clientes As New NSNFileControL.NSFile
        ListaClientes.Items.Clear()
        Clientes.OpenFile(Direc & "\ges10" & Comun & ".nsd", Direc)
        Facturas.OpenFile(Direc & "\facturas" & Comun & ".nsd", Direc)
        Facturas.Filter("fecha >= " & ClDfecha.Text & " and fecha <= " & ClHFecha.Text)
        Facturas.MoveFirst()
        Do While Facturas.EOF = False
            Dim Codigo As String = Trim(Facturas.Fields("codigo"))
            If Filtrar_Emails(Codigo) Then
                Clientes.Filter("codigo = " & Codigo)
                Dim Nombre As String = "", Email As String = ""
                If Clientes.RecordCount > 0 Then
                    Nombre = Trim(Clientes.Fields("nombre"))
                    Email = Trim(Clientes.Fields("email"))
                End If
                Dim Pdf As String = IO.Path.Combine(Direc, Trim(Facturas.Fields("pdf")))
                Dim Fila As New ListViewItem(Codigo)
                Fila.BackColor = Color.White
                If InStr(Email, "@") = 0 Then
                    Email = "Error: (" & Email & ")"
                    Fila.BackColor = Color.MistyRose
                End If
                If Not IO.File.Exists(Pdf) Then
                    Pdf = "Error: (" & Pdf & ")"
                    Fila.BackColor = Color.MistyRose
                End If
                Fila.SubItems.AddRange(New String() {Nombre, Trim(Facturas.Fields("fecha")), Trim(Facturas.Fields("documento")), Email, Pdf})
                ' The row goes into the list whole, since a sorter set by a column click compares it as it is added.
                ListaClientes.Items.Add(Fila)
            End If
            Facturas.MoveNext()
        Loop
        Facturas.CloseDB()
        Clientes.CloseDB()
    End Sub

    Public Sub Configuracion_General()



    End Sub

    Private Sub Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelar.Click

        TheEnd = -1  '  Cancelar Todo
        Me.Close()
    End Sub
    Private Sub BotMarcar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BotMarcar.Click

        'Maractodos
        Dim i As Integer = 0
        ' This inverts each row's check rather than checking them all, so pressing it twice
        ' restores the previous marks.
        For i = 0 To ListaClientes.Items.Count - 1 Step 1
            If Me.ListaClientes.Items(i).Checked = False Then
                ListaClientes.Items(i).Checked = True
            Else
                ListaClientes.Items(i).Checked = False
            End If
        Next
        ' Retiramos Cualquier cliente erroneo que este validado para que no lo pueda enviar. OJO DESMARCAMOS TAMBIEN NO HAY QUE 2 x1Done
        SetRetirarCheckErroneos()

    End Sub
    ''' <summary>
    ''' Any row whose background is not exactly white counts as erroneous and loses its check mark.
    ''' Unchecked rows are left alone.
    ''' </summary>
    Public Sub SetRetirarCheckErroneos()

        For i = 0 To ListaClientes.Items.Count - 1 Step 1
            If ListaClientes.Items(i).Checked Then
                If ListaClientes.Items(i).BackColor <> Color.White Then
                    ListaClientes.Items(i).Checked = False
                End If
            End If
        Next
    End Sub
    Private Sub Bot_DesMarcar_Click(sender As Object, e As EventArgs) Handles Bot_DesMarcar.Click

        'Desmarctodos
        For i = 0 To ListaClientes.Items.Count - 1 Step 1
            ListaClientes.Items(i).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the send list from scratch. A row is queued only if it is checked and neither the
    ''' Email nor the PDF cell contains "Error: (".
    ''' </summary>
    Public Sub _GrabarDatos()

        EnviarFacturacionClientes.Clear()   'Inicializar los Clientes a Facturar

        For i = 0 To ListaClientes.Items.Count - 1 Step 1
            If ListaClientes.Items(i).Checked = True Then ' Si Esta marcada la pasamos

                'Aqui cogemos el Nombre del Fichero de perfil de campos... Uno x Uno, para la integracion con el Programa
                'OJO AQUI vamos a ir pasando ficheros... existentes... No solo SI hay que crear
                ' o Actualizar. 
                'Aqui miramos si lo ha bloqueado antes o esta bien de Email
                If InStr(ListaClientes.Items(i).SubItems(4).Text, "Error: (") = 0 _
                    And InStr(ListaClientes.Items(i).SubItems(5).Text, "Error: (") = 0 Then  ' NO TIENE 'Error: ( es OK
                    ' The subitem indexes follow the column order Cuenta, Nombre, Fecha,
                    ' Documento, Email, FicheroPDF. Reordering the columns would put values into
                    ' the wrong fields.
                    EnviarFacturacionClientes.Add(New Elementos() With {.CuentaCliente = ListaClientes.Items(i).SubItems(0).Text, .NombreCliente = ListaClientes.Items(i).SubItems(1).Text, .FechaFactura = ListaClientes.Items(i).SubItems(2).Text, .CadenaDocumento = ListaClientes.Items(i).SubItems(3).Text, .Email = ListaClientes.Items(i).SubItems(4).Text, .FicheroPdf = ListaClientes.Items(i).SubItems(5).Text})
                End If
            End If
        Next

    End Sub


    Private Sub ListaClientes_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListaClientes.ColumnClick
        ' Setting a new sorter makes the ListView re-sort immediately by the clicked column.
        ListaClientes.ListViewItemSorter = New ListViewItemComparer(e.Column)

    End Sub

End Class
