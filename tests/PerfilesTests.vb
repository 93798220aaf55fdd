''' <summary>
''' Drives the profile dialog from a Principal window opened on an Empresa fixture: each test
''' scripts clicks on Fr_Perfiles through E.Dialogos, clicks Bot_Perfil_ADD, then checks the result.
''' One test saves a named profile and filters emails with it; the other checks that an unnamed
''' profile is refused and writes no file.
''' </summary>
<Collection("Ventanas")>
Public Class PerfilesTests

    <Fact>
    Public Sub UnPerfilCreadoConLosCamposDeClientesSeListaYSeAplica()
        Using E As New Empresa
            Dim P As Principal = E.Abrir()
            Dim Campos As String() = Nothing
            E.Dialogos.Al(Of Fr_Perfiles)(
                Sub(F)
                    ' Copied before any edits, so the later assertion checks the fields in the
                    ' order the dialog first lists them.
                    Campos = F.List_Campos.Items.Cast(Of String)().ToArray()
                    F.Cl_Perfil.Text = "Sevilla"
                    For Each Linea As String() In {({"ciudad", "Sevilla"}), ({"codigo", "0001"})}
                        F.List_Campos.Text = Linea(0)
                        F.List_Op.Text = "{Igual}"
                        F.Cl_Valor.Text = Linea(1)
                        F.Bot_Add.PerformClick()
                    Next
                    ' Index 1 picks the second condition added, codigo 0001, so only the ciudad
                    ' condition should be saved.
                    F.List_Filtro.SelectedIndex = 1
                    F.Bot_Kill.PerformClick()
                    F.Bot_Grabar.PerformClick()
                End Sub)
            P.Bot_Perfil_ADD.PerformClick()

            Assert.Equal({"codigo", "nombre", "email", "ciudad", "saldo"}, Campos)
            Assert.Contains("Sevilla", P.List_Perfil.Items.Cast(Of String)())
            ' Set before Cargar_Y_Filtrar_Emails, whose results the next assertion checks against
            ' the saved Sevilla profile.
            PerfilLista = "Sevilla"
            P.Cargar_Y_Filtrar_Emails()
            Assert.Equal({"bravo@example.com;compras.bravo@example.com", "bravo@example.com;compras.bravo@example.com"}, EnviarFacturacionClientes.Select(Function(C) C.Email).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub UnPerfilSinNombreNoSeGuarda()
        Using E As New Empresa
            Dim P As Principal = E.Abrir()
            E.Dialogos.Al(Of Fr_Perfiles)(
                Sub(F)
                    F.List_Campos.Text = "ciudad"
                    F.List_Op.Text = "{Igual}"
                    F.Cl_Valor.Text = "Sevilla"
                    F.Bot_Add.PerformClick()
                    F.Bot_Grabar.PerformClick()
                    ' Grabar is expected to be refused here, so Cancelar closes the dialog.
                    F.Bot_Cancelar.PerformClick()
                End Sub)
            P.Bot_Perfil_ADD.PerformClick()
            Assert.StartsWith("No se puede almacenar un perfil sin nombre", Assert.Single(E.Dialogos.Mensajes))
            ' Only the existing Madrid.pfl may remain, which shows that nothing was written.
            Assert.Equal({"Madrid.pfl"}, Directory.GetFiles(Path.Combine(E.Carpeta, "list"), "*.pfl").Select(Function(F) Path.GetFileName(F)).ToArray())
        End Using
    End Sub
End Class
