''' <summary>
''' One client to send to: its code, name, address(es) and, for periodic invoices, the invoice.
''' </summary>
Public Class Elementos
    Public Property CuentaCliente As String = ""
    Public Property NombreCliente As String = ""
    Public Property Email As String = ""
    Public Property FechaFactura As String = ""
    Public Property CadenaDocumento As String = ""
    Public Property FicheroPdf As String = ""
End Class
