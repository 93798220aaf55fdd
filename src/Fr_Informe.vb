' Shows report lines and lets the user look up stored reports by date. On load, the report list is
' filled from z_LKModulo.Informe_Email. Pressing Enter in the end date runs BuscarDatos, which
' lists each distinct date and reference from the "emmas" table within the typed range. When
' List_Perfil's text changes, S_Ver_informe replaces the report lines with that reference's
' process rows. Bot_Copy copies the report lines to the clipboard.
Option Explicit On
Public Class Fr_Informe

    Private Sub Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Aceptar.Click
        Call Me.Close()
    End Sub
    Private Sub Fr_Informe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(27)
                Me.Close()
        End Select

    End Sub
    Private Sub Fr_Informe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Configuracion_General()
    End Sub
    Sub Configuracion_General()

        Dim m_cara_ficha As Integer
        Dim i As Long

        i = 0
        ' Informe_Email is read as 1-based, so items 1 to Count are added. An empty collection
        ' adds nothing.
        m_cara_ficha = z_LKModulo.Informe_Email.Count

        For i = 1 To m_cara_ficha

            Call List_Report.Items.Add(z_LKModulo.Informe_Email.Item(i).ToString())

        Next
    End Sub

    Private Sub Bot_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Copy.Click
        Dim Cadena As String
        Dim i As Integer
        Cadena = ""
        System.Windows.Forms.Clipboard.Clear()
        For i = 0 To List_Report.Items.Count - 1
            ' List_Report is Sorted, so the copied lines follow the items' text order, each ending
            ' in CR LF.
            Cadena = Cadena + List_Report.Items(i).ToString() + Chr(13) + Chr(10)
        Next
        System.Windows.Forms.Clipboard.SetText(Cadena)

    End Sub
    Private Sub ClDfecha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ClDfecha.KeyDown
        MoverFoco(sender, e)
    End Sub
    Private Sub ClDfecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ClDfecha.KeyPress
        ' Digits pass through untouched. Enter is consumed and moves focus to the end date. Other
        ' keys are left as they are.
        If System.Char.IsDigit(e.KeyChar) Then
        Else
            If e.KeyChar = Chr(13) Then
                e.Handled = True
                ClHFecha.Focus()
            End If
        End If

    End Sub
    Private Sub ClHFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ClHFecha.KeyPress
        If System.Char.IsDigit(e.KeyChar) Then
        Else
            If e.KeyChar = Chr(13) Then
                ' Enter in the end date runs the search. Unlike the start field, Handled is not
                ' set here.
                Call BuscarDatos()
            End If

        End If

    End Sub
    Private Sub ClHFecha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ClHFecha.KeyDown
        MoverFoco(sender, e)
        ' Mono's MaskedTextBox raises no KeyPress, so Enter is taken here, and its KeyPress is
        ' suppressed where one would follow.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            BuscarDatos()
        End If
    End Sub
    Private Sub ClDfecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClDfecha.GotFocus
        ' Selecting the whole text on focus lets typed digits replace the old date instead of
        ' inserting into it.
        Me.ClDfecha.SelectionStart = 0
        Me.ClDfecha.SelectionLength = Len(Me.ClDfecha.Text)
    End Sub
    Private Sub ClHfecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClHFecha.GotFocus
        Me.ClHFecha.SelectionStart = 0
        Me.ClHFecha.SelectionLength = Len(Me.ClHFecha.Text)
    End Sub
    Private Sub MoverFoco(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Up goes to the previous control in tab order and Down to the next. At either end,
        ' GetNextControl returns Nothing and focus stays where it is.
        If e.KeyCode = Keys.Up Then
            If Me.GetNextControl(CType(sender, Control), False) Is Nothing Then
                Exit Sub
            Else
                Me.GetNextControl(CType(sender, Control), False).Focus()
            End If

        ElseIf e.KeyCode = Keys.Down Then
            If Me.GetNextControl(CType(sender, Control), True) Is Nothing Then
                Exit Sub
            Else
                Me.GetNextControl(CType(sender, Control), True).Focus()
            End If

        End If

    End Sub
    Sub BuscarDatos()
        Dim b_encontrado As Boolean
        Dim cadena As String

        Dim tabla As String
        Dim sp As String
        Call List_Perfil.Items.Clear()

        Dim nf_perfil As New NSNFileControL.NSFile

        ' The table file is "emmas" followed by z_LKModulo.Comun with the .nsd extension, inside
        ' the z_LKModulo.Direc folder.
        tabla = "emmas" & z_LKModulo.Comun
        nf_perfil.OpenFile(z_LKModulo.Direc + "\" & tabla & ".nsd", z_LKModulo.Direc)
        ' Both date box texts are joined into the filter string exactly as typed, with no quotes.
        nf_perfil.Filter("fecha >= " + Me.ClDfecha.Text + " and fecha <= " + Me.ClHFecha.Text)
        nf_perfil.Sort("referencia")
        nf_perfil.MoveFirst()

        ' Each record yields "fecha referencia". The inner loop scans the whole list and skips the
        ' add when an identical line already exists. Three records sharing date and reference
        ' therefore show as one line, and the check grows with the list size for every record.
        Do While nf_perfil.Eof = False
            b_encontrado = True
            cadena = nf_perfil.Fields("fecha") + " " + Trim(nf_perfil.Fields("referencia"))
            For Each item In List_Perfil.Items
                sp = item.ToString
                If cadena = sp Then
                    b_encontrado = False
                    Exit For
                End If

            Next
            If b_encontrado Then
                Me.List_Perfil.Items.Add(nf_perfil.Fields("fecha") + " " + Trim(nf_perfil.Fields("referencia")))
            End If
            nf_perfil.MoveNext()
        Loop
        ' Closing the file after the loop matters because each search opens it anew.
        nf_perfil.CloseDB()

    End Sub
    Sub S_Ver_informe()

        Dim valor As String
        Me.List_Report.Items.Clear()
        If Me.List_Perfil.SelectedItem Is Nothing Then Exit Sub

        Dim nf_perfil As New NSNFileControL.NSFile
        Dim tabla As String
        tabla = "emmas" & z_LKModulo.Comun
        nf_perfil.OpenFile(z_LKModulo.Direc + "\" & tabla & ".nsd", z_LKModulo.Direc)
        ' Assumes the date part of the item plus its space take exactly 9 characters, as in an
        ' 8-character fecha from BuscarDatos, so "12/34/56 REF" gives "REF". A shorter item
        ' throws.
        valor = Trim(Me.List_Perfil.SelectedItem.ToString.Substring(9))

        ' The reference taken from the chosen item is inserted unquoted, as the dates are in
        ' BuscarDatos.
        nf_perfil.Filter("referencia = " & valor)
        nf_perfil.MoveFirst()
        nf_perfil.Sort("posicion grid")
        ' MoveFirst is repeated after Sort so the loop starts at the first record in the new
        ' "posicion grid" order.
        nf_perfil.MoveFirst()
        Do While nf_perfil.Eof = False
            ' Each line is the grid position, a space, then the process text.
            Me.List_Report.Items.Add(nf_perfil.Fields("posicion grid") + " " + nf_perfil.Fields("proceso"))

            nf_perfil.MoveNext()
        Loop
        nf_perfil.CloseDB()
    End Sub

    Private Sub Fr_Informe_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs on every activation, not just the first, so returning to the form puts focus
        ' back on the start date.
        Call ClDfecha.Focus()

    End Sub

    Private Sub List_Perfil_TextChanged(sender As Object, e As EventArgs) Handles List_Perfil.TextChanged
        ' Any change of List_Perfil's text reloads the report and discards the lines placed there
        ' on load. If nothing is selected, the report is left empty.
        Call S_Ver_informe()
    End Sub
End Class
