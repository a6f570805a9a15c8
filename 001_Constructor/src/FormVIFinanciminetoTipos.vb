' Shows the financing names stored under one key, filters them by the text in TxtGlosa, and lets
' the user add or delete a name or hand one back to the caller. On load, the key and action are
' read from shared VELTEVIK_ globals, then llenar fills Tabla and Vista from the database, and
' Buscar filters Vista. Tabla and Vista are shared state: llenar replaces them and Buscar filters
' them. Option Compare Text makes comparisons such as MOD_AccionActual = "Seleccionar" ignore
' case.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormVIFinanciminetoTipos

    ''' <summary>
    ''' Copied from VELTEVIK_AccionActual at load; only the value "Seleccionar" (in any case) shows
    ''' the select button.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As String 'Campo Llave de la tabla

    Private Sub FormBTablasAux_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form regains focus, reapplying the filter with the current TxtGlosa
        ' text.
        Buscar()
    End Sub

    Private Sub FormBTablasAux_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormBTablasAux_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'valores viajan en las variables publicas
        'VELTEVIK_AccionActual --> Accion actual [Editar,Nuevo,Seleccionar]
        'VELTEVIK_LlaveActual  --> Llave de la Tabla 
        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual

        Me.LblTitulo.Text = VELTEVIK_LlaveActual2

        ' The financing code doubles as the project code, so @tipo and @codproy carry the same
        ' value. It must be set before llenar, which sends VELTEVIK_Proyecto.
        VELTEVIK_Proyecto = MOD_LlaveActual 'mod, el form de financiamiento usa el codigo del financiamiento como codproy

        Me.Text = MOD_LlaveActual

        If MOD_AccionActual = "Seleccionar" Then
            Me.ButtonSeleccionar.Visible = True
        Else
            Me.ButtonSeleccionar.Visible = False

        End If
        ' Inicia_campos empties TxtGlosa first, so the first Buscar filters with '%%' and shows
        ' every row.
        Inicia_campos()
        llenar()

        Call Buscar()
    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        ' Answering No leaves before any row check or database call.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = vbNo Then
            Exit Sub
        End If

        ' Both checks must pass: a current cell must exist and be selected, otherwise only a
        ' message is shown.
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then

                Abre_Coneccion(False)

                Dim cmd As New SqlCommand("TORVEREX_VIFinanciamiento_Eliminar", Conn)
                cmd.CommandType = CommandType.StoredProcedure

                Dim prm1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
                prm1.Value = VELTEVIK_Cliente
                cmd.Parameters.Add(prm1)

                Dim prm2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
                prm2.Value = VELTEVIK_Empresa
                cmd.Parameters.Add(prm2)

                Dim prm3 As New SqlParameter("@tipo", SqlDbType.VarChar, 20)
                prm3.Value = MOD_LlaveActual
                cmd.Parameters.Add(prm3)

                Dim prm4 As New SqlParameter("@NombreFinanciamiento", SqlDbType.VarChar, 85)
                ' The name deleted is the one in the selected row.
                prm4.Value = DGVBuscar.Item("NombreFinanciamiento", DGVBuscar.CurrentCell.RowIndex).Value
                cmd.Parameters.Add(prm4)

                Dim prm5 As New SqlParameter("@codproy", SqlDbType.VarChar, 10)
                prm5.Value = VELTEVIK_Proyecto
                cmd.Parameters.Add(prm5)

                Try
                    Dim dr As SqlDataReader = cmd.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                Cierra_Coneccion()

                ' The search text is cleared so that the Buscar after llenar shows all remaining
                ' rows.
                Me.TxtGlosa.Text = ""


                ' llenar replaces Vista, which drops any RowFilter, so Buscar has to run after it
                ' to filter again.
                Call llenar()
                Call Buscar()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If

    End Sub


    Private Sub ButtonBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click

        Call Buscar()

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        Call Abre_Coneccion(False)
        Dim cmdg As New SqlCommand("TORVEREX_VIfinanciamientotipo_Grabar", Conn)
        cmdg.CommandType = CommandType.StoredProcedure

        Dim prmg1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
        prmg1.Value = VELTEVIK_Cliente
        cmdg.Parameters.Add(prmg1)

        Dim prmg2 As New SqlParameter("@accion", SqlDbType.VarChar, 10)
        ' The action is always "[NEW]", and TxtGlosa is sent as both the old and the new name, so
        ' the name typed or clicked is the one saved.
        prmg2.Value = "[NEW]"
        cmdg.Parameters.Add(prmg2)

        Dim prmg3 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
        prmg3.Value = VELTEVIK_Empresa
        cmdg.Parameters.Add(prmg3)

        Dim prmg4 As New SqlParameter("@tipo", SqlDbType.VarChar, 40)
        prmg4.Value = MOD_LlaveActual
        cmdg.Parameters.Add(prmg4)

        Dim prmg5 As New SqlParameter("@CodProy", SqlDbType.VarChar, 10)
        prmg5.Value = VELTEVIK_Proyecto
        cmdg.Parameters.Add(prmg5)

        Dim prmg6 As New SqlParameter("@nombre_OLD", SqlDbType.VarChar, 20)
        prmg6.Value = Me.TxtGlosa.Text
        cmdg.Parameters.Add(prmg6)

        Dim prmg7 As New SqlParameter("@nombre_NEW", SqlDbType.VarChar, 50)
        prmg7.Value = Me.TxtGlosa.Text
        cmdg.Parameters.Add(prmg7)

        Try
            Dim dr As SqlDataReader = cmdg.ExecuteReader()
            ' Only llenar runs here, so the rebuilt view has no filter until Buscar runs again,
            ' for example on the next Activated.
            llenar()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Call Cierra_Coneccion()


    End Sub

    Private Sub ButtonSeleccionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleccionar.Click
        Editar("Seleccionar")
    End Sub

    Private Sub DGVBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.Click
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then

                ' Clicking a row copies its name into TxtGlosa, which then serves as both the
                ' search text and the name ButtonGrabar saves.
                Me.TxtGlosa.Text = DGVBuscar.Item("NombreFinanciamiento", DGVBuscar.CurrentCell.RowIndex).Value

            End If

        End If


    End Sub


    Private Sub DGVBuscar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGVBuscar.DoubleClick
    End Sub

    ''' <summary>
    ''' Used by the select button; the value is handed back through VELTEVIK_varstr1.
    ''' </summary>
    Private Sub Editar(ByVal Param As String)
        If IsNothing(DGVBuscar.CurrentCell) = False Then
            If DGVBuscar.CurrentCell.Selected = True Then

                ' The caller reads the picked name from VELTEVIK_varstr1. With no selected row, the
                ' form stays open and the value is left unchanged.
                VELTEVIK_varstr1 = Me.DGVBuscar.Item("NombreFinanciamiento", DGVBuscar.CurrentCell.RowIndex).Value

                Me.Close()
            End If

        End If

    End Sub

    Private Sub llenar()

        Abre_Coneccion(False)

        Dim strsql As String
        strsql = "exec TORVEREX_VIFinanciamiento_Buscar @cliente, @empresa, @tipo, @codproy"


        Dim cmda As SqlCommand
        cmda = New SqlCommand(strsql, Conn)
        ' Appending "" turns a Nothing global into an empty string, so every parameter gets a
        ' String value.
        cmda.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente & "")
        cmda.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa & "")
        cmda.Parameters.AddWithValue("@tipo", MOD_LlaveActual & "")
        cmda.Parameters.AddWithValue("@codproy", VELTEVIK_Proyecto & "")


        Dim dra As SqlDataReader = cmda.ExecuteReader

        ' A fresh table with the single NombreFinanciamiento column is built on every call; each
        ' reader row adds one value.
        Tabla = New DataTable("tabla")
        Tabla.Columns.Add("NombreFinanciamiento", GetType(String))


        While dra.Read()
            Tabla.Rows.Add(dra("NombreFinanciamiento"))
        End While

        Cierra_Coneccion()

        ' A new DataView is bound each time, so filters set on the previous view do not carry
        ' over.
        Vista = New DataView(Tabla)

        Me.DGVBuscar.DataSource = Vista
        Me.DGVBuscar.Refresh()

    End Sub

    ''' <summary>
    ''' Shared by llenar, which replaces both objects, and Buscar, which filters Vista; both start
    ''' empty until the first llenar.
    ''' </summary>
    Dim Tabla As New DataTable("tabla")
    Dim Vista As New DataView

    Private Sub Buscar()

        Abre_Coneccion(False)

        ' The text goes through Escapa_Like and is wrapped in %: "Banco" gives
        ' NombreFinanciamiento like '%Banco%', matching any name containing it, while an empty box
        ' gives '%%'.
        Dim str As String = "NombreFinanciamiento" _
                    & " like '%" & IIf(Me.TxtGlosa.Text <> "", Escapa_Like(Me.TxtGlosa.Text), "") & "%'"

        ' The filter works on the in-memory view, so Buscar makes no query of its own.
        Vista.RowFilter = (str)
        Tabla.Select(str)

        Me.DGVBuscar.Refresh()

    End Sub
    Private Sub Inicia_campos()

        Me.TxtGlosa.Text = ""


        ' Full-row, single selection keeps CurrentCell.RowIndex pointing at the single row whose
        ' name is read.
        Me.DGVBuscar.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.DGVBuscar.MultiSelect = False

        If MOD_AccionActual = "Seleccionar" Then
            Me.ButtonSeleccionar.Visible = True
        Else
            Me.ButtonSeleccionar.Visible = False

        End If


    End Sub

    Private Sub Inicia_Usuario(ByVal n As Integer)

    End Sub

    Private Sub DGVBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGVBuscar.KeyPress

    End Sub


End Class
