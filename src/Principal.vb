' Sends HTML email templates in bulk from a Windows form. Recipients come either from client
' records chosen by a saved filter profile or, for templates marked as periodic invoices, from a
' client list, with each client's PDF attached. On load the form lists the .eml templates, the
' .pfl profiles and the SMTP accounts stored in emaildat.con. The send button copies the
' selections into fields, then starts EnviarEmail on a background thread, which builds the
' recipients, sends batched messages paced per minute and raises FinalizadoEmail. A timer on the
' UI thread sees the flag set by that event, stops the thread and stores the ProcesoSave lines
' through S_Grabar_ProcesoEmail.
Option Explicit On
Option Infer Off
Imports System.Net
Imports System.IO
Imports System.Net.Mail
Imports System.Threading
Imports System.Text
Imports NSNFileControL
Imports System.Security.Cryptography.X509Certificates

Public Class Principal

    ''' <summary>
    ''' Reference and row counter written by S_Grabar_ProcesoEmail into each saved log record.
    ''' </summary>
    Private ReferenciaEmailToSave As String = ""
    Private ContadorEmailToSave As Double = 0

    Private CorreoCuentaPropia As String = "" 'Cargo el Correo de la cuenta seleccionada
    Private IndexCuentaPropia As Long = 0 'Proceso de cargar el index de la cuenta
    ''' <summary>
    ''' Template selection captured by Cargar_Variables_AntesHilo: the count is 0 when no template
    ''' is selected, and the string is the list entry with its ".eml" extension.
    ''' </summary>
    Private ListaPlantillaEmailCount As Long = 0
    Private ListaPlantillaEmailString As String = ""
    Private OkEnviarEmail As Boolean = False ' Validador de Envio de Email

    ''' <summary>
    ''' Chooses the send mode for a run: False sends one template to the profile's filtered
    ''' recipients, True sends per-client invoice messages. Set only in Bot_Email_Click before the
    ''' thread starts.
    ''' </summary>
    Private OkEmaildeFacturacion As Boolean = False
    Private HiloEmail As Thread

    Public UsuarioCuenta As String = ""
    Public CorreoCuenta As String = "" 'Correo o cuenta seleccionada
    Public passCuenta As String = ""
    Public Puerto As Integer = 587
    Public ActivSSL As Boolean = False
    Public host As String = ""
    ''' <summary>
    ''' Placeholder until an account is loaded; Cargar_Cuenta and Cargar_CuentaSeleccionada
    ''' overwrite it with the account's value.
    ''' </summary>
    Public EmailXMin As Integer = 9999999
    Public DestXEmail As Integer = 1
    'Declaracion de variables de envio de EMAIL
    Private LBL_FicheroHTML As String = ""
    Private LBL_Asunto As String = ""
    ''' <summary>
    ''' Local image paths found in the current template HTML, 1-based, in the order they appear;
    ''' FicheroHTML refills it for every message.
    ''' </summary>
    Private LinImg As New Collection
    ''' <summary>
    ''' Account table of 101 rows by 8 columns: address, password, host, port, SSL flag, user,
    ''' emails per minute, recipients per email. Rows are filled from 0 upward.
    ''' </summary>
    Private Cuentas(100, 7) As String
    ''' <summary>
    ''' Recipient addresses for the current run, a 1-based Collection indexed by the batch counters
    ''' in EnviarEmail.
    ''' </summary>
    Private CuentasToCorreo As New Collection
    ''' <summary>
    ''' Attachment file paths read from the template by CargaFicheroStd, added to every message in
    ''' template mode.
    ''' </summary>
    Private Ficheros_Adj As New Collection

    ''' <summary>
    ''' Raised by the worker thread on every exit path of EnviarEmail, so the handler runs on that
    ''' thread and only sets a flag.
    ''' </summary>
    Public Event FinalizadoEmail()

    ''' <summary>
    ''' Log lines of the last run, one per message attempted plus an "OK ENVIADO" line for each
    ''' sent; S_Grabar_ProcesoEmail writes one record per line.
    ''' </summary>
    Public ProcesoSave As New ArrayList

    Public Sub Configuracion_General()

        Dim _n As New nsgutil.Util

        ' Runs first; the loads that follow build their paths from Direc and Comun.
        _n.LocalizaEMpresa(0, Direc, DirExe, Comun, LblNameEmp.Text)
        ' Lets EnviarEmail write labels and window state directly from the worker thread without
        ' cross-thread exceptions.
        Control.CheckForIllegalCrossThreadCalls = False
        Carga_Datos()
        Cargar_Cuenta()
        Cargar_Perfiles()
        List_Perfil.Text = "(Sin Perfil)"
        HiloEmail = New Thread(AddressOf EnviarEmail)

    End Sub
    Public Sub Carga_Datos()
        ' Clears the template name shared with the designer form so a list reload starts with
        ' nothing selected for editing.
        FicheroRTFToModif = ""
        ListRTF.Items.Clear()
        ' Substring at the InStrRev position keeps only the file name. InStrRev is 1-based, which
        ' equals the 0-based index just after the last path separator.
        For Each fic As String In My.Computer.FileSystem.GetFiles(Direc & "\list\", FileIO.SearchOption.SearchAllSubDirectories, "*.eml")
            ListRTF.Items.Add(fic.Substring(InStrRev(fic, IO.Path.DirectorySeparatorChar)))
        Next


    End Sub
    Public Sub Cargar_Cuenta()

        ' Reads Cuenta0, Cuenta1 and so on until the first blank address, so accounts must be
        ' numbered without gaps; at most 101 are read.
        Dim J As Integer = 0
        Dim XCuenta As String = ""
        ListaCuenta.Items.Clear()
        ' ReDim clears rows left from an earlier load, so a removed account does not stay in the
        ' table.
        ReDim Cuentas(100, 7)
        For J = 0 To 100
            XCuenta = XML_Read(Direc & "\emaildat.con", "Mailing", "Cuenta" & Trim(J))

            If Trim(XCuenta) < " " Then
                Exit For
            End If
            Cuentas(J, 0) = XML_Read(Direc & "\emaildat.con", "Mailing", "Cuenta" & Trim(J))
            Cuentas(J, 1) = XML_Read(Direc & "\emaildat.con", "Mailing", "Pass" & Trim(J))
            Cuentas(J, 2) = XML_Read(Direc & "\emaildat.con", "Mailing", "Host" & Trim(J))
            Cuentas(J, 3) = XML_Read(Direc & "\emaildat.con", "Mailing", "Puerto" & Trim(J))
            Cuentas(J, 4) = XML_Read(Direc & "\emaildat.con", "Mailing", "SSL" & Trim(J))
            Cuentas(J, 5) = XML_Read(Direc & "\emaildat.con", "Mailing", "Usuario" & Trim(J))
            Cuentas(J, 6) = XML_Read(Direc & "\emaildat.con", "Mailing", "EmailxMinuto" & Trim(J))
            Cuentas(J, 7) = XML_Read(Direc & "\emaildat.con", "Mailing", "DestinatariosxEmail" & Trim(J))
            ListaCuenta.Items.Add(Cuentas(J, 0))
        Next
        ' Slot 0 is the default account; the list is shown only when there is more than one to
        ' choose from.
        ListaCuenta.Text = Trim(Cuentas(0, 0))
        If ListaCuenta.Items.Count > 1 Then
            ListaCuenta.Visible = True
        Else
            ListaCuenta.Visible = False
        End If
        CorreoCuenta = Cuentas(0, 0)
        passCuenta = Cuentas(0, 1)
        host = Cuentas(0, 2)
        ' Val gives 0 for an empty or non-numeric port, and EnviarEmail then refuses to send.
        Puerto = Val(Cuentas(0, 3))
        ' Any positive numeric SSL value turns SSL on; "0", blank or text leave it off.
        If Val(Cuentas(0, 4)) > 0 Then
            ActivSSL = True
        Else
            ActivSSL = False
        End If
        UsuarioCuenta = Cuentas(0, 5)
        ' When no separate login user is stored, the sender address is used as the SMTP user name.
        If Trim(UsuarioCuenta) < " " Then
            UsuarioCuenta = CorreoCuenta
        End If
        ' Empty values give 0 here; EnviarEmail raises emails per minute and recipients per email
        ' to 1 before pacing.
        EmailXMin = Val(Cuentas(0, 6))
        DestXEmail = Val(Cuentas(0, 7))


    End Sub

    Private Sub MoverForm()

        ' Releases the mouse capture and hands the drag to Windows as a system command, so the
        ' borderless form moves with the mouse.
        ReleaseCapture()
        Call SendMessage(Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)

    End Sub
    Public Sub EnviarEmail()
        Dim SALIR As Boolean = False
        Dim Contador_Mails As Long = 0
        Dim Contador_Inicio As Long = 0
        Dim Contador_Fin As Long = 0
        Dim Dormir As Long = 0
        Dim Porcentaje As Long = 0
        Dim Contador_Finally As Long = 0
        Dim Linea As String = ""

        ' Both lists are per run: the report and the save log hold only this run's entries.
        ProcesoSave.Clear()
        Informe_Email.Clear()
        Cargar_CuentaSeleccionada()
        ' An account without a host or a port cannot send, so it counts as no account.
        If Trim(CorreoCuenta) < " " Or Trim(host) < " " Or Puerto <= 0 Then
            MsgError(1, "")
            RaiseEvent FinalizadoEmail()
            Exit Sub
        End If
        ' Template mode filters clients through the selected profile. Invoice mode forces one
        ' recipient per message and takes the addresses from the client list already in
        ' EnviarFacturacionClientes.
        If Me.OkEmaildeFacturacion = False Then
            Cargar_Y_Filtrar_Emails()
        Else
            If Me.OkEmaildeFacturacion = True Then
                DestXEmail = 1
                _Cargar_Email_Clientes()
            End If

        End If
        If CuentasToCorreo.Count <= 0 Then
            MsgError(2, "")
            RaiseEvent FinalizadoEmail()
            Exit Sub
        End If
        ' Number of messages to send, a partial batch counting as one, e.g. 21 recipients at 10 per
        ' message give 3. With no recipients-per-email value (0, no limit) it is one message.
        If DestXEmail > 0 Then Porcentaje = Math.Ceiling(CuentasToCorreo.Count / DestXEmail)
        ' Porcentaje is the number of loop passes; it stays 0 when DestXEmail is 0, so it is
        ' raised to 1.
        If Porcentaje <= 0 Then Porcentaje = 1
        ' Val of a blank value gives 0, and 0 messages per minute would make the pacing and the
        ' time estimate meaningless, so at least 1 is used.
        If EmailXMin <= 0 Then
            EmailXMin = 1
            'Servidor no tiene velocidad Para controlar los envios
        End If
        ' EmailXMin is at least 1 here, so this branch runs only when DestXEmail is 0: the single
        ' message then takes every recipient from 1 to Count.
        If DestXEmail <= 0 Or EmailXMin <= 0 Then
            DestXEmail = 1
            Contador_Inicio = 1
            Contador_Fin = CuentasToCorreo.Count
        Else
            Contador_Inicio = 1
            Contador_Fin = DestXEmail
            ' With one message, the range is clamped to the real count, e.g. 5 recipients at 10
            ' per message send recipients 1 to 5 rather than 1 to 10.
            If Porcentaje = 1 Then
                Contador_Fin = CuentasToCorreo.Count
            End If
        End If
        ' The estimate truncates, e.g. 25 messages at 10 per minute show 2 minutes, and fewer
        ' messages than the per-minute rate show 0.
        Lbl_CantEnvios.Text = "Destinatarios: " & Format(CuentasToCorreo.Count, "#,###") & vbNewLine & "Envios por Minuto: " & Format(EmailXMin, "#,###") & vbNewLine & "Destinatarios por Email: " & Format(DestXEmail, "#,###") & vbNewLine & "Hora Inicio: " & Date.Now.Hour.ToString & ":" & Date.Now.Minute.ToString & vbNewLine & "Tiempo estimado: " & Trim(Int(Porcentaje / EmailXMin)) & " Minutos"
        If Me.OkEmaildeFacturacion = True Then
            ' Invoice mode sends one message per client entry, replacing the recipient-based
            ' count.
            Porcentaje = EnviarFacturacionClientes.Count
        End If
        For Contador_Mails = 1 To Porcentaje
            Dim _MSG As New MailMessage
            Dim WithAttachment() As String
            ReDim WithAttachment(0)

            If Me.OkEmaildeFacturacion = False Then
                ' Copies the current batch range into Bcc, so recipients in the same message do
                ' not see each other; each address is also logged with its message number.
                For IxCorreo As Long = Contador_Inicio To Contador_Fin
                    Try

                        _MSG.Bcc.Add(CuentasToCorreo.Item(IxCorreo).ToString())
                        If Err.Erl Then
                            CuentasToCorreo.Item(IxCorreo).ToString()
                        End If
                        Informe_Email.Add("BLE" & Contador_Mails.ToString("000000") & "Bloque Emails " & CuentasToCorreo.Item(IxCorreo).ToString & vbTab & Date.Now.Date.ToString & "  " & Date.Now.TimeOfDay.ToString)
                    Catch ex As Exception
                        MsgError(7, CuentasToCorreo.Item(IxCorreo).ToString)
                        RaiseEvent FinalizadoEmail()
                        Exit Sub
                    End Try
                Next
            End If
            ' Both modes read this list by message number. In template mode
            ' Cargar_Y_Filtrar_Emails fills it with one entry per address. The Email field may
            ' hold several addresses separated by ";". Only in invoice mode are the parts
            ' containing "@" added as To; a template batch goes as Bcc alone.
            WithAttachment = Split(EnviarFacturacionClientes.Item(Contador_Mails - 1).Email, ";")
            For i As Integer = 0 To WithAttachment.Count - 1

                If Me.OkEmaildeFacturacion = True AndAlso InStr(WithAttachment(i).ToString, "@") Then
                    Try
                        _MSG.To.Add(WithAttachment(i))
                        If Err.Erl Then
                            Informe_Email.Add("BLE" & Contador_Mails.ToString("000000") & "Bloque Emails " & WithAttachment(i) & vbTab & Date.Now.Date.ToString & "  " & Date.Now.TimeOfDay.ToString)
                        End If
                    Catch ex As Exception
                        MsgError(7, WithAttachment(i))
                        RaiseEvent FinalizadoEmail()
                        Exit Sub
                    End Try

                End If
            Next

            ' The template is reread for every message: 1 means no template was selected, 2 means
            ' its HTML file is missing, and either ends the run before this message is sent.
            Select Case CargaFicheroStd()
                Case 1
                    MsgError(3, "")
                    RaiseEvent FinalizadoEmail()
                    Exit Sub

                Case 2
                    MsgError(4, "")
                    RaiseEvent FinalizadoEmail()
                    Exit Sub
            End Select

            ' The sender address doubles as display name, encoded as UTF-8.
            _MSG.From = New MailAddress(CorreoCuenta, CorreoCuenta, System.Text.Encoding.UTF8)
            _MSG.Subject = LBL_Asunto
            ' .NET reads an unset body as "", Mono as Nothing, and then sends the HTML view alone,
            ' without its linked images; an empty body gives both the same message.
            _MSG.Body = ""
            ' FicheroHTML must run before the image loop below, because it refills LinImg from
            ' this HTML and rewrites the img sources to the cid names that the loop assigns.
            Dim Vista_html As AlternateView = AlternateView.CreateAlternateViewFromString(FicheroHTML(Contador_Mails - 1), Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
            ' Folder of the HTML file, including the trailing separator. Image names in LinImg are
            ' relative to it and are turned from URL form into Windows paths ("/" becomes "\",
            ' "%20" becomes a space).
            Dim myDir As String = Mid(LBL_FicheroHTML, 1, InStrRev(LBL_FicheroHTML, IO.Path.DirectorySeparatorChar))
            Dim otroDir As String = ""
            For idir As Integer = 1 To LinImg.Count
                otroDir = myDir & LinImg.Item(idir).ToString
                otroDir = Replace(otroDir, "/", "\")
                otroDir = Replace(otroDir, "%20", " ")
                ' A referenced image that is not on disk ends the run, so no message goes out with
                ' a broken image.
                If Dir(otroDir, FileAttribute.Archive) = "" Then
                    MsgError(5, "")
                    RaiseEvent FinalizadoEmail()
                    Exit Sub
                End If
                ' Images are attached in LinImg order with ContentId imagen1, imagen2 and so on,
                ' starting at 1. The HTML can then refer to them as cid:imagenN. Every image is
                ' declared as JPEG whatever its file type.
                Dim Imagen As New LinkedResource(otroDir, Net.Mime.MediaTypeNames.Image.Jpeg) With {.ContentId = "imagen" & Trim(idir)}
                Vista_html.LinkedResources.Add(Imagen)
            Next
            _MSG.AlternateViews.Add(Vista_html)
            ' Template attachments go only with template messages; an invoice message carries just
            ' its client's PDF, and is sent without it when the PDF file does not exist.
            If Me.OkEmaildeFacturacion = False Then
                For idir As Integer = 1 To Ficheros_Adj.Count
                    Dim _At1 As New Net.Mail.Attachment(Ficheros_Adj.Item(idir))
                    _MSG.Attachments.Add(_At1)
                Next

            End If
            If Me.OkEmaildeFacturacion = True Then
                If Dir(EnviarFacturacionClientes.Item(Contador_Mails - 1).FicheroPdf) <> "" Then
                    Dim _At1 As New Net.Mail.Attachment(EnviarFacturacionClientes.Item(Contador_Mails - 1).FicheroPdf)
                    _MSG.Attachments.Add(_At1)
                End If
            End If


            ' A new client is built for every message from the account fields loaded at the start
            ' of the run.
            Dim _STMP As New SmtpClient()
            _STMP.UseDefaultCredentials = False
            _STMP.Credentials = New NetworkCredential(Me.UsuarioCuenta, Me.passCuenta)
            _STMP.Host = Me.host
            _STMP.Port = Me.Puerto
            _STMP.EnableSsl = Me.ActivSSL
            Dim m As String = ""
            For c As Integer = 0 To WithAttachment.Count - 1
                m = m & WithAttachment(c).ToString & ";"
            Next
            Dim Cadena As String
            ' Log line: client name, the split addresses joined with a trailing ";", and the raw
            ' Email field, separated by ">>>".
            Cadena = EnviarFacturacionClientes.Item(Contador_Mails - 1).NombreCliente & ">>>" & m & ">>>" & EnviarFacturacionClientes.Item(Contador_Mails - 1).Email
            Debug.Print(Cadena)
            Linea = Cadena & vbNewLine
            ProcesoSave.Add(Linea)
            Try

                ' Sets the process-wide validation callback; it accepts a server certificate only
                ' when the default checks found no SSL policy error.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf AcceptAllCertifications
                ' A message that the server refuses, or that has no recipient, fails alone. SALIR
                ' is reset on each success, so the closing message reflects only the last message
                ' sent.
                _STMP.Send(_MSG)
                SALIR = False
                ProcesoSave.Add("OK ENVIADO " & Linea)
            Catch ex As SmtpException
                SALIR = True
            Catch ex As InvalidOperationException
                SALIR = True
            End Try
            ' Releases the message's attachment and image files and the connection.
            _MSG.Dispose()
            _STMP.Dispose()


            Lbl_Proceso.Text = "Enviando " & Format(Contador_Mails, "#,###") & " Emails" & vbNewLine & "A " & Format(Contador_Fin, "#,###") & " Destinatarios"
            ' Moves to the next batch, e.g. 21 recipients at 10 per message give ranges 1-10,
            ' 11-20 and 21-21, the last one clamped to the count.
            Contador_Finally = Contador_Fin
            Contador_Inicio = Contador_Finally + 1
            Contador_Fin = Contador_Finally + DestXEmail
            If Contador_Fin > CuentasToCorreo.Count Then
                Contador_Fin = CuentasToCorreo.Count
            End If
            ' Also stops the loop once every recipient has been covered, even if passes remain.
            If Contador_Inicio > CuentasToCorreo.Count Then
                Exit For
            End If
            ' Sleeps one minute after every EmailXMin messages, e.g. at 10 per minute after the
            ' 10th and 20th. The check comes after the exit test, so there is no pause after the
            ' last message.
            If EmailXMin > 0 Then
                Dormir = Dormir + 1
                If Dormir >= EmailXMin Then
                    Dormir = 0
                    Thread.Sleep(60000)
                End If
            End If

        Next
        ' MsgError gets 100 when the last message sent succeeded and 101 when it failed; the form
        ' is restored only in the first case.
        If SALIR = False Then
            Me.WindowState = FormWindowState.Normal
            Me.Visible = True
            MsgError(100, "")
            RaiseEvent FinalizadoEmail()
        Else
            MsgError(101, "")
            RaiseEvent FinalizadoEmail()
        End If
    End Sub
    Public Shared Function AcceptAllCertifications(ByVal sender As Object, ByVal certification As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As Net.Security.SslPolicyErrors) As Boolean
        ' Returns True only when the default validation reported no errors, so certificates that
        ' fail the standard checks are still rejected.
        Return sslPolicyErrors = Net.Security.SslPolicyErrors.None
    End Function

    ''' <summary>
    ''' Loads the selected template into LBL_FicheroHTML, LBL_Asunto and Ficheros_Adj and returns 0,
    ''' or returns 1 with no template and 2 when its HTML file is missing.
    ''' </summary>
    Public Function CargaFicheroStd() As Integer

        Dim Dir_eml As String = ""

        FicheroRTFToModif = ""
        If ListaPlantillaEmailCount > 0 Then
            FicheroRTFToModif = ListaPlantillaEmailString

            ' The extension is removed whatever its case, and the name keeps its own case, which a
            ' case-sensitive file system needs.
            FicheroRTFToModif = Replace(FicheroRTFToModif, ".eml", "", Compare:=CompareMethod.Text)
        End If
        If Trim(FicheroRTFToModif) < " " Then
            Return 1
        End If
        Informe_Email.Add("AAB" & "000000" & " Lista enviada: " & FicheroRTFToModif)
        ' Templates are looked up directly in the list folder by name.
        Dir_eml = Direc & "\list\" & FicheroRTFToModif & ".eml"

        LBL_FicheroHTML = XML_Read(Dir_eml, "Email", "FicheroHTML")
        If Dir(LBL_FicheroHTML, FileAttribute.Archive) = "" Then
            Return 2
        End If

        LBL_Asunto = XML_Read(Dir_eml, "Email", "AsuntoHTML")
        ' Validar si existen ficheros anexados
        Dim XFicheros_Adj As String = ""
        Dim LIN As Integer = 0
        Ficheros_Adj.Clear()
        ' Attachment keys fichero0, fichero1 and so on are read until the first blank one, at most
        ' 101; Ficheros_Adj is cleared first so files do not pile up across messages.
        For LIN = 0 To 100
            XFicheros_Adj = XML_Read(Dir_eml, "Email", "fichero" & Trim(LIN))
            If XFicheros_Adj > " " Then
                Ficheros_Adj.Add(XML_Read(Dir_eml, "Email", "fichero" & Trim(LIN)))
            Else
                Exit For
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Reads the template's HTML file, fills LinImg afresh with the local images that it names, in
    ''' order, and returns the HTML with each of them pointing at cid:imagen1, cid:imagen2 and so on.
    ''' </summary>
    Public Function FicheroHTML(ByVal Indice As Long) As String
        ' Cleared on each call, so the image numbers always start at 1 for the HTML returned.
        LinImg.Clear()
        Return Regex.Replace(File.ReadAllText(LBL_FicheroHTML), "(<img\b[^>]*?\bsrc\s*=\s*[""']?)([^""'\s>]+)",
            Function(M As Match) As String
                ' Web, cid and data sources are left as they are; only local files become linked
                ' images.
                If Regex.IsMatch(M.Groups(2).Value, "^(https?|cid|data):", RegexOptions.IgnoreCase) Then Return M.Value
                LinImg.Add(M.Groups(2).Value)
                ' Count just after Add is this image's 1-based position, the same number
                ' EnviarEmail uses for its ContentId. For example, the first local src
                ' "img/logo.png" becomes "cid:imagen1".
                Return M.Groups(1).Value & "cid:imagen" & LinImg.Count
            End Function, RegexOptions.IgnoreCase)
    End Function
    Public Sub Cargar_Perfiles()
        Dim FPE As String = ""
        List_Perfil.Items.Clear()
        ' Profiles from the list folder and its subfolders are shown by file name alone, without
        ' the ".pfl" extension.
        For Each Perfil As String In My.Computer.FileSystem.GetFiles(Direc & "\list\", FileIO.SearchOption.SearchAllSubDirectories, "*.pfl")
            FPE = Perfil.Substring(InStrRev(Perfil, IO.Path.DirectorySeparatorChar))
            FPE = Replace(FPE, ".pfl", "")
            List_Perfil.Items.Add(FPE)
        Next

    End Sub
    ''' <summary>
    ''' Builds the template-mode recipients: reads the profile's filters, walks every client record
    ''' and adds each address of the clients that pass. EnviarFacturacionClientes gets one entry per
    ''' address.
    ''' </summary>
    Public Sub Cargar_Y_Filtrar_Emails()
        Dim CAMPO As New Collection
        Dim VALOR As New Collection
        Dim CONDICION As New Collection
        Dim XCAMPO As String = ""
        Dim Posicion1, Posicion2 As Integer
        Dim Fich_Perfil As String
        Dim condicional As Boolean = False
        Dim Cuenta_OK As Long = 0
        Dim Cuenta_KO As Long = 0
        Dim CLientes_Web As Integer = 0
        Dim EXISTE_Filtro As Boolean = False
        Dim J As Integer = 0

        CuentasToCorreo.Clear()
        EnviarFacturacionClientes.Clear()

        FicheroPerfiles = Trim(PerfilLista)
        ' With no profile selected both lists stay empty, and EnviarEmail then ends the run for
        ' lack of recipients.
        If Trim(FicheroPerfiles) < " " Then
            Exit Sub
        End If
        Fich_Perfil = Direc & "\List\" & FicheroPerfiles & ".pfl"
        Dim _Fich As New NSNFileControL.NSFile
        Dim _IL As String = ""
        Informe_Email.Add("AAB" & "000001" & " Perfil Nombre: " & FicheroPerfiles)
        ' Filter lines read as "field {condition} value". For "provincia {Igual} Madrid", "{" is
        ' at 1-based position 11, giving field "provincia", condition "igual" and value "Madrid".
        For I As Integer = 0 To 100
            _IL = XML_Read(Fich_Perfil, "Filtro", "C" & Trim(I))
            If Trim(_IL) > " " Then
                XCAMPO = Trim(Mid(_IL, 1, InStr(_IL, "{") - 1))
                CAMPO.Add(XCAMPO)
                Posicion1 = InStr(_IL, "{")
                Posicion2 = InStr(_IL, "}") - 1
                XCAMPO = LCase(_IL.Substring(Posicion1, Posicion2 - Posicion1))
                CONDICION.Add(XCAMPO)
                ' Starts one character after "}", assuming a single space there; the value is
                ' trimmed later when compared.
                Posicion1 = InStr(_IL, "}") + 1
                XCAMPO = _IL.Substring(Posicion1)
                VALOR.Add(XCAMPO)
                Informe_Email.Add("AFI" & "000" & I.ToString("000") & " Perfil Filtro: " & _IL)
            Else
                Exit For
            End If
        Next
        _Fich.CloseDB()
        _Fich.OpenFile(Direc & "\ges10" & Comun & ".nsd", Direc)
        _Fich.Filter("")
        _Fich.MoveFirst()
        ' Filters are checked by condition type in a fixed order. Within one type, a record passes
        ' if any filter of that type matches, or if there are none. Every type must pass for the
        ' record to be kept.
        While _Fich.EOF = False
            condicional = True
            For N_Filtro As Integer = 1 To CAMPO.Count
                XCAMPO = CONDICION.Item(N_Filtro).ToString
                If XCAMPO = "igual" Then
                    XCAMPO = _Fich.Fields(CAMPO(N_Filtro).ToString)
                    If Trim(_Fich.Fields(CAMPO(N_Filtro).ToString).ToString) = Trim(VALOR.Item(N_Filtro).ToString) Then
                        condicional = True
                        Exit For
                    Else
                        condicional = False

                    End If
                End If

            Next
            If condicional = True Then
                For N_Filtro As Integer = 1 To CAMPO.Count
                    XCAMPO = CONDICION.Item(N_Filtro).ToString
                    If XCAMPO = "que contenga" Then
                        ' Only "que contenga" is compared in lower case on both sides.
                        If InStr(LCase(_Fich.Fields(CAMPO(N_Filtro).ToString)), LCase(VALOR.Item(N_Filtro).ToString)) > 0 Then
                            condicional = True
                            Exit For
                        Else
                            condicional = False
                        End If
                    End If
                Next
            End If
            If condicional = True Then
                For N_Filtro As Integer = 1 To CAMPO.Count
                    XCAMPO = CONDICION.Item(N_Filtro).ToString
                    If XCAMPO = "menor que" Then
                        ' Ordering conditions compare trimmed text, not numbers, so a value of
                        ' "10" is "menor que" "9".
                        If Trim(_Fich.Fields(CAMPO(N_Filtro).ToString)) < Trim(VALOR.Item(N_Filtro).ToString) Then
                            condicional = True
                            Exit For
                        Else
                            condicional = False
                        End If
                    End If
                Next

            End If
            If condicional = True Then
                For N_Filtro As Integer = 1 To CAMPO.Count
                    XCAMPO = CONDICION.Item(N_Filtro).ToString
                    If XCAMPO = "menor o igual" Then
                        If Trim(_Fich.Fields(CAMPO(N_Filtro).ToString)) <= Trim(VALOR.Item(N_Filtro).ToString) Then
                            condicional = True
                            Exit For
                        Else
                            condicional = False
                        End If
                    End If
                Next

            End If
            If condicional = True Then
                For N_Filtro As Integer = 1 To CAMPO.Count
                    XCAMPO = CONDICION.Item(N_Filtro).ToString
                    If XCAMPO = "mayor que" Then
                        If Trim(_Fich.Fields(CAMPO(N_Filtro).ToString)) > Trim(VALOR.Item(N_Filtro).ToString) Then
                            condicional = True
                            Exit For
                        Else
                            condicional = False
                        End If
                    End If
                Next

            End If
            If condicional = True Then
                For N_Filtro As Integer = 1 To CAMPO.Count
                    XCAMPO = CONDICION.Item(N_Filtro).ToString
                    If XCAMPO = "mayor o igual" Then
                        If Trim(_Fich.Fields(CAMPO(N_Filtro).ToString)) >= Trim(VALOR.Item(N_Filtro).ToString) Then
                            condicional = True
                            Exit For
                        Else
                            condicional = False
                        End If
                    End If
                Next

            End If
            If condicional = True Then
                For N_Filtro As Integer = 1 To CAMPO.Count
                    XCAMPO = CONDICION.Item(N_Filtro).ToString
                    If XCAMPO = "distinto de" Then
                        If Trim(_Fich.Fields(CAMPO(N_Filtro).ToString)) <> Trim(VALOR.Item(N_Filtro).ToString) Then
                            condicional = True
                            Exit For
                        Else
                            condicional = False
                        End If
                    End If
                Next

            End If
            If condicional = True Then
                ' Records that pass but have no "@" in their email field are counted and logged as
                ' having no address, and are not added.
                If InStr(_Fich.Fields("email"), "@") = 0 Then
                    condicional = False
                    CLientes_Web = CLientes_Web + 1
                    Informe_Email.Add("NOE" & CLientes_Web.ToString("000000") & " SIN EMAIL: " & vbTab & _Fich.KField(1, 0) & vbTab & _Fich.KField(2, 0) & vbTab & Trim(_Fich.Fields("nombre")))
                End If
            End If
            If condicional = True Then
                Dim Cadinast() As String
                ReDim Cadinast(0)

                ' A client with several addresses adds each one to CuentasToCorreo, plus one
                ' Elementos per address. That keeps both lists the same length, which the sending
                ' loop relies on when it indexes them by message. An empty part, as after a final
                ' ";", is no address and is skipped.
                Cadinast = Split(Trim(_Fich.Fields("email")), ";")
                ' A trimmed email field can still hold several addresses; a blank part is skipped.
                For J = 0 To Cadinast.Count - 1
                    If Trim(Cadinast(J)) = "" Then Continue For
                    CuentasToCorreo.Add(Trim(Cadinast(J).ToString))
                    Cuenta_OK = Cuenta_OK + 1
                    ' EnviarFacturacionClientes
                    Dim El As New Elementos
                    With El
                        .CuentaCliente = Trim(_Fich.Fields("codigo").ToString)
                        .NombreCliente = Trim(_Fich.Fields("nombre").ToString)
                        ' Each entry keeps the whole email field, not just the one address, so
                        ' EnviarEmail's log shows all of the client's addresses.
                        .Email = Trim(_Fich.Fields("email"))
                    End With
                    EnviarFacturacionClientes.Add(El)

                    Informe_Email.Add("OKE" & Cuenta_OK.ToString("000000") & " EMAIL OK: " & vbTab & _Fich.KField(1, 0) & vbTab & _Fich.KField(2, 0) & vbTab & Trim(Cadinast(J).ToString))
                Next
            End If
            _Fich.MoveNext()
        End While
        _Fich.CloseDB()
        Informe_Email.Add("ASE" & "000000" & " Emails Enviados Correctamente: " & Format(Cuenta_OK, "#,###"))
        Informe_Email.Add("ASE" & "000001" & " Emails Fallidos : " & Format(Cuenta_KO, "#,###"))
    End Sub

    ''' <summary>
    ''' Does nothing when the account list is hidden, which means only one account is loaded; slot 0
    ''' from Cargar_Cuenta is used. Otherwise the fields come from the row whose address is the one
    ''' shown in the list, as captured in Cargar_Variables_AntesHilo, picked or typed.
    ''' </summary>
    Public Sub Cargar_CuentaSeleccionada()
        Dim IxR As Long = 0
        ' A hidden list means a single account, already loaded into the fields by Cargar_Cuenta.
        If ListaCuenta.Visible = False Then Exit Sub
        ' The loop does not stop on a match, so when two rows share an address, the later row's
        ' values are the ones used.
        For I As Integer = 0 To 100
            If Cuentas(I, 0) = CorreoCuentaPropia Then
                IxR = I
                CorreoCuenta = Cuentas(IxR, 0)
                passCuenta = Cuentas(IxR, 1)
                host = Cuentas(IxR, 2)
                Puerto = Val(Cuentas(IxR, 3))
                If Val(Cuentas(IxR, 4)) > 0 Then
                    ActivSSL = True
                Else
                    ActivSSL = False
                End If
                UsuarioCuenta = Cuentas(IxR, 5)
                If Trim(UsuarioCuenta) < " " Then
                    UsuarioCuenta = CorreoCuenta
                End If
                EmailXMin = Val(Cuentas(IxR, 6))
                DestXEmail = Val(Cuentas(IxR, 7))
                Informe_Email.Add("AAU" & "000000" & " Usuario Cuenta de Envio:" & UsuarioCuenta)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs on the sending thread; Timer_Email_Tick polls the flag on the UI thread.
    ''' </summary>
    Public Sub FinalizadoEnvio() Handles Me.FinalizadoEmail
        OkEnviarEmail = True

    End Sub

    ''' <summary>
    ''' A template counts as a periodic-invoice template when its FacturasPeriodicas value is "1".
    ''' Here the list name still carries ".eml", unlike in CargaFicheroStd.
    ''' </summary>
    Public Function TestEmailFrasClientes() As Boolean
        Dim Dir_eml As String = ""

        If Trim(ListaPlantillaEmailString) < " " Then
            Return False
        End If
        ' The path is built in the list folder itself, using the list entry with its extension.
        Dir_eml = Direc & "\list\" & ListaPlantillaEmailString

        Dim _TF As String = XML_Read(Dir_eml, "Email", "FacturasPeriodicas")
        If _TF = "1" Then
            Return True
        End If
        Return False
    End Function
    Public Sub _Cargar_Email_Clientes()

        Dim CAMPO As New Collection
        Dim VALOR As New Collection
        Dim CONDICION As New Collection
        Dim XCAMPO As String = ""
        Dim condicional As Boolean = False
        Dim Cuenta_OK As Long = 0
        Dim Cuenta_KO As Long = 0
        Dim J As Integer = 0

        CuentasToCorreo.Clear()
        ' Recipients come from EnviarFacturacionClientes as already filled, which this method
        ' reads and leaves unchanged.
        Informe_Email.Add("AAB" & "000001" & " Envio de facturación Mensual")

        Dim Cadinast() As String
        ReDim Cadinast(0)

        For Each _clie As Elementos In EnviarFacturacionClientes
            Cadinast = Split(Trim(_clie.Email), ";")
            For J = 0 To Cadinast.Count - 1
                Replace(Cadinast(J), " ", ";")
                ' Only parts containing "@" become recipients; others are silently dropped.
                If InStr(Cadinast(J), "@") Then

                    CuentasToCorreo.Add(Trim(Cadinast(J).ToString))
                    Cuenta_OK = Cuenta_OK + 1
                    Informe_Email.Add("OKE" & Cuenta_OK.ToString("000000") & " EMAIL OK: " & vbTab & _clie.CuentaCliente & vbTab & _clie.NombreCliente & vbTab & Trim(Cadinast(J).ToString))

                End If
            Next
        Next
        Informe_Email.Add("ASE" & "000000" & " Emails Enviados Correctamente: " & Format(Cuenta_OK, "#,###"))

    End Sub

    Public Sub S_Grabar_ProcesoEmail()
        ' The reference is the six-digit two-digit-year, month and day of the save, shared by
        ' every record of the run.
        ReferenciaEmailToSave = Date.Now.Year.ToString.Substring(2) & Format(Date.Now.Month, "00") & Format(Date.Now.Day, "00")
        Dim Yem_File As New NSNFileControL.NSFile
        Yem_File.OpenFile(Direc & "\emmas" & Comun & ".nsd", Direc)
        ' One record per ProcesoSave line, numbered from 0 in "posicion grid" with ten zero-padded
        ' digits to keep the run's order.
        For jS As Integer = 0 To ProcesoSave.Count - 1

            Yem_File.AddNew()
            Yem_File.Fields("referencia") = ReferenciaEmailToSave
            Yem_File.Fields("fecha") = GlobalNet.CFECHAdos(Date.Now.Year.ToString.Substring(2) & Format(Date.Today.Month, "00") & Format(Date.Today.Day, "00"), False)
            ContadorEmailToSave = jS
            Yem_File.Fields("posicion grid") = Format(ContadorEmailToSave, "0000000000")
            Yem_File.Fields("proceso") = ProcesoSave.Item(jS)
            Yem_File.Update()
        Next
        Yem_File.CloseDB()
    End Sub
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        Me.InitializeComponent()

    End Sub
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim Cp As CreateParams = MyBase.CreateParams
            ' Clears the WS_BORDER style bit, leaving the window without its thin border;
            ' MoverForm supplies dragging instead.
            Cp.Style = Cp.Style And (Not &H800000)
            Return Cp
        End Get
    End Property
    ''' <summary>
    ''' Copies the selections into fields on the UI thread before the worker starts, so the thread
    ''' reads these fields rather than the controls. Everything is reset first. When no template is
    ''' selected, SelectedItem is Nothing and the catch leaves the count at 0, so CargaFicheroStd
    ''' later returns 1.
    ''' </summary>
    Public Sub Cargar_Variables_AntesHilo()

        CorreoCuentaPropia = ""
        IndexCuentaPropia = 0
        PerfilLista = ""


        ListaPlantillaEmailCount = 0
        ListaPlantillaEmailString = ""
        enviarfacturacionporemail = False


        ' The account text is read rather than the selected item, so an address typed into the box
        ' is also matched.
        CorreoCuentaPropia = ListaCuenta.Text
        Try
            PerfilLista = List_Perfil.Text

        Catch ex As Exception
            PerfilLista = ""
        End Try


        Try
            If ListaCuenta.SelectedItem IsNot Nothing Then
                IndexCuentaPropia = ListaCuenta.SelectedIndex
            End If


        Catch ex As Exception
            IndexCuentaPropia = 0
        End Try


        Try
            ListaPlantillaEmailString = ListRTF.SelectedItem.ToString
            ListaPlantillaEmailCount = ListRTF.SelectedItems.Count
        Catch ex As Exception
            ListaPlantillaEmailString = ""
            ListaPlantillaEmailCount = 0
        End Try

    End Sub
#Region "Eventos"
    Private Sub Bot_Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Borrar.Click
        Dim FicheroR As String = ""

        If ListRTF.SelectedItems.Count <= 0 Then Exit Sub


        ' Built in the list folder itself; a template listed from a subfolder gives no file here
        ' and the click does nothing.
        FicheroR = Direc & "\list\" & ListRTF.SelectedItem
        If Dir(FicheroR, FileAttribute.Archive) = "" Then
            Exit Sub

        End If
        ' The file is deleted only when MsgError returns True, and the template list is then
        ' reloaded.
        If MsgError(10, "") = True Then
            Kill(FicheroR)
            Carga_Datos()
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub

    Private Sub Principal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' Escape ends the whole application at once, even during a send.
            Case Chr(Keys.Escape)
                End
        End Select
    End Sub
    Private Sub Principal_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = MouseButtons.Left Then
            MoverForm()
        End If

    End Sub
    Private Sub ListRtF_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            MoverForm()
        End If

    End Sub

    Private Sub Principal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Configuracion_General()
    End Sub

    Private Sub Bot_Cuentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Cuentas.Click
        Dim NCuenta As New Fr_CuentaEmail
        NCuenta.ShowDialog()
        NCuenta.Dispose()
        ' Reloads the accounts so changes made in the dialog show right away.
        Cargar_Cuenta()
    End Sub

    Private Sub BotMas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotMas.Click
        ' An empty FicheroRTFToModif opens the designer for a new template; BotEditar sets it to
        ' the selected name without ".eml".
        FicheroRTFToModif = ""
        Dim ED As New Fr_HtmlDesign
        ED.ShowDialog()
        ED.Dispose()
        Carga_Datos()
    End Sub

    Private Sub BotEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotEditar.Click
        Dim ED As Fr_HtmlDesign
        If ListRTF.SelectedItems.Count <= 0 Then Exit Sub

        FicheroRTFToModif = ListRTF.SelectedItem.ToString
        FicheroRTFToModif = Replace(FicheroRTFToModif, ".eml", "", Compare:=CompareMethod.Text)

        ED = New Fr_HtmlDesign
        ED.ShowDialog()
        ED.Dispose()

    End Sub

    Private Sub BotSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotSalir.Click
        End
    End Sub

    Private Sub Bot_Perfil_ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Perfil_ADD.Click
        FicheroPerfiles = ""
        Fr_Perfiles.ShowDialog()
        ' Setting the default form instance to Nothing makes the next use create a fresh one.
        Fr_Perfiles = Nothing
        Cargar_Perfiles()
    End Sub
    Private Sub Bot_Perfil_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Perfil_Edit.Click
        If List_Perfil.SelectedIndex < 0 Then Exit Sub
        ' FicheroPerfiles tells the profile form which profile to edit; Bot_Perfil_ADD leaves it
        ' empty for a new one.
        FicheroPerfiles = Trim(List_Perfil.SelectedItem.ToString)
        If Trim(FicheroPerfiles) < " " Then
            Exit Sub
        End If

        Fr_Perfiles.ShowDialog()
        Fr_Perfiles = Nothing
        Cargar_Perfiles()
    End Sub

    Private Sub Timer_Email_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Email.Tick
        If OkEnviarEmail = True Then


            ' The flag is cleared first so the save runs once per run. The thread is stopped and
            ' the log is written here on the UI thread, after the worker has raised its event.
            OkEnviarEmail = False
            ListRTF.Visible = True
            Timer_Email.Enabled = False
            HiloEmail.Abort()
            S_Grabar_ProcesoEmail()

        End If
    End Sub
    Private Sub Bot_informe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_informe.Click
        Fr_Informe.ShowDialog()
        Fr_Informe = Nothing
    End Sub

    Private Sub Bot_Minimizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Minimizar.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub VerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerToolStripMenuItem.Click
        Me.Visible = True
    End Sub

    Private Sub Bot_Ocultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Ocultar.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Only one run at a time. The thread created in Configuracion_General is never started, so
    ''' IsAlive is False on the first click.
    ''' </summary>
    Private Sub Bot_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bot_Email.Click
        ' A click during a send is refused, so two runs never share the fields and collections
        ' above.
        If HiloEmail.IsAlive = True Then
            MsgError(99, "")
            Exit Sub
        End If
        ' Selections are copied before the mode is decided, because TestEmailFrasClientes reads
        ' the captured template name.
        Cargar_Variables_AntesHilo()
        OkEmaildeFacturacion = False
        If TestEmailFrasClientes() = True Then
            TheEnd = 0
            Fr_SeleccionClientes.ShowDialog()
            Fr_SeleccionClientes = Nothing
            ' TheEnd at -1 after the client selection dialog cancels the run before any thread
            ' starts.
            If TheEnd = -1 Then
                TheEnd = 0
                Exit Sub
            Else
                OkEmaildeFacturacion = True

            End If

        End If

        OkEnviarEmail = False
        Timer_Email.Enabled = True
        Timer_Email.Start()
        ListRTF.Visible = False
        ' A finished Thread cannot be restarted, so each run needs a new one. As a background
        ' thread it does not keep the process alive when the form closes.
        HiloEmail = New Thread(AddressOf EnviarEmail)
        HiloEmail.IsBackground = True
        HiloEmail.Start()


    End Sub

#End Region

End Class
