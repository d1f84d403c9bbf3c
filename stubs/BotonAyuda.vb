' Stand-in for the BotonAyuda control: a button that opens the address of the help page.
Namespace BotonAyuda
    Public Class BotonAyuda
        Inherits UserControl

        Public Property WebAyuda As String

        Public Sub New()
            Dim boton As New Button With {.Dock = DockStyle.Fill, .Text = "?"}
            Controls.Add(boton)
            AddHandler boton.Click, Sub() Process.Start(WebAyuda)
        End Sub
    End Class
End Namespace
