Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmCajaRopero
    Inherits System.Windows.Forms.Form

    Private mcColorNET As UtilidadesNet.ColorearNet
    Private mdAnchoForm As Double
    Private mdAltoForm As Double

    Private mculturainicial As String

    Private mcColorLetra As Color

    'Requerido por el Diseñador de Windows Forms

    Sub lanzarPrincipal()

        ' Settings are loaded before the form is coloured, resized and translated.
        Call iniciarPrincipal()
        Call leoConfiguracion()

        colorear.ColorearFormulario(Me)

        RedimensionarNetTactil.ObtenerDimensiones(mdAnchoForm, mdAltoForm)
        RedimensionarNetTactil.CambiarTamaño(Me, Me.Width, Me.Height, mdAnchoForm, mdAltoForm, True)
        ' The size after resizing becomes the reference size stored in these fields.
        Me.mdAnchoForm = Me.Width
        mdAltoForm = Me.Height

        CambiarIdioma()

        mcColorLetra = colorear.Obtenercolorletra

        Me.color_padre = colorear.ObtenercolorHijo
        Me.color_resalto = colorear.ObtenerColor_Resalto
        Me.color_boton = colorear.ObtenercolorFondoBoton
        color_marcoboton = colorear.ObtenerColor_MarcoBoton
        color_hijo = colorear.ObtenercolorHijo
        Me.color_letra = colorear.Obtenercolorletra
        Me.color_cajatexto = colorear.ObtenercolorTextBox
        Me.color_foco = colorear.ObtenerColor_Foco

        ColorMarcoBoton = colorear.ObtenerColor_MarcoBoton

    End Sub


    Private Sub CambiarIdioma()
        ' Any value other than "1033", including an empty or unset culture, leads to translation.
        If mculturainicial <> "1033" Then
            IdiomasNetTactil = New UtilidadesNet.IdiomasNet
            IdiomasNetTactil.TraducirFormulario(ConexionTactil, Me)
        End If
    End Sub

    ''' <summary>
    ''' Creates the utilities connection without opening it.
    ''' </summary>
    Sub AbroConexionInformes()
        Dim cad_Conex As String
        cad_Conex = frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(65) + Application.StartupPath + frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(158)

        ConexionInformes = New OleDbConnection(cad_Conex)

    End Sub


    Private Sub abrirBD()

        Dim fichero As OpenFileDialog = New OpenFileDialog

        fichero.Title = "Directorio Actual de BD's"
        fichero.InitialDirectory = frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(266)
        fichero.Filter = frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(307)
        ' FilterIndex is one-based, so the second filter entry is preselected.
        fichero.FilterIndex = 2
        ' Restores the current directory after the dialog closes.
        fichero.RestoreDirectory = True
        ' Cancelling leaves the existing connection unchanged.
        If fichero.ShowDialog() = DialogResult.OK Then
            Try
                Dim nombre_fichero As String = fichero.FileName
                If nombre_fichero.Length > 0 Then
                    Dim cad_Conex As String = frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(65) + nombre_fichero
                    ConexionTactil = New OleDbConnection(cad_Conex)
                    ' Open errors are caught and reported here with the outer handler's message.
                    Try
                        ConexionTactil.Open()
                    Catch exApertura As Exception
                        MessageBox.Show(frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(368) + exApertura.Message)
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show(frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(368) + ex.Message)
            End Try
        Else
        End If

    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombre_bd As String = ""
        ' Keeps the part of the data source file name before the first separator.
        nombre_bd = Split(Path.GetFileName(ConexionTactil.DataSource), frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(475))(0)
        ' For connection strings containing either marker, the Database property replaces the name
        ' taken from the file.
        If LCase(ConexionTactil.ConnectionString).Contains(frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(478)) Or LCase(ConexionTactil.ConnectionString).Contains(frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(487)) Then
            nombre_bd = ConexionTactil.Database
        End If
        ' The name is always returned in upper case.
        obtenerNombreBD = UCase(nombre_bd)
    End Function

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        ' Both outputs are reset first, so callers get empty strings when the query returns no
        ' row.
        disco = ""
        procesador = ""

        Dim cad_Conex As String
        cad_Conex = frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(65) + Application.StartupPath + frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(158)
        Dim lConexpegas As OleDbConnection
        lConexpegas = New OleDbConnection(cad_Conex)
        ' This method opens its own connection, separate from the shared ones, and closes it at
        ' the end.
        lConexpegas.Open()
        Try
            Dim lConexNet As UtilidadesNet.ConexionNet
            lConexNet = New UtilidadesNet.ConexionNet(lConexpegas)

            Dim lDataReader As DataTableReader
            lDataReader = lConexNet.ConsultaBD_DataTableReader(frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(500))
            ' Only the first row is read; any further rows are ignored.
            If lDataReader.Read Then
                disco = lDataReader(frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(561))
                procesador = lDataReader(frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(572))
            End If
        Finally
            lConexpegas.Close()
        End Try

    End Sub


    Private Sub leoConfiguracion()

        ' Any failure in reading the configuration, including a query that returns no reader, is
        ' ignored so that startup goes on with the colouring and resizing that follow.
        On Error Resume Next

        Dim SQLFiguracion As String = frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(583)
        Dim LDataReader As DataTableReader = ConexionTactilNet.ConsultaBD_DataTableReader(SQLFiguracion)

        If LDataReader.Read Then

            If File.Exists(Application.StartupPath + frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(680) & LDataReader(frmG.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(713))) = True Then

            End If

        End If

        ' Turns off the error suppression before returning.
        On Error GoTo 0

    End Sub


    Private Sub Formulario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub frmCajaRopero_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub frmCajaRopero_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' Disabling the timer on its first tick makes each enable fire only once.
        tmrIdiomas.Enabled = False

    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try

    End Sub

End Class
