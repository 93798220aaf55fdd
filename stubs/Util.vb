' Stand-in for the ERP's library nsgutil: locates a company from a settings file of its own. The
' file is named by the environment variable NSG_EMPRESAS (else empresas.txt beside the program);
' each line is "number;data folder;company code;company name", a relative folder being taken from
' the settings file's folder.
Namespace nsgutil
    Public Class Util
        Public Sub LocalizaEMpresa(ByVal Numero As Integer, ByRef Direc As String, ByRef DirExe As String, ByRef Comun As String, ByRef Nombre As String)
            Dim Ajustes As String = Environment.GetEnvironmentVariable("NSG_EMPRESAS")
            DirExe = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar)
            If String.IsNullOrEmpty(Ajustes) Then Ajustes = IO.Path.Combine(DirExe, "empresas.txt")
            Ajustes = IO.Path.GetFullPath(Ajustes)
            For Each Linea As String In IO.File.ReadAllLines(Ajustes)
                Dim Partes() As String = Linea.Split(";"c)
                If Partes.Length = 4 AndAlso Val(Partes(0)) = Numero Then
                    Direc = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(Ajustes), Partes(1)))
                    Comun = Partes(2)
                    Nombre = Partes(3)
                End If
            Next
        End Sub
    End Class
End Namespace
