' Stand-in for the ERP's table library NSNFileControL: a small working replacement written from
' the program's calls. A table (.nsd) is a UTF-8 text file: the first line holds the field names,
' each further line one record, values separated by tabs; "\t", "\n", "\r" and "\\" stand for a
' tab, a line feed, a carriage return and a backslash inside a value.
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace NSNFileControL

    Public Class NSFile
        Private Fichero As String = ""
        Private Campos As New List(Of String)
        Private Registros As New List(Of Dictionary(Of String, String))
        Private Vista As New List(Of Dictionary(Of String, String))
        Private Posicion As Integer
        Private Nuevo As Dictionary(Of String, String)

        Public Sub OpenFile(ByVal File As String, ByVal Folder As String)
            Fichero = File
            Campos.Clear()
            Registros.Clear()
            If IO.File.Exists(File) Then
                Dim Lineas() As String = IO.File.ReadAllLines(File)
                If Lineas.Length > 0 Then Campos.AddRange(Lineas(0).Split(ControlChars.Tab))
                For L As Integer = 1 To Lineas.Length - 1
                    Dim Valores() As String = Lineas(L).Split(ControlChars.Tab)
                    Dim Registro As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    For C As Integer = 0 To Campos.Count - 1
                        Registro(Campos(C)) = If(C < Valores.Length, Decodificar(Valores(C)), "")
                    Next
                    Registros.Add(Registro)
                Next
            End If
            Filter("")
        End Sub

        Public Sub CloseDB()
            Registros.Clear()
            Vista.Clear()
            Posicion = 0
        End Sub

        ''' <summary>
        ''' "" keeps every record; otherwise conditions "field op value" (op one of = &lt;&gt; &lt; &lt;= &gt; &gt;=)
        ''' joined by "and". Two dates dd/mm/yy compare as dates, two numbers as numbers, else as text.
        ''' </summary>
        Public Sub Filter(ByVal Expression As String)
            Dim Condiciones As New List(Of Match)
            For Each Parte As String In Regex.Split(Expression, "\s+and\s+", RegexOptions.IgnoreCase)
                If Parte.Trim() <> "" Then Condiciones.Add(Regex.Match(Parte, "^\s*(.+?)\s*(<>|<=|>=|=|<|>)\s*(.*?)\s*$"))
            Next
            Vista = Registros.FindAll(Function(R) Condiciones.TrueForAll(Function(M) Cumple(R(M.Groups(1).Value).Trim(), M.Groups(2).Value, M.Groups(3).Value)))
            Posicion = 0
        End Sub

        Private Shared Function Cumple(ByVal Valor As String, ByVal Operador As String, ByVal Buscado As String) As Boolean
            Dim Orden As Integer
            Dim F1, F2 As Date
            Dim N1, N2 As Double
            If Date.TryParseExact(Valor, "dd/MM/yy", CultureInfo.InvariantCulture, DateTimeStyles.None, F1) AndAlso
               Date.TryParseExact(Buscado, "dd/MM/yy", CultureInfo.InvariantCulture, DateTimeStyles.None, F2) Then
                Orden = F1.CompareTo(F2)
            ElseIf Double.TryParse(Valor, NumberStyles.Float, CultureInfo.InvariantCulture, N1) AndAlso
                   Double.TryParse(Buscado, NumberStyles.Float, CultureInfo.InvariantCulture, N2) Then
                Orden = N1.CompareTo(N2)
            Else
                Orden = String.CompareOrdinal(Valor, Buscado)
            End If
            Select Case Operador
                Case "=" : Return Orden = 0
                Case "<>" : Return Orden <> 0
                Case "<" : Return Orden < 0
                Case "<=" : Return Orden <= 0
                Case ">" : Return Orden > 0
                Case Else : Return Orden >= 0
            End Select
        End Function

        Public Sub Sort(ByVal Field As String)
            Vista = Vista.OrderBy(Function(R) R(Field), StringComparer.Ordinal).ToList()
            Posicion = 0
        End Sub

        Public Sub MoveFirst()
            Posicion = 0
        End Sub

        Public Sub MoveNext()
            Posicion += 1
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return Posicion >= Vista.Count
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return Vista.Count
            End Get
        End Property

        ''' <summary>The table's field names, in the file's order.</summary>
        Public Function FieldNames() As String()
            Return Campos.ToArray()
        End Function

        ''' <summary>Reads the current record; writes the record begun by AddNew.</summary>
        Public Property Fields(ByVal Name As String) As String
            Get
                Return Vista(Posicion)(Name)
            End Get
            Set(ByVal Value As String)
                If Not Campos.Contains(Name, StringComparer.OrdinalIgnoreCase) Then Campos.Add(Name)
                Nuevo(Name) = Value
            End Set
        End Property

        ''' <summary>The current record's N-th field, counted from 1.</summary>
        Public Function KField(ByVal N As Integer, ByVal M As Integer) As String
            Return Vista(Posicion)(Campos(N - 1))
        End Function

        Public Sub AddNew()
            Nuevo = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        End Sub

        ''' <summary>Appends the record begun by AddNew and writes the table, creating its file.</summary>
        Public Sub Update()
            If Nuevo IsNot Nothing Then Registros.Add(Nuevo)
            Nuevo = Nothing
            Dim Texto As New Text.StringBuilder(String.Join(ControlChars.Tab, Campos) & vbLf)
            For Each Registro As Dictionary(Of String, String) In Registros
                Texto.Append(String.Join(ControlChars.Tab, Campos.Select(Function(C) Codificar(If(Registro.ContainsKey(C), Registro(C), "")))) & vbLf)
            Next
            IO.File.WriteAllText(Fichero, Texto.ToString())
        End Sub

        Private Shared Function Codificar(ByVal Valor As String) As String
            Return Valor.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbLf, "\n").Replace(vbCr, "\r")
        End Function

        Private Shared Function Decodificar(ByVal Valor As String) As String
            Return Regex.Replace(Valor, "\\(.)", Function(M) If(M.Groups(1).Value = "t", vbTab, If(M.Groups(1).Value = "n", vbLf, If(M.Groups(1).Value = "r", vbCr, M.Groups(1).Value))))
        End Function
    End Class

End Namespace
