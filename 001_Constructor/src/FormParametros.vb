' Lets the user pick the working company, site ("Obra"), project and date, and publishes the
' choice through shared VELTEVIK_ globals read elsewhere. Load seeds the controls from those
' globals and refills the combos when a company is known. The company help button either takes the
' single company the client query returns or opens a picker dialog that hands back its choice in
' VELTEVIK_varstr1. OK first confirms through a stored procedure that the user may use the company
' and site, then commits the globals, derives the period values and loads country and currency
' options. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Option Explicit On

Imports System.Data.Sqlclient


Public Class FormParametros
    Inherits System.Windows.Forms.Form

    Private Sub FormParametros_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether the form ends by OK, Cancel or the window button.
        ModuloConstructor.ClearMemory()
    End Sub

    Private Sub FormParametros_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TxtEmpresa.Text = VELTEVIK_Empresa

        LabelObra.Text = ""

        If TxtEmpresa.Text <> "" Then

            VELTEVIK_Empresa = TxtEmpresa.Text
            ' NombreCR is the custom caption for the site label; a blank value falls back to
            ' "Obra". The same three steps recur in the help-button and OK handlers.
            VELTEVIK_NombreCR = Lee_Opciones("NombreCR")
            LabelObra.Text = VELTEVIK_NombreCR.Trim
            If LabelObra.Text = "" Then
                LabelObra.Text = "Obra"
            End If
            Inicia_Variables()

        End If

        ' Year 1 means VELTEVIK_Fecha was never set, so the picker falls back to Today. A stored date
        ' that already matches the picker also takes the Today branch, which gives the same day.
        If VELTEVIK_Fecha.ToShortDateString <> DTPFecha.Value.ToShortDateString And Year(VELTEVIK_Fecha.ToShortDateString) <> 1 Then
            DTPFecha.Value = VELTEVIK_Fecha
        Else
            DTPFecha.Value = Today
        End If

        If TxtEmpresa.Text <> "" Then
            Llena_ComboObra()
            Llena_ComboProyecto()
        End If

        ' Restores the previous selections after binding, since assigning a new DataSource
        ' replaces the combo text.
        ComboObra.Text = VELTEVIK_Obra
        ComboProyecto.Text = VELTEVIK_Proyecto

    End Sub


    Private Sub Llena_ComboObra()

        Dim Data_test As DataSet = New DataSet
        Dim Adapter_Test As SqlDataAdapter
        Dim comando As String

        ' Both the displayed text and the value are the Obra column of the returned rows.
        comando = "exec TORVEREX_admin_usuariosempobras_Llena @Cliente, @Usuario, @Empresa"

        Abre_Coneccion(False)
        Adapter_Test = New SqlDataAdapter(comando, Conn)
        Adapter_Test.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adapter_Test.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Adapter_Test.SelectCommand.Parameters.AddWithValue("@Empresa", TxtEmpresa.Text)
        Adapter_Test.Fill(Data_test, "personal")
        ' DataSource is cleared first because Items.Clear throws while a data source is bound.
        ComboObra.DataSource = Nothing
        ComboObra.Items.Clear()
        ComboObra.DataSource = Data_test.Tables("personal")
        ComboObra.DisplayMember = "Obra"
        ComboObra.ValueMember = "Obra"
        Cierra_Coneccion()


    End Sub

    Private Sub Llena_ComboProyecto()

        Dim Data_test As DataSet = New DataSet
        Dim Adapter_Test As SqlDataAdapter
        Dim comando As String

        ' There is no "exec" prefix, but SQL Server runs a procedure name at the start of a batch
        ' as a call. The parameter order differs from the site query, so match it to this
        ' procedure.
        comando = "TORVEREX_admin_usuariosempobras_llenaProy @Cliente, @Empresa, @Usuario"

        ' No Abre_Coneccion here: Fill opens Conn itself if it is closed and closes it again
        ' afterwards.
        Adapter_Test = New SqlDataAdapter(comando, Conn)
        Adapter_Test.SelectCommand.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Adapter_Test.SelectCommand.Parameters.AddWithValue("@Empresa", TxtEmpresa.Text)
        Adapter_Test.SelectCommand.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Adapter_Test.Fill(Data_test, "personal")
        ComboProyecto.DataSource = Nothing
        ComboProyecto.Items.Clear()
        ComboProyecto.DataSource = Data_test.Tables("personal")
        ComboProyecto.DisplayMember = "CodProy"
        ComboProyecto.ValueMember = "CodProy"


    End Sub

    Private Sub ButtonAyudaEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaEmpresa.Click
        Dim Frompresa As New FormBEmpresas

        ' A non-empty result goes straight to refilling the combos, without reloading NombreCR or
        ' calling Inicia_Variables.
        TxtEmpresa.Text = Llenar_Empresa()

        If TxtEmpresa.Text <> "" Then
            Llena_ComboObra()
            Llena_ComboProyecto()
        Else

            ' Cleared first so that a dialog closed without a choice leaves the company empty
            ' instead of keeping a stale value.
            VELTEVIK_varstr1 = ""
            VELTEVIK_AccionActual = "Seleccionar"
            Frompresa.ShowDialog()
            TxtEmpresa.Text = VELTEVIK_varstr1

            If TxtEmpresa.Text <> "" Then

                VELTEVIK_Empresa = TxtEmpresa.Text

                VELTEVIK_NombreCR = Lee_Opciones("NombreCR")
                LabelObra.Text = VELTEVIK_NombreCR.Trim
                If LabelObra.Text = "" Then
                    LabelObra.Text = "Obra"
                End If

                Inicia_Variables()

            End If

            ' Runs even when no company was chosen, which leaves both combos bound to empty lists.
            Llena_ComboObra()
            Llena_ComboProyecto()

        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here,
        ' including when it was never shown.
        Frompresa.Dispose()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        If TxtEmpresa.Text <> "" Then

            ' Checks the controls, not the globals, because the globals are only committed once
            ' this returns True.
            If Chequea_Obra() = True Then

                ' VELTEVIK_Empresa and VELTEVIK_Obra must be set before Llena_CResultado, because its query
                ' reads them rather than the controls.
                VELTEVIK_Empresa = TxtEmpresa.Text
                VELTEVIK_Obra = ComboObra.Text
                VELTEVIK_Proyecto = ComboProyecto.Text
                VELTEVIK_CResultado = Llena_CResultado()
                VELTEVIK_Fecha = DTPFecha.Value
                ' For example, a date in March 2024 gives "3/2024", with no zero padding on the
                ' month.
                VELTEVIK_Periodo = Month(VELTEVIK_Fecha) & "/" & Year(VELTEVIK_Fecha)
                VELTEVIK_EstadoPeriodo = Estado_Periodo(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha))
                VELTEVIK_EstadoPeriodoRem = Estado_PeriodoR(Year(VELTEVIK_Fecha), Month(VELTEVIK_Fecha))
                VelteVik_DesdeParametros = "DesdeParametros"

                ' Blank options default to "Chile" and "Peso" before the country is passed to
                ' Lee_OpcionesRegionales.
                VELTEVIK_Pais = Lee_Opciones("Pais")
                If VELTEVIK_Pais = "" Then
                    VELTEVIK_Pais = "Chile"
                End If
                VELTEVIK_Moneda = Lee_Opciones("Moneda")
                If VELTEVIK_Moneda = "" Then
                    VELTEVIK_Moneda = "Peso"
                End If
                VELTEVIK_NombreCR = Lee_Opciones("NombreCR")
                LabelObra.Text = VELTEVIK_NombreCR.Trim
                If LabelObra.Text = "" Then
                    LabelObra.Text = "Obra"
                End If
                Lee_OpcionesRegionales(VELTEVIK_Pais)
                Inicia_Variables()
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()

            Else
                ' The message names the custom site caption held in VELTEVIK_NombreCR.
                MsgBox("ERROR. Solicite al administrador que active Empresa u " & VELTEVIK_NombreCR.Trim & " en menú usuarios.")
            End If
        Else
            MsgBox("Debe seleccionar empresa.")
        End If

    End Sub

    Private Function Llena_CResultado() As String

        Abre_Coneccion(False)

        Dim cmd As New SqlCommand, Reader As SqlDataReader
        ' Reads the globals, so OK_Click must assign VELTEVIK_Empresa and VELTEVIK_Obra before
        ' calling this.
        cmd.CommandText = String.Format("Select CResultado from mobras where Cliente=@Cliente and Empresa=@Empresa and Obra=@Obra")
        cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        cmd.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
        cmd.Parameters.AddWithValue("@Obra", VELTEVIK_Obra)
        ' CommandTimeout is in seconds, so this allows up to 15000 seconds.
        cmd.CommandTimeout = 15000
        cmd.Connection = conn
        Reader = cmd.ExecuteReader

        If Reader.Read Then
            ' Only the first row is used. A DBNull value or no row at all both give "".
            Llena_CResultado = IIf(IsDBNull(Reader("CResultado")) = True, "", Reader("CResultado"))
        Else
            Llena_CResultado = ""
        End If

        Reader.Close()
        Cierra_Coneccion()

    End Function

    Private Function Llenar_Empresa() As String

        Abre_Coneccion(False)

        Dim Cmd As New SqlCommand, Reader As SqlDataReader

        Cmd.CommandText = String.Format("exec TORVEREX_mempresas_LlenaUnico @Cliente")
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Connection = Conn

        ' Desplegamos los datos de la empresa
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' Takes the Empresa column of the first row, or "" when the client has no row.
            Llenar_Empresa = IIf(IsDBNull(Reader("Empresa")) = True, "", Reader("Empresa"))
        Else
            Llenar_Empresa = ""
        End If
        Reader.Close()

        Cierra_Coneccion()

    End Function

    Private Function Chequea_Obra() As Boolean

        Abre_Coneccion(False)

        Dim Cmd As New SqlCommand, Reader As SqlDataReader

        ' Any returned row counts as permission; the columns themselves are not read.
        Cmd.CommandText = String.Format("exec TORVEREX_admin_usuariosempobras_Editar @Cliente, @Empresa, @Obra, @Usuario")
        Cmd.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
        Cmd.Parameters.AddWithValue("@Empresa", TxtEmpresa.Text)
        Cmd.Parameters.AddWithValue("@Obra", ComboObra.Text)
        Cmd.Parameters.AddWithValue("@Usuario", VELTEVIK_Usuario)
        Cmd.Connection = Conn

        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Chequea_Obra = True
        Else
            Chequea_Obra = False
        End If
        Reader.Close()

        Cierra_Coneccion()

    End Function


    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim TheAyuda As New FormAAyuda
        ' The key is set before Show so the help form can read which screen opened it; the form is
        ' shown modeless.
        VELTEVIK_LlaveActual = "FormParametros"
        TheAyuda.Show()
    End Sub
End Class
