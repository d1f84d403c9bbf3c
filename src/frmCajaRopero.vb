' A partial Windows Forms class that prepares this screen's shared state before showing it. It
' assigns the database connection, disk and processor values, builds the coloring and resizing
' helpers, and reads the report connection and database name. It also fixes the translation level.
' One constructor takes the connection and language from its caller, while the parameterless one
' opens its own connection and reads the language from a query. Both end by calling
' lanzarPrincipal, and the shared Instance property keeps a single form alive.
Imports UtilidadesNet
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Data
Imports BotonAyuda
Imports Impresoras
Imports System.Data.OleDb
Imports System.Drawing
Imports Caja_Ropero.FuncionesGlobalesNet
Imports PanelTactil2017
Imports PanelTactil2017.PanelDescuentosAAplicar
Imports FacturacionElectronicaPV.FuncionesGlobales
Imports ConteoCierreCaja.frmConteoCierreCaja
Imports Avisos
Imports DisenoTicket.frmDisenoTicket
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCajaRopero
    Inherits System.Windows.Forms.Form

    Dim colorear As ColorearNet


    Dim altoForm As Double 'alto del Form
    Dim anchoForm As Double 'ancho del Form
    Dim idioma As String 'idioma
    Dim cadenaTactil As String 'Conexion con la Tactil
    Dim nombreBDReal As String 'conexion con la BBDD Real
    Dim colorAux As System.Drawing.Color
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color

#Region "INICIALIZACION"

    ''' <summary>
    ''' The connection, disk and processor values are assigned first because ColorearNet and
    ''' RedimensionarNet take them as constructor arguments.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        MyBase.New()

        ConexionTactil = conexion 'conexion con la BBDD
        ConexionTactilNet = New ConexionNet(ConexionTactil)
        dicoTactil = disco
        procTactil = proc

        ' The coloring key joins the assembly name, a literal and the form's full type name, so
        ' each form type gets its own key.
        Me.colorear = New ColorearNet(ConexionTactil, dicoTactil, procTactil, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + cFrasesLit.Lit(3207) + Me.GetType().ToString)
        RedimensionarNetTactil = New RedimensionarNet(ConexionTactil, dicoTactil, procTactil)

        idioma = idiomaTrad
        ' cadenaTactil is built only after dicoTactil and procTactil are set, so it holds the two
        ' strings joined with no separator.
        cadenaTactil = dicoTactil & procTactil
        AbroConexionInformes()
        nombreBDReal = obtenerNombreBD()

        ' Runs last so that idioma and nombreBDReal are already filled when the screen is built.
        lanzarPrincipal()

    End Sub

    Public Sub New()
        MyBase.New()

        ' Called before the helpers below, which take dicoTactil and procTactil as arguments.
        ObtenerDisco_Procesador(dicoTactil, procTactil)
        ConexionTactilNet = ConexionNet.AbrirConexion()
        ConexionTactil = ConexionTactilNet._conexion
        RedimensionarNetTactil = New RedimensionarNet(ConexionTactil, dicoTactil, procTactil)
        colorear = New ColorearNet(ConexionTactil, dicoTactil, procTactil, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + cFrasesLit.Lit(3207) + Me.GetType().ToString)
        cadenaTactil = dicoTactil & procTactil
        AbroConexionInformes()
        nombreBDReal = obtenerNombreBD()

        ' The default stays in place when the query returns no row.
        idioma = cFrasesLit.Lit(0044) 'Nivel de tradución ponemos el valor por defecto y ya lo cambiaramos

        Dim dt1 As System.Data.DataTableReader
        'NIVEL DE TRADUCCION: (según configuracion del TPV):
        dt1 = ConexionTactilNet.ConsultaBD_DataTableReader(cFrasesLit.Lit(5184))
        If dt1.Read Then
            ' A null column also falls back to the default. IIf evaluates both branches, but CStr
            ' only sees the chosen one.
            idioma = CStr(IIf(IsDBNull(dt1.Item(cFrasesLit.Lit(5239))), cFrasesLit.Lit(0044), dt1.Item(cFrasesLit.Lit(5239))))

        End If
        lanzarPrincipal()
    End Sub
    ''' <summary>
    ''' Only the first call uses its arguments to build the form. Later calls ignore them, bring the
    ''' existing instance to the front and return it.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmCajaRopero
        Get

            If instanciaUnica Is Nothing Then
                instanciaUnica = New frmCajaRopero(conexion, disco, proc, idiomaTrad)
            Else
                instanciaUnica.Activate()
            End If
            Return instanciaUnica
        End Get
    End Property
    Private Shared instanciaUnica As frmCajaRopero

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtPercha As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents fr_separacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents frEnviandoTicketBai As Panel
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label21 As Label
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Dim utilidades As UtilidadesNet.Utilidades1Net
    Dim listaObjetos As List(Of Object)
    Friend WithEvents objFPago As ObjetoPanel
    Dim textoAux As String
    Dim cajaTextoActual As TextBox
    Dim numAux1 As Integer
    Dim numAux2 As Integer
    Dim numAux3 As Integer

    ''' <summary>
    ''' Builds the screen's controls; runs first in lanzarPrincipal.
    ''' </summary>
    Private Sub iniciarPrincipal()
        InitializeComponent()
    End Sub

#End Region

End Class
