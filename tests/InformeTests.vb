''' <summary>
''' Checks the send report. Lines added to ProcesoSave and saved with S_Grabar_ProcesoEmail become a
''' batch that Fr_Informe lists by date range. Selecting a batch shows its lines numbered in order,
''' read inside the action registered before Bot_informe is pressed.
''' </summary>
<Collection("Ventanas")>
Public Class InformeTests

    <Fact>
    Public Sub ElInformeListaLasTandasGuardadasPorFechasYMuestraSusLineasEnOrden()
        Using E As New Empresa
            Dim P As Principal = E.Abrir()
            ' Two lines as a send leaves them, each ending in vbNewLine, which the listed lines
            ' keep.
            P.ProcesoSave.AddRange({"Talleres Bravo>>>bravo@example.com;" & vbNewLine, "OK ENVIADO Talleres Bravo" & vbNewLine})
            P.S_Grabar_ProcesoEmail()
            Dim Hoy As String = Date.Today.ToString("dd/MM/yy")
            Dim Ref As String = Date.Today.ToString("yyMMdd")
            Dim Tandas As New Dictionary(Of String, String())
            Dim Lineas As String() = Nothing
            E.Dialogos.Al(Of Fr_Informe)(
                Sub(F)
                    ' Today's range must list the batch just saved, shown as its date and a yyMMdd
                    ' reference; a 2020 range must list nothing.
                    For Each Rango As String() In {({Hoy, Hoy}), ({"01/01/20", "31/12/20"})}
                        F.ClDfecha.Text = Rango(0)
                        F.ClHFecha.Text = Rango(1)
                        F.BuscarDatos()
                        Tandas(Rango(1)) = F.List_Perfil.Items.Cast(Of String)().ToArray()
                    Next
                    F.ClHFecha.Text = Hoy
                    F.BuscarDatos()
                    F.List_Perfil.SelectedIndex = 0
                    Lineas = F.List_Report.Items.Cast(Of String)().ToArray()
                    F.Aceptar.PerformClick()
                End Sub)
            P.Bot_informe.PerformClick()
            Assert.Equal({Hoy & " " & Ref}, Tandas(Hoy))
            Assert.Empty(Tandas("31/12/20"))
            ' Each line is preceded by its position, counted from zero and padded to ten digits.
            Assert.Equal({"0000000000 Talleres Bravo>>>bravo@example.com;" & vbNewLine, "0000000001 OK ENVIADO Talleres Bravo" & vbNewLine}, Lineas)
        End Using
    End Sub
End Class
