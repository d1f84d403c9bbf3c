' Base of the stand-in forms of the suite's other programs (Avisos, ConteoCierreCaja, Impresoras,
' FacturacionElectronicaPV): a form that opens and shows what it was given.
Namespace Sustitutos
    Public Class FormularioDatos
        Inherits Form

        Public ReadOnly Datos As Object()

        Public Sub New(ByVal ParamArray datos() As Object)
            Me.Datos = datos
            Text = [GetType]().FullName
            Dim aceptar As New Button With {.Dock = DockStyle.Bottom, .Text = "OK", .DialogResult = DialogResult.OK}
            AcceptButton = aceptar
            CancelButton = aceptar
            Controls.Add(aceptar)
            Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = Text & Environment.NewLine & String.Join(Environment.NewLine, datos)})
        End Sub
    End Class
End Namespace
