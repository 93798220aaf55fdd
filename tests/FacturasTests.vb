''' <summary>
''' Checks the periodic-invoice send, where a template marked for invoices shows
''' Fr_SeleccionClientes when send is pressed. Each test registers with Dialogos.Al what to do in
''' that modal dialog before E.Enviar presses the button. The dialog is then answered from Dialogos'
''' timer while Enviar waits for the run to end. Empresa supplies the company copy, its local SMTP
''' server and an account with five recipients per message. The asserts read the rows captured
''' inside the dialog, the texts of the message boxes and the messages the server kept.
''' </summary>
<Collection("Ventanas")>
Public Class FacturasTests

    <Fact>
    Public Sub CadaClienteMarcadoRecibeSuFacturaYLasFilasErroneasQuedanFuera()
        Using E As New Empresa
            E.Cuenta(5)
            E.Plantilla("Facturas", True)
            Dim P As Principal = E.Abrir()
            Dim Filas As String() = Nothing
            ' Filas is filled inside the action, which Dialogos runs on the dialog through
            ' BeginInvoke while Enviar waits, so it holds the rows only after Enviar returns.
            E.Dialogos.Al(Of Fr_SeleccionClientes)(
                Sub(F)
                    F.ClDfecha.Text = "01/11/26"
                    F.ClHFecha.Text = "31/12/26"
                    F.BuscarDatos()
                    F.BotMarcar.PerformClick()
                    ' Each row becomes code, invoice, checked flag and whether columns 4 and 5
                    ' start with "Error"; the expected rows show that BotMarcar leaves unchecked a
                    ' row with an error in either column.
                    Filas = F.ListaClientes.Items.Cast(Of ListViewItem)().Select(Function(I) I.Text & " " & I.SubItems(3).Text & " " & I.Checked & " " & I.SubItems(4).Text.StartsWith("Error") & " " & I.SubItems(5).Text.StartsWith("Error")).ToArray()
                    F.Aceptar.PerformClick()
                End Sub)
            E.Enviar("Facturas", "(Sin Perfil)")

            ' Five invoices fall between 01/11/26 and 31/12/26; 0003 and 0004 stay unchecked for
            ' their errors, and 0001 appears once per invoice.
            Assert.Equal({"0001 F26-0101 True False False", "0002 F26-0102 True False False", "0003 F26-0103 False True False",
                          "0001 F26-0120 True False False", "0004 F26-0121 False False True"}, Filas)
            Assert.Equal({"Proceso finalizado correctamente"}, E.Dialogos.Mensajes)
            Dim Correos As String() = E.Correos()
            Assert.Equal(3, Correos.Length)
            ' There is one message per checked row: 0002's two addresses share the message
            ' carrying F26-0102.pdf, and 0001 gets a message for each invoice; the trailing vbLf
            ' makes the recipient list match whole.
            For Each Envio As String() In {({"alba@example.com", "F26-0101"}), ({"bravo@example.com, compras.bravo@example.com", "F26-0102"}), ({"alba@example.com", "F26-0120"})}
                Assert.Contains(Correos, Function(C) C.Contains("X-RcptTo: " & Envio(0) & vbLf) AndAlso C.Contains("filename=" & Envio(1) & ".pdf"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TrasOrdenarPorUnaColumnaOtraBusquedaDaLasFilasEnterasYOrdenadas()
        Using E As New Empresa
            E.Cuenta(5)
            E.Plantilla("Facturas", True)
            E.Abrir()
            Dim Filas As String() = Nothing
            E.Dialogos.Al(Of Fr_SeleccionClientes)(
                Sub(F)
                    F.ClDfecha.Text = "01/11/26"
                    F.ClHFecha.Text = "30/11/26"
                    F.BuscarDatos()
                    ' A click on the header "Nombre".
                    GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ListaClientes, {New ColumnClickEventArgs(1)})
                    ' Widening the range brings more rows, and the expected list comes ordered by
                    ' column 1, Nombre, so the order chosen by the click holds for the new search.
                    F.ClHFecha.Text = "31/12/26"
                    F.BuscarDatos()
                    ' A count of 6 subitems per row checks that each row is whole after the search
                    ' under that order.
                    Filas = F.ListaClientes.Items.Cast(Of ListViewItem)().Select(Function(I) I.SubItems.Count & " " & I.Text & " " & I.SubItems(1).Text).ToArray()
                    ' Cancelar ends the run, so this test sends nothing.
                    F.Cancelar.PerformClick()
                End Sub)
            E.Enviar("Facturas", "(Sin Perfil)")
            Assert.Equal({"6 0003 Construcciones Ciria", "6 0004 Distribuciones Duero", "6 0001 Ferretería Alba", "6 0001 Ferretería Alba", "6 0002 Talleres Bravo"}, Filas)
        End Using
    End Sub

    <Fact>
    Public Sub UnSegundoEnvioPeriodicoEmpiezaSinLaSeleccionAnterior()
        Using E As New Empresa
            E.Cuenta(5)
            E.Plantilla("Facturas", True)
            E.Abrir()
            E.Dialogos.Al(Of Fr_SeleccionClientes)(
                Sub(F)
                    F.ClDfecha.Text = "01/11/26"
                    F.ClHFecha.Text = "30/11/26"
                    F.BuscarDatos()
                    F.BotMarcar.PerformClick()
                    F.Aceptar.PerformClick()
                End Sub)
            E.Enviar("Facturas", "(Sin Perfil)")
            ' -1 stays only if the action never ran, so a dialog that was not shown fails the
            ' assert.
            Dim Filas As Integer = -1
            E.Dialogos.Al(Of Fr_SeleccionClientes)(
                Sub(F)
                    ' Counts rows with a code; the expected 0 shows the second dialog opens
                    ' without the first run's rows.
                    Filas = F.ListaClientes.Items.Cast(Of ListViewItem)().Count(Function(I) I.Text <> "")
                    F.Aceptar.PerformClick()
                End Sub)
            E.Enviar("Facturas", "(Sin Perfil)")
            Assert.Equal(0, Filas)
            ' With nothing selected the run ends on "No existen correos", and the server holds
            ' only the first send's two messages, for 0001 and 0002 in November.
            Assert.StartsWith("No existen correos", E.Dialogos.Mensajes.Last())
            Assert.Equal(2, E.Correos().Length)
        End Using
    End Sub

    <Fact>
    Public Sub CancelarNoEnviaNada()
        Using E As New Empresa
            E.Cuenta(5)
            E.Plantilla("Facturas", True)
            E.Abrir()
            E.Dialogos.Al(Of Fr_SeleccionClientes)(Sub(F) F.Cancelar.PerformClick())
            E.Enviar("Facturas", "(Sin Perfil)")
            ' Cancel shows no message box at all and nothing reaches the server.
            Assert.Empty(E.Dialogos.Mensajes)
            Assert.Empty(E.Correos())
        End Using
    End Sub

    <Fact>
    Public Sub UnPerfilDeUnaLineaDejaFueraLasFacturasDeOtrosClientes()
        Using E As New Empresa
            E.Abrir()
            PerfilLista = "Madrid"
            ' Shown directly and not modally, so Dialogos leaves it alone and Using disposes it.
            Using F As New Fr_SeleccionClientes
                F.Show()
                F.ClDfecha.Text = "01/11/26"
                F.ClHFecha.Text = "31/12/26"
                F.BuscarDatos()
                ' Only the codes the Madrid profile keeps remain, 0001 once for each of its two
                ' invoices.
                Assert.Equal({"0001", "0003", "0001"}, F.ListaClientes.Items.Cast(Of ListViewItem)().Select(Function(I) I.Text).ToArray())
                ' Filtrar_Emails answers False for a code the profile drops.
                Assert.False(F.Filtrar_Emails("0002"))
            End Using
        End Using
    End Sub
End Class
