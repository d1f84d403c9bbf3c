''' <summary>A payment method of the payment panel.</summary>
Public Class FormaPago
    ''' <summary>
    ''' Keeps only the id and description; the priority, ticket text, short text and default flag
    ''' are dropped.
    ''' </summary>
    Public idFpago As String
    Public Descripcion As String

    Public Sub New(ByVal idFpago As String, ByVal descripcion As String, ByVal prioridad As String, ByVal descripcionTicket As String, ByVal descripcionCorta As String, ByVal predeterminada As Boolean)
        Me.idFpago = idFpago
        Me.Descripcion = descripcion
    End Sub
End Class
