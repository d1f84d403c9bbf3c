''' <summary>
''' The settings of the terminal. Plain fields: whoever starts the screen sets them, as the host
''' program does.
''' </summary>
Public Module g
    Public LimiteItems As Integer
    Public Servidor As String
    Public BaseDatos As String
    Public UsuarioSQL As String
    Public ContraseñaSQL As String
    Public TPVFacturacionElectronica As Boolean
    Public TieneAlmacenL As Boolean
    Public CabeceraEmpresa As String
    ' The ticket printer.
    Public impresoraTickets As String
    Public PrimerPieLote As String
    Public SegundoPieLoteGr As String
    ' The drawer's sequences, "a;b;c;d;e".
    Public secuenciasPuertoCajon As String
    Public IVA As Double
    Public numerodecaja As Integer
    Public CifEmpresa As String
End Module
