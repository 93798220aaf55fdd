Imports System.Runtime.InteropServices

Module z_LKModulo


    Public Direc As String = "", Comun As String = ""
    Public DirExe As String = ""
    Public OpcMSGError As Integer
    Public FicheroRTFToModif As String = ""
 
 
    Public FicheroPerfiles As String = ""
    Public FichaDat As WelraNex.NSFile = New WelraNex.NSFile

    ''' <summary>
    ''' The bodies are empty because the runtime binds each Sub to the named user32 export, so a
    ''' call runs the native function.
    ''' </summary>
    <DllImport("user32.DLL", EntryPoint:="ReleaseCapture")>
    Public Sub ReleaseCapture()
    End Sub

    <DllImport("user32.DLL", EntryPoint:="SendMessage")>
    Public Sub SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32)
    End Sub

    Public Const WM_SYSCOMMAND As Integer = &H112
    Public Const MOUSE_MOVE As Integer = &HF012
    Public PerfilLista As String = ""

    Public TheEnd As Integer

    Public Function DatNumeric(ByVal Number_alfa As String) As Double
        Dim Linea As Double

        ' Any conversion error is swallowed and Linea stays 0, so text such as "abc" returns 0;
        ' CDbl reads the text with the current culture's number format.
        On Error Resume Next

        Linea = 0
        Linea = CDbl(Number_alfa)
        DatNumeric = Linea

    End Function

    Public Function MsgError(ByVal NumeroError As Integer, ByVal TextoMSG As String) As Boolean
        Dim Mensaje As String = ""

        ' Reset first so that a value left by an earlier call cannot turn this one into a yes;
        ' only case 10 sets it nonzero before the dialog.
        OpcMSGError = 0
        Select Case NumeroError
            Case 1
                Mensaje = "No tiene una cuenta asignada para realizar envíos" & vbNewLine & "Por favor, asigne y configure esta opción"
            Case 2
                Mensaje = "No existen correos o Emails que Enviar" & vbNewLine & "compruebe la configuración o lista de emails"
            Case 3
                Mensaje = "No existe plantilla o lista seleccionada para enviar" & vbNewLine & "Debe crear una plantilla o escoger entre las disponibles"
            Case 4
                Mensaje = "No existe fichero HTML para enviar a los emails." & vbNewLine & "Cree o seleccione un fichero Html. Compruebe su plantilla"
            Case 5
                Mensaje = "No se localiza la imagen a cargar" & vbNewLine & "Por favor, compruebe de nuevo el fichero Html"
            Case 7
                Mensaje = "Una Cuenta de Correo no es válida" & vbNewLine & "Revise email " & Trim(TextoMSG)
            Case 10
                Mensaje = "¿Desea en verdad eliminar este registro?"
                OpcMSGError = -1
            Case 99
                Mensaje = "PROCESO EN USO" & vbNewLine & "Espere hasta su finalización"
            Case 100
                Mensaje = "Proceso finalizado correctamente"
            Case 101
                Mensaje = "No se ha enviado correctamente el envío por su cuenta" & vbNewLine & "Por favor compruebe la configuración de su cuenta"
                OpcMSGError = 0
            Case 200
                Mensaje = "No se puede almacenar un perfil sin nombre" & vbNewLine & "Aplique un Nombre al perfil antes de grabar"
        End Select
        FR_MsgBox.Lbl_MsgBox.Text = Mensaje
        FR_MsgBox.ShowDialog()
        FR_MsgBox = Nothing
        ' The result is True only if OpcMSGError is nonzero after the dialog closes, as with the
        ' delete confirmation of case 10. An unknown number shows an empty message and returns
        ' False unless the dialog changes the field.
        If OpcMSGError = 0 Then
            MsgError = False
        Else
            MsgError = True
        End If

    End Function

    Public Informe_Email As New Collection

    Public enviarfacturacionporemail As Boolean
    Public EnviarFacturacionClientes As New List(Of Elementos)


End Module
