''' <summary>
''' The price change: lists the entry types; OK puts the chosen one on sale.
''' </summary>
Public Class frmSelEntradas
    Inherits frmLista

    Public Sub New()
        MyBase.New("SELECT Descripcion, Precio, IVA FROM Entradas")
    End Sub

    Protected Overrides Sub Elegir(ByVal fila As DataRow)
        precioProducto = fila("Precio")
        ID_IVA = fila("IVA")
    End Sub
End Class
