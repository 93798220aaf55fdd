<Collection("Ventanas")>
Public Class EnvioTests

    <Fact>
    Public Sub UnaPlantillaSeEnviaPorTandasEnCopiaOcultaConSuImagenYSuAdjunto()
        Using E As New Empresa
            E.Cuenta(2)
            E.Plantilla("Promo", False)
            Dim P As PrinCipal = E.Abrir()
            E.Enviar("Promo", "(Sin Perfil)")
            Assert.Equal({"Proceso finalizado correctamente"}, E.Dialogos.Mensajes)
            Dim Correos As String() = E.Correos()
            Assert.Equal(2, Correos.Length)
            For Each Tanda As String() In {({"alba@example.com", "bravo@example.com"}), ({"compras.bravo@example.com", "duero@example.com"})}
                Assert.Contains(Correos, Function(C) Tanda.All(Function(A) Text.RegularExpressions.Regex.IsMatch(C, "^X-RcptTo: .*\b" & A, Text.RegularExpressions.RegexOptions.Multiline)))
            Next
            For Each C As String In Correos
                Assert.Contains("Subject: Ofertas de Promo", C)
                Assert.DoesNotContain("Bcc:", C)
                Assert.Contains("""cid:imagen1""", C)
                Assert.DoesNotContain("cid:imagen2", C)
                Assert.Contains("content-ID: <imagen1>", C, StringComparison.OrdinalIgnoreCase)
                Assert.Contains("filename=tarifas.txt", C)
            Next
            Assert.Contains(Informe_Email.Cast(Of String)(), Function(L) L.StartsWith("NOE") AndAlso L.Contains("Construcciones Ciria"))
            Dim Log As String = File.ReadAllText(Path.Combine(E.Carpeta, "emmas01.nsd"))
            Assert.Equal(2, Split(Log, "OK ENVIADO").Length - 1)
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
            Dim P As PrinCipal = E.Abrir()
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
