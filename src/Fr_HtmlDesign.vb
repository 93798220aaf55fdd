''' <summary>
''' Edits an email template that is kept as an XML ".eml" file in the List folder under Direc, named
''' after ClEtiqueta. On load, Cargar_Datos fills the controls with the stored HTML file path, the
''' subject, the periodic-invoices flag and the attachment list. The user changes the attachments
''' with the file dialog, drag-and-drop or removal. Aceptar runs Grabar_Datos, which writes every
''' value back and closes the form. Escape, BotSalir and Cancelar close the form without saving, and
''' the borderless form paints its own edge shadow and can be dragged with the left mouse button.
''' </summary>
Public Class Fr_HtmlDesign
    Public Sub New()
        InitializeComponent()
        ' Paint is wired here instead of with Handles, so OnPaint runs on every repaint.
        AddHandler Me.Paint, AddressOf OnPaint
    End Sub

    Private Sub Fr_HtmlDesign_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' Closing here discards edits, because only Grabar_Datos writes to the file.
            Case ChrW(27) ' Escape;
                Me.Close()

        End Select
    End Sub

    Private Sub Fr_HtmlDesign_Load(sender As Object, e As  EventArgs) Handles Me.Load
        Configuracion_General()
    End Sub

    Private Sub Fr_HtmlDesign_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Each move event while the left button is held passes the drag to the window through a
        ' system-command message, so the form follows the mouse.
        If (e.Button = Windows.Forms.MouseButtons.Left) Then moverForm()
    End Sub

    Private Sub Aceptar_Click(sender As Object, e As  EventArgs) Handles Aceptar.Click
        Grabar_Datos()
    End Sub

    Private Sub Bot_FicheroHTML_Click(sender As Object, e As  EventArgs) Handles Bot_FicheroHTML.Click
        Dim ficheropdf As OpenFileDialog = New OpenFileDialog
        ficheropdf.Title = "Seleccione Fichero"
        ficheropdf.Filter = "Documentos (*.HTM, *.RTF)|*.htm;*.rtf"

        If ficheropdf.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The path is copied as chosen; nothing checks that the file exists.
            Cl_FicheroHTML.Text = ficheropdf.FileName
        End If
    End Sub

    Private Sub Bot_AddArchivo_Click(sender As Object, e As  EventArgs) Handles Bot_AddArchivo.Click
        Dim ficheropdf As OpenFileDialog = New OpenFileDialog
        ficheropdf.Title = "Seleccione Fichero"

        If ficheropdf.ShowDialog() = Windows.Forms.DialogResult.OK Then
            List_Archivos.Items.Add(ficheropdf.FileName)

        End If
    End Sub

    Private Sub Bot_EliminarArchivo_Click(sender As Object, e As  EventArgs) Handles Bot_EliminarArchivo.Click
        ' Each pass removes the current SelectedItem, and the loop repeats until no selection is
        ' left, so multi-selections are cleared too.
        While (List_Archivos.SelectedItems.Count<>0)
            List_Archivos.Items.Remove(List_Archivos.SelectedItem)
        End While
    End Sub

    Private Sub BotSalir_Click(sender As Object, e As  EventArgs) Handles BotSalir.Click
        Close()
    End Sub

    Private Sub Cancelar_Click(sender As Object, e As  EventArgs) Handles Cancelar.Click
        Close()
    End Sub

    Public Sub Configuracion_General()
        Cargar_Datos()
    End Sub

    Public Sub Cargar_Datos()
        ' With no template name to modify, the method returns and the controls keep their designer
        ' defaults.
        If Trim(FicheroRTFToModif) < " " Then
            Return
        End If
        Me.ClEtiqueta.Text = Trim(FicheroRTFToModif)
        Dim FicheroEml As String = Direc + "\list\" + FicheroRTFToModif + ".eml"

        Me.Cl_FicheroHTML.Text = XML_Modul.XML_Read(FicheroEml, "Email", "FicheroHTML")
        Me.Cl_asunto.Text = XML_Modul.XML_Read(FicheroEml, "Email", "AsuntoHTML")
        ' Only the exact text "1" checks the box; any other stored value leaves it unchecked.
        If (XML_Modul.XML_Read(FicheroEml, "Email", "FacturasPeriodicas") = "1") Then
            Me.Ch_FacturasPeriodicas.Checked = True
        Else
            Me.Ch_FacturasPeriodicas.Checked = False
        End If

        Const cuantos As Integer = 100
        Dim posicion As Integer = 0

        Me.List_Archivos.Items.Clear()
        ' Slots fichero0 to fichero100 are read in order and reading stops at the first blank one,
        ' so if fichero0 and fichero2 are set but fichero1 is blank, only fichero0 is loaded.
        For posicion = 0 To cuantos
            If XML_Modul.XML_Read(FicheroEml, "Email", ("fichero" & Trim(posicion))) > " " Then
                Me.List_Archivos.Items.Add(XML_Modul.XML_Read(FicheroEml, "Email", ("fichero" & Trim(posicion))))
            Else
                Exit For
            End If
        Next posicion
    End Sub

    Public Sub GRABARhtml()
        If Trim(ClEtiqueta.Text) < " " Then
            MsgBox("No se puede grabar una plantilla sin aplicarle un nombre")
        End If
        ' Dir with vbDirectory returns an empty result when the folder is absent, so MkDir runs
        ' only when it is needed.
        If Dir(Direc & "\List\", vbDirectory) = "" Then MkDir(Direc & "\List")
        Dim FicheroEml1 As String = Direc & "\List\" & Trim(ClEtiqueta.Text) & ".eml"

        Close()
    End Sub

    Public Sub Grabar_Datos()
        Dim posicion As Integer = 0
        If Trim(ClEtiqueta.Text) < " " Then
            MsgBox("No se puede grabar una plantilla sin aplicarle un nombre")
            ' Leaving here means no folder or file is created for an unnamed template.
            Exit Sub
        End If
        If Dir(Direc & "\List", vbDirectory) = "" Then MkDir(Direc & "\List")
        Dim FicheroEml As String = Direc & "\List\" & Trim(ClEtiqueta.Text) & ".eml"
        XML_Modul.XML_Save(FicheroEml, "Email", "FicheroHTML", Me.Cl_FicheroHTML.Text)
        XML_Modul.XML_Save(FicheroEml, "Email", "AsuntoHTML", Me.Cl_asunto.Text)
        If (Me.Ch_FacturasPeriodicas.Checked) Then
            XML_Modul.XML_Save(FicheroEml, "Email", "FacturasPeriodicas", "1")
        Else
            XML_Modul.XML_Save(FicheroEml, "Email", "FacturasPeriodicas", "0")
        End If
        ' All 101 slots are blanked first, so a shorter list does not leave stale entries. For
        ' example, after five files are cut to three, fichero3 and fichero4 are emptied.
        For posicion = 0 To 100
            XML_Modul.XML_Save(FicheroEml, "Email", ("fichero" & Trim(posicion)), "")
        Next
        ' Items are written from fichero0 upward with no gaps, which matches how Cargar_Datos
        ' stops at the first blank slot.
        For posicion = 0 To (Me.List_Archivos.Items.Count - 1)
            XML_Modul.XML_Save(FicheroEml, "Email", ("fichero" & Trim(posicion)), Me.List_Archivos.Items(posicion).ToString())
        Next
        Close()
    End Sub

    Private Sub moverForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_SYSCOMMAND, MOUSE_MOVE, 0)
    End Sub

    Public Sub OnPaint(sender As Object, e As PaintEventArgs)

        ' An alpha of 50 out of 255 gives a faint, translucent grey.
        Dim colorSombra As Color = Color.FromArgb(50, 153, 153, 153)
        Dim tipo_grafico As Graphics = e.Graphics
        Dim colorpareder As SolidBrush = New SolidBrush(colorSombra)
        Dim tipo_pluma As Pen = New Pen(colorpareder, 3)

        'SOMBRA
        tipo_grafico.DrawLine(tipo_pluma, 0, 0 + (Me.Height - 3), 0 + (Me.Width - 3), 0 + (Me.Height - 3))
        ' Together with the previous call, this draws 3-pixel lines just inside the bottom and
        ' right edges; the pen and brush are disposed afterwards because one is created on every
        ' paint.
        tipo_grafico.DrawLine(tipo_pluma, 0 + (Me.Width - 3), 0, 0 + (Me.Width - 3), 0 + (Me.Height - 3))
        tipo_pluma.Dispose()
        colorpareder.Dispose()
    End Sub

    Private Sub List_Archivos_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles List_Archivos.DragDrop
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            ' FileDrop data is an array of paths, and each one is added, including duplicates.
            Dim fichero() As String = e.Data.GetData(DataFormats.FileDrop)
            For posicion As Integer = 0 To fichero.Length - 1
                List_Archivos.Items.Add(fichero(posicion))
            Next
        End If
    End Sub

    Private Sub List_Archivos_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles List_Archivos.DragEnter
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            ' DragDrop is raised only if an effect is set here, so only file drops are accepted.
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub List_Archivos_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles List_Archivos.SelectedIndexChanged

    End Sub
End Class
