''' <summary>
''' A list of rows of the database to choose one from, with OK and Cancel.
''' </summary>
Public MustInherit Class frmLista
    Inherits Form

    Private ReadOnly lista As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}

    Protected Sub New(ByVal sql As String)
        Dim tabla As New DataTable
        tabla.Load(ConexionTactilNet.ConsultaBD_DataTableReader(sql))
        lista.DataSource = tabla
        Dim aceptar As New Button With {.Dock = DockStyle.Bottom, .Text = Cadenas.Texto(1103), .DialogResult = DialogResult.OK}
        Dim cancelar As New Button With {.Dock = DockStyle.Bottom, .Text = Cadenas.Texto(789), .DialogResult = DialogResult.Cancel}
        Controls.AddRange({lista, aceptar, cancelar})
        AcceptButton = aceptar
        CancelButton = cancelar
        AddHandler aceptar.Click, Sub() If lista.CurrentRow IsNot Nothing Then Elegir(CType(lista.CurrentRow.DataBoundItem, DataRowView).Row)
    End Sub

    ''' <summary>Takes the row chosen when OK is pressed.</summary>
    Protected MustOverride Sub Elegir(ByVal fila As DataRow)
End Class
