<Collection("Ventanas")>
Public Class EnvioTests

    ''' <summary>
    ''' Each batch reaches its own recipients alone, a last partial batch included; with no
    ''' recipients-per-email value (0) every address goes in one message. An address list that
    ''' ends in ";" gives no empty address.
    ''' </summary>
    <Theory>
    <InlineData(3, "alba@example.com, bravo@example.com, compras.bravo@example.com|duero@example.com")>
    <InlineData(0, "alba@example.com, bravo@example.com, compras.bravo@example.com, duero@example.com")>
    Public Sub UnaPlantillaSeEnviaPorTandasEnCopiaOcultaConSuImagenYSuAdjunto(ByVal DestinatariosxEmail As Integer, ByVal Tandas As String)
        Using E As New Empresa
            E.Cuenta(DestinatariosxEmail)
            E.Plantilla("Promo", False)
            Dim Clientes As String = Path.Combine(E.Carpeta, "ges1001.nsd")
            File.WriteAllText(Clientes, File.ReadAllText(Clientes).Replace("duero@example.com", "duero@example.com;"))
            Dim P As Principal = E.Abrir()
            E.Enviar("Promo", "(Sin Perfil)")
            Assert.Equal({"Proceso finalizado correctamente"}, E.Dialogos.Mensajes)
            Dim Correos As String() = E.Correos()
            Assert.Equal(Tandas.Split("|"c).OrderBy(Function(T) T), Correos.Select(Function(C) Text.RegularExpressions.Regex.Match(C, "^X-RcptTo: (.*)$", Text.RegularExpressions.RegexOptions.Multiline).Groups(1).Value).OrderBy(Function(T) T))
            For Each C As String In Correos
                Assert.Contains("Subject: Ofertas de Promo", C)
                Assert.DoesNotContain("Bcc:", C)
                Assert.DoesNotMatch("(?m)^To: *\S", C)
                Assert.Contains("""cid:imagen1""", C)
                Assert.DoesNotContain("cid:imagen2", C)
                Assert.Contains("content-ID: <imagen1>", C, StringComparison.OrdinalIgnoreCase)
                Assert.Contains("filename=tarifas.txt", C)
            Next
            Assert.Contains(Informe_Email.Cast(Of String)(), Function(L) L.StartsWith("NOE") AndAlso L.Contains("Construcciones Ciria"))
            Dim Log As String = File.ReadAllText(Path.Combine(E.Carpeta, "emmas01.nsd"))
            Assert.Equal(Correos.Length, Split(Log, "OK ENVIADO").Length - 1)
        End Using
    End Sub

    ''' <summary>
    ''' An account without a host sends nothing; of several, the one whose address the list shows,
    ''' picked or typed, sends.
    ''' </summary>
    <Fact>
    Public Sub UnaCuentaSinHostNoEnviaYLaQueMuestraLaListaSi()
        Using E As New Empresa
            E.Cuenta(0)
            Dim Fichero As String = Path.Combine(E.Carpeta, "emaildat.con")
            XML_Save(Fichero, "Mailing", "Host0", "")
            E.Plantilla("Promo", False)
            Dim P As Principal = E.Abrir()
            E.Enviar("Promo", "(Sin Perfil)")
            Assert.StartsWith("No tiene una cuenta asignada", Assert.Single(E.Dialogos.Mensajes))
            Assert.Empty(E.Correos())
            For Each Par As String() In {({"Cuenta1", "ventas@norvo.test"}), ({"Host1", "127.0.0.1"}), ({"Puerto1", E.Puerto.ToString()}), ({"EmailxMinuto1", "1000"})}
                XML_Save(Fichero, "Mailing", Par(0), Par(1))
            Next
            P.Cargar_Cuenta()
            ' Typed into the list's box (Mono's edit box of the combo), which selects no item.
            CType(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(P.ListaCuenta), TextBox).Text = "ventas@norvo.test"
            E.Enviar("Promo", "(Sin Perfil)")
            Assert.Equal("Proceso finalizado correctamente", E.Dialogos.Mensajes.Last())
            Assert.Contains("From: ""ventas@norvo.test""", Assert.Single(E.Correos()))
        End Using
    End Sub

    ''' <summary>
    ''' The codes, one per address, that a profile of the given lines keeps: lines of one kind
    ''' are alternatives, kinds must all hold, and the comparisons are between texts.
    ''' </summary>
    <Theory>
    <InlineData("ciudad {Igual} Madrid", "0001")>
    <InlineData("nombre {Que Contenga} BRAVO", "0002 0002")>
    <InlineData("saldo {Menor Que} 500", "0001 0002 0002 0004")>
    <InlineData("saldo {Menor O Igual} 350", "0001 0002 0002 0004")>
    <InlineData("saldo {Mayor Que} 1300", "0002 0002 0004")>
    <InlineData("saldo {Mayor O Igual} 350", "0002 0002")>
    <InlineData("ciudad {Distinto De} Sevilla", "0001 0004")>
    <InlineData("ciudad {Igual} Madrid|ciudad {Igual} Sevilla|codigo {Distinto De} 0002", "0001")>
    <InlineData("ciudad {Igual} Valladolid|nombre {Que Contenga} alba", "")>
    Public Sub UnPerfilFiltraLosClientes(ByVal Lineas As String, ByVal Codigos As String)
        Using E As New Empresa
            Dim P As Principal = E.Abrir()
            Dim Fichero As String = Path.Combine(E.Carpeta, "list", "Prueba.pfl")
            Dim Partes As String() = Lineas.Split("|"c)
            For I As Integer = 0 To Partes.Length - 1
                XML_Save(Fichero, "Filtro", "C" & I, Partes(I))
            Next
            PerfilLista = "Prueba"
            P.Cargar_Y_Filtrar_Emails()
            Assert.Equal(Codigos, String.Join(" ", EnviarFacturacionClientes.Select(Function(C) C.CuentaCliente)))
        End Using
    End Sub

    ''' <summary>A template whose HTML file or image is missing shows its message and sends nothing.</summary>
    <Theory>
    <InlineData("promo.htm", "No existe fichero HTML")>
    <InlineData("img/logo 1.png", "No se localiza la imagen")>
    Public Sub SinFicheroHtmlOSinImagenNoSeEnviaNada(ByVal Falta As String, ByVal Mensaje As String)
        Using E As New Empresa
            E.Cuenta(2)
            E.Plantilla("Promo", False)
            File.Delete(Path.Combine(E.Carpeta, "html", Falta))
            E.Abrir()
            E.Enviar("Promo", "(Sin Perfil)")
            Assert.StartsWith(Mensaje, Assert.Single(E.Dialogos.Mensajes))
            Assert.Empty(E.Correos())
        End Using
    End Sub
End Class
