''' <summary>
''' Checks what the main window reads at start: the company name from empresas.txt, the templates in
''' list, the profiles and the account settings. It also checks that Fr_CuentaEmail and
''' Fr_HtmlDesign save what they are given, and that the main window reads it back. Each dialog is
''' modal, so its answer is registered with Dialogos.Al before the button that shows it is pressed.
''' </summary>
<Collection("Ventanas")>
Public Class InicioTests

    <Fact>
    Public Sub LaVentanaPrincipalMuestraEmpresaPlantillasCuentasYPerfilesPorNombre()
        Using E As New Empresa
            E.Cuenta(2)
            E.Plantilla("Promo", False)
            Dim P As Principal = E.Abrir()
            ' The name comes from the empresas.txt line that Empresa writes, and templates are
            ' listed by file name with ".eml".
            Assert.Equal("Empresa de Prueba", P.LblNameEmp.Text)
            Assert.Equal({"Promo.eml"}, P.ListRTF.Items.Cast(Of String)().ToArray())
            ' The sample company holds the single profile Madrid.
            Assert.Equal({"Madrid"}, P.List_Perfil.Items.Cast(Of String)().ToArray())
            Assert.Equal("envios@norvo.test", P.ListaCuenta.Text)
            ' DestXEmail takes the recipients-per-email value that E.Cuenta(2) wrote.
            Assert.Equal(2, P.DestXEmail)
        End Using
    End Sub

    <Fact>
    Public Sub UnaCuentaAnadidaYGuardadaLaLeeLaVentanaPrincipal()
        Using E As New Empresa
            Dim P As Principal = E.Abrir()
            Dim Dialogo As Form = Nothing
            E.Dialogos.Al(Of Fr_CuentaEmail)(
                Sub(F)
                    Dialogo = F
                    ' An address left blank is no account, and leaves no gap among the saved ones.
                    For Each Correo As String In {"borrar@norvo.test", "", "ventas@norvo.test"}
                        F.Cl_Email.Text = Correo
                        F.Cl_Host.Text = "127.0.0.1"
                        F.Cl_Puerto.Text = "2525"
                        F.cl_EmailsXMin.Text = "30"
                        F.Cl_DestXEmails.Text = "5"
                        F.Bot_Add.PerformClick()
                    Next
                    F.List_Email.SelectedIndex = 0
                    F.Bot_Kill.PerformClick()
                    F.Bot_Aceptar.PerformClick()
                End Sub)
            P.Bot_Cuentas.PerformClick()
            ' A dialog left undisposed is finalized later, and on Mono that can end the process.
            Assert.True(Dialogo.IsDisposed)
            Assert.Equal({"ventas@norvo.test"}, P.ListaCuenta.Items.Cast(Of String)().ToArray())
            ' The remaining account's host, port, rate and batch size reach the main window's
            ' fields once the dialog is accepted.
            Assert.Equal("127.0.0.1", P.host)
            Assert.Equal(2525, P.Puerto)
            Assert.Equal(30, P.EmailXMin)
            Assert.Equal(5, P.DestXEmail)
            Assert.Equal("ventas@norvo.test", P.UsuarioCuenta)
        End Using
    End Sub

    <Fact>
    Public Sub UnaPlantillaSeGuardaConSuAdjuntoYSeCargaParaEditar()
        Using E As New Empresa
            Dim P As Principal = E.Abrir()
            E.Dialogos.Al(Of Fr_HtmlDesign)(
                Sub(F)
                    F.ClEtiqueta.Text = "Oferta"
                    F.Cl_FicheroHTML.Text = "/datos/oferta.htm"
                    F.Cl_asunto.Text = "Oferta de invierno"
                    ' The attachment paths are saved as given, without the files existing.
                    F.List_Archivos.Items.Add("/datos/tarifas.pdf")
                    F.Ch_FacturasPeriodicas.Checked = True
                    F.Aceptar.PerformClick()
                End Sub)
            P.BotMas.PerformClick()
            ' Saving adds a template named after ClEtiqueta, with ".eml", to the main window's
            ' list.
            Assert.Equal({"Oferta.eml"}, P.ListRTF.Items.Cast(Of String)().ToArray())

            Dim Leido As String() = Nothing
            E.Dialogos.Al(Of Fr_HtmlDesign)(
                Sub(F)
                    ' Every field and the attachments are read back from the edit dialog to
                    ' compare with what was saved.
                    Leido = {F.ClEtiqueta.Text, F.Cl_FicheroHTML.Text, F.Cl_asunto.Text, F.Ch_FacturasPeriodicas.Checked.ToString()}.Concat(F.List_Archivos.Items.Cast(Of String)()).ToArray()
                    F.Cancelar.PerformClick()
                End Sub)
            ' BotEditar opens the selected template, so one is selected first.
            P.ListRTF.SelectedIndex = 0
            P.BotEditar.PerformClick()
            Assert.Equal({"Oferta", "/datos/oferta.htm", "Oferta de invierno", "True", "/datos/tarifas.pdf"}, Leido)
        End Using
    End Sub

    <Fact>
    Public Sub UnaPlantillaSinNombreNoSeGuarda()
        Using E As New Empresa
            Dim P As Principal = E.Abrir()
            Dim Dialogo As Form = Nothing
            E.Dialogos.Al(Of Fr_HtmlDesign)(
                Sub(F)
                    Dialogo = F
                    F.Cl_FicheroHTML.Text = "/datos/oferta.htm"
                    ' Aceptar without a name shows a message box, answered by Dialogos, so
                    ' Cancelar is what closes the dialog.
                    F.Aceptar.PerformClick()
                    F.Cancelar.PerformClick()
                End Sub)
            P.BotMas.PerformClick()
            ' It owns the message box that it showed: finalized instead, it would lay itself out after its font.
            Assert.True(Dialogo.IsDisposed)
            ' Only that one message box is shown, and no .eml file is written.
            Assert.Single(E.Dialogos.Mensajes)
            Assert.Empty(Directory.GetFiles(Path.Combine(E.Carpeta, "list"), "*.eml"))
        End Using
    End Sub
End Class
