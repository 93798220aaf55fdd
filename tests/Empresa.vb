''' <summary>
''' A copy of the sample company of stubs/ in a folder of its own, the main window opened on it as
''' the program opens it, and an SMTP server on this machine for its sends: Debian's aiosmtpd, which
''' keeps each message in a Maildir with its envelope's recipients as X-RcptTo.
''' </summary>
Public Class Empresa
    Implements IDisposable

    Public ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "norvono-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Puerto As Integer = PuertoLibre()
    Private ReadOnly Smtp As Process
    Public ReadOnly Dialogos As New Dialogos
    Public Principal As Principal

    Public Sub New()
        Dim Muestra As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "empresa")
        ' Only the files that git tracks, so that what a start saved there stays out; cp keeps the
        ' link List -> list as a link.
        Directory.CreateDirectory(Carpeta)
        Process.Start("sh", "-c ""cd '" & Muestra & "' && git ls-files -z | xargs -0 cp -P --parents -t '" & Carpeta & "'""").WaitForExit()
        File.WriteAllText(Path.Combine(Carpeta, "empresas.txt"), "0;.;01;Empresa de Prueba" & vbLf)
        Environment.SetEnvironmentVariable("NSG_EMPRESAS", Path.Combine(Carpeta, "empresas.txt"))
        Informe_Email.Clear()
        Smtp = Process.Start("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:" & Puerto & " -c aiosmtpd.handlers.Mailbox """ & Path.Combine(Carpeta, "buzon") & """")
        Dim Limite As Date = Date.Now.AddSeconds(20)
        Do
            Try
                Using Prueba As New Net.Sockets.TcpClient("127.0.0.1", Puerto)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException When Date.Now < Limite
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Private Shared Function PuertoLibre() As Integer
        Dim Escucha As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Escucha.Start()
        PuertoLibre = CType(Escucha.LocalEndpoint, Net.IPEndPoint).Port
        Escucha.Stop()
    End Function

    ''' <summary>Writes emaildat.con with one account on the test's SMTP server.</summary>
    Public Sub Cuenta(ByVal DestinatariosxEmail As Integer)
        Dim Fichero As String = Path.Combine(Carpeta, "emaildat.con")
        For Each Par As String() In {({"Cuenta0", "envios@norvo.test"}), ({"Host0", "127.0.0.1"}), ({"Puerto0", Puerto.ToString()}),
                                     ({"EmailxMinuto0", "1000"}), ({"DestinatariosxEmail0", DestinatariosxEmail.ToString()})}
            XML_Save(Fichero, "Mailing", Par(0), Par(1))
        Next
    End Sub

    ''' <summary>
    ''' Writes list\NAME.eml: an HTML file that links a local image whose name holds a space, and one
    ''' attachment.
    ''' </summary>
    Public Sub Plantilla(ByVal Nombre As String, ByVal Facturas As Boolean)
        Directory.CreateDirectory(Path.Combine(Carpeta, "html", "img"))
        Dim Html As String = Path.Combine(Carpeta, "html", "promo.htm")
        File.WriteAllText(Html, "<html><body><p>Ofertas</p><img src=""img/logo%201.png""><img src=""http://example.com/x.png""></body></html>")
        File.WriteAllBytes(Path.Combine(Carpeta, "html", "img", "logo 1.png"), {137, 80, 78, 71})
        Dim Adjunto As String = Path.Combine(Carpeta, "tarifas.txt")
        File.WriteAllText(Adjunto, "Tarifas")
        Dim Eml As String = Path.Combine(Carpeta, "list", Nombre & ".eml")
        XML_Save(Eml, "Email", "FicheroHTML", Html)
        XML_Save(Eml, "Email", "AsuntoHTML", "Ofertas de " & Nombre)
        XML_Save(Eml, "Email", "FacturasPeriodicas", If(Facturas, "1", "0"))
        XML_Save(Eml, "Email", "fichero0", Adjunto)
    End Sub

    ''' <summary>Opens the main window on the company, as the program's start does.</summary>
    Public Function Abrir() As Principal
        Principal = New Principal
        Principal.Show()
        Application.DoEvents()
        Return Principal
    End Function

    ''' <summary>Presses Bot_Email with the given template and profile and waits for the run's end.</summary>
    Public Sub Enviar(ByVal Plantilla As String, ByVal Perfil As String)
        Principal.ListRTF.SelectedItem = Plantilla & ".eml"
        Principal.List_Perfil.Text = Perfil
        Principal.Bot_Email.PerformClick()
        Dim Limite As Date = Date.Now.AddSeconds(30)
        Do While (Principal.Timer_Email.Enabled OrElse Dialogos.Abiertos > 0) AndAlso Date.Now < Limite
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>The messages the SMTP server received, as they arrived.</summary>
    Public Function Correos() As String()
        Dim Buzon As String = Path.Combine(Carpeta, "buzon", "new")
        If Not Directory.Exists(Buzon) Then Return {}
        Return Directory.GetFiles(Buzon).Select(Function(F) File.ReadAllText(F)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Principal IsNot Nothing Then Principal.Dispose()
        Dialogos.Dispose()
        Smtp.Kill()
        Directory.Delete(Carpeta, True)
    End Sub
End Class

''' <summary>
''' Answers the dialogs the code shows while a test runs: FR_MsgBox is answered Si or Aceptar and its
''' text kept; a form given an action gets that action; any other dialog is closed.
''' </summary>
Public Class Dialogos
    Implements IDisposable

    Public ReadOnly Mensajes As New List(Of String)
    Public ReadOnly Acciones As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly Vistos As New HashSet(Of Form)
    Private WithEvents Reloj As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub Al(Of T As Form)(ByVal Accion As Action(Of T))
        Acciones(GetType(T)) = Sub(F) Accion(CType(F, T))
    End Sub

    Public ReadOnly Property Abiertos As Integer
        Get
            Return Application.OpenForms.Cast(Of Form)().Count(Function(F) F.Modal)
        End Get
    End Property

    Private Sub Reloj_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Reloj.Tick
        ' A form shown again after it closed is answered again.
        Vistos.IntersectWith(Application.OpenForms.Cast(Of Form)())
        For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not F.Modal OrElse Not Vistos.Add(F) Then Continue For
            Dim Accion As Action(Of Form) = Nothing
            If TypeOf F Is FR_MsgBox Then
                Dim Caja As FR_MsgBox = CType(F, FR_MsgBox)
                Mensajes.Add(Caja.Lbl_MsgBox.Text)
                Dim Boton As Button = If(Caja.Bot_Si.Visible, Caja.Bot_Si, Caja.Bot_Aceptar)
                Accion = Sub(X) Boton.PerformClick()
            ElseIf Not Acciones.TryGetValue(F.GetType(), Accion) Then
                Mensajes.Add(F.GetType().Name)
                Accion = Sub(X) X.Close()
            End If
            ' A dialog whose action fails is closed all the same, and the test goes on to its asserts.
            F.BeginInvoke(New Action(Sub()
                                         Try
                                             Accion(F)
                                         Catch
                                             F.Close()
                                         End Try
                                     End Sub))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Reloj.Dispose()
    End Sub
End Class
