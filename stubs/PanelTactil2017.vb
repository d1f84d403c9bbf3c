' Stand-in for the PanelTactil2017 library: a touch panel of buttons, one for each object it is
' given, a page of columns by rows at a time, with arrows to page.
Imports System.Linq

Namespace PanelTactil2017

    ''' <summary>A button of the panel and the value it stands for.</summary>
    Public Class ObjetoPanel
        ''' <summary>
        ''' Each ObjetoPanel ties a button to a value and raises ClickBoton with itself when
        ''' clicked. CrearObjetoPanel builds one and sets its look. PanelTactil.MostrarLista takes a
        ''' list of them and shows page zero. Pasar keeps the page between 0 and
        ''' (count-1)\(columns*rows). For example, 10 objects on 3 columns by 2 rows give a last
        ''' page of 1. It then rebuilds the grid with equal-percentage rows and columns. The arrows
        ''' show only when there is more than one page.
        ''' </summary>
        Public Property Valor As Object
        Public ReadOnly Boton As New Button With {.Dock = DockStyle.Fill, .FlatStyle = FlatStyle.Flat}
        Public Event ClickBoton(ByVal sender As Object, ByVal objeto As ObjetoPanel)

        Public Sub New()
            AddHandler Boton.Click, Sub(boton, e) RaiseEvent ClickBoton(boton, Me)
        End Sub
    End Class

    Public Class PanelTactil
        Inherits UserControl

        Public Property ColorActivado As Boolean
        Public Property ColorFondoPanel As Color
        Public Property ColorLabelAccionPanel As Color
        Public Property ColorVisible As Boolean
        Public Property FlechaDerVisible As Boolean
        Public Property FlechaIzqVisible As Boolean
        Public Property MovimientoActivado As Boolean
        Public Property MovimientoVisible As Boolean
        Public Property NumColumnasPanelInterno As Integer = 1
        Public Property NumFilasPanelInterno As Integer = 1

        Private objetos As New List(Of Object)
        Private pagina As Integer
        Private ReadOnly interior As New TableLayoutPanel With {.Dock = DockStyle.Fill}
        Private ReadOnly flechaIzq As New Button With {.Dock = DockStyle.Left, .Width = 40, .Text = "<"}
        Private ReadOnly flechaDer As New Button With {.Dock = DockStyle.Right, .Width = 40, .Text = ">"}

        Public Sub New()
            Controls.AddRange({interior, flechaIzq, flechaDer})
            AddHandler flechaIzq.Click, Sub() Pasar(-1)
            AddHandler flechaDer.Click, Sub() Pasar(1)
        End Sub

        Public Sub MostrarLista(ByVal lista As List(Of Object))
            objetos = lista
            pagina = 0
            Pasar(0)
        End Sub

        ''' <summary>Moves the given number of pages and lays out the buttons of that page.</summary>
        Private Sub Pasar(ByVal paginas As Integer)
            Dim porPagina = NumColumnasPanelInterno * NumFilasPanelInterno
            Dim ultima = Math.Max(0, (objetos.Count - 1) \ porPagina)
            pagina = Math.Min(Math.Max(pagina + paginas, 0), ultima)
            interior.Controls.Clear()
            interior.BackColor = ColorFondoPanel
            interior.ColumnCount = NumColumnasPanelInterno
            interior.RowCount = NumFilasPanelInterno
            interior.ColumnStyles.Clear()
            interior.RowStyles.Clear()
            For i = 1 To NumColumnasPanelInterno
                interior.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100 / NumColumnasPanelInterno))
            Next
            For i = 1 To NumFilasPanelInterno
                interior.RowStyles.Add(New RowStyle(SizeType.Percent, 100 / NumFilasPanelInterno))
            Next
            For Each objeto As ObjetoPanel In objetos.Skip(pagina * porPagina).Take(porPagina)
                interior.Controls.Add(objeto.Boton)
            Next
            flechaIzq.Visible = FlechaIzqVisible AndAlso MovimientoVisible AndAlso ultima > 0
            flechaDer.Visible = FlechaDerVisible AndAlso MovimientoVisible AndAlso ultima > 0
            flechaIzq.Enabled = MovimientoActivado AndAlso pagina > 0
            flechaDer.Enabled = MovimientoActivado AndAlso pagina < ultima
        End Sub
    End Class

    Public Module FuncionesPanel
        ''' <summary>The text colour of the panel's buttons.</summary>
        Public ReadOnly ObtenerColor_texto As Color = Color.Black
        ''' <summary>The colours given in turn to payment methods that have none of their own.</summary>
        Public ReadOnly ListaColoresBotoneFormasPago As Color() = {Color.LightSkyBlue, Color.LightGreen, Color.Khaki, Color.LightSalmon}

        Public Function CrearObjetoPanel(ByVal valor As Object, ByVal nombre As String, ByVal texto As String, ByVal colorMarco As Color, ByVal colorTexto As Color, ByVal colorFondo As Color, ByVal imagen As String, ByVal conImagen As Boolean, ByVal tamañoLetra As Single, ByVal estiloLetra As FontStyle, ByVal seleccionado As Boolean, ByVal bloqueado As Boolean) As ObjetoPanel
            Dim objeto As New ObjetoPanel With {.Valor = valor}
            With objeto.Boton
                .Name = nombre
                .Text = texto
                .FlatAppearance.BorderColor = colorMarco
                .ForeColor = colorTexto
                .BackColor = colorFondo
                .Font = New Font(.Font.FontFamily, tamañoLetra, estiloLetra)
            End With
            Return objeto
        End Function
    End Module

End Namespace
