' Splits the quantity of one purchase document detail line across up to six area/partida slots and
' saves the split in a single transaction. On load the form reads the document header, which
' supplies the document class, and then the detail line, whose quantity becomes both the starting
' Saldo and the default amount to assign. The user picks an area/partida through a lookup dialog;
' each Repartir click moves an amount from Saldo into the first free slot, and each Elimina button
' returns a slot's amount to Saldo. Grabar is refused until Saldo is exactly 0, then writes one
' row per non-zero slot and runs a second procedure for the detail line. Keys and lookup results
' pass between forms through shared VELTEVIK_ globals, which the caller and the lookup dialog must
' set.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel


Public Class FormECompraDocRepartir

    Public MOD_AccionActual As String
    Public wcambio As Long
    Public widper As Long
    Public wclasedoc As String
    Public wtipodoc As String
    Public westadoaprobado As String
    ''' <summary>
    ''' Counts Repartir clicks that passed validation; Inicia_campos resets it to 0.
    ''' </summary>
    Public wopcion As Integer

    Private Sub FormECompraDocRepartir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub FormECompraDocRepartir_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the Me.Close that follows a successful save.
        ClearMemory()
    End Sub
    Private Sub FormECompraDocRepartir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' The caller must set VELTEVIK_LlaveActual and VELTEVIK_LlaveActual2 before showing the form. Both
        ' are copied here at load, so later overwrites of those globals do not affect this form.
        TxtIdDetalle.Text = VELTEVIK_LlaveActual
        TxtIdCabeza.Text = VELTEVIK_LlaveActual2
        ' Order matters: Llena_Cabeza sets wclasedoc, which Llena_Campos needs, and Inicia_campos
        ' must run before Llena_Campos so its reset does not wipe the loaded detail values.
        Llena_Cabeza()
        Inicia_campos()
        Llena_Campos()
        ' After loading, Saldo equals the detail quantity, so Grabar starts enabled only when that
        ' quantity is 0 or no detail row was found and Saldo kept the 0 from Inicia_campos.
        ButtonGrabar.Enabled = (CDbl(TxtSaldo.Text) = 0)

    End Sub
    ''' <summary>
    ''' Resets the source line, the current selection (the Act fields) and all six slots. Quantities
    ''' and IdDet fields get 0 and text fields get empty, because Repartir treats an empty
    ''' CodigoArea as a free slot and later code converts the quantities with CDbl.
    ''' </summary>
    Private Sub Inicia_campos()

        TxtIdRec.Text = ""
        TxtNombre.Text = ""
        TxtUnidad.Text = ""
        TxtUniEmbalaje.Text = ""
        TxtCantidad.Text = 0
        TxtCodigoArea.Text = ""
        TxtNombreArea.Text = ""
        TxtPartida.Text = ""
        TxtIdDet.Text = 0
        TxtNombrePartida.Text = ""

        TxtCantidadAct.Text = 0
        TxtSaldo.Text = 0
        TxtCodigoAreaAct.Text = ""
        TxtNombreAreaAct.Text = ""
        TxtPartidaAct.Text = ""
        TxtIdDetAct.Text = 0
        TxtNombrePartidaAct.Text = ""

        TxtCantidad1.Text = 0
        TxtCodigoArea1.Text = ""
        TxtNombreArea1.Text = ""
        TxtPartida1.Text = ""
        TxtIdDet1.Text = 0
        TxtNombrePartida1.Text = ""

        TxtCantidad2.Text = 0
        TxtCodigoArea2.Text = ""
        TxtNombreArea2.Text = ""
        TxtPartida2.Text = ""
        TxtIdDet2.Text = 0
        TxtNombrePartida2.Text = ""

        TxtCantidad3.Text = 0
        TxtCodigoArea3.Text = ""
        TxtNombreArea3.Text = ""
        TxtPartida3.Text = ""
        TxtIdDet3.Text = 0
        TxtNombrePartida3.Text = ""

        TxtCantidad4.Text = 0
        TxtCodigoArea4.Text = ""
        TxtNombreArea4.Text = ""
        TxtPartida4.Text = ""
        TxtIdDet4.Text = 0
        TxtNombrePartida4.Text = ""

        TxtCantidad5.Text = 0
        TxtCodigoArea5.Text = ""
        TxtNombreArea5.Text = ""
        TxtPartida5.Text = ""
        TxtIdDet5.Text = 0
        TxtNombrePartida5.Text = ""

        TxtCantidad6.Text = 0
        TxtCodigoArea6.Text = ""
        TxtNombreArea6.Text = ""
        TxtPartida6.Text = ""
        TxtIdDet6.Text = 0
        TxtNombrePartida6.Text = ""

        wopcion = 0

    End Sub
    ''' <summary>
    ''' Reads the detail line named by TxtIdDetalle, filtered by the document class from
    ''' Llena_Cabeza. When no row is returned, the fields keep the values from Inicia_campos.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim wok As Boolean

        Abre_Coneccion(False)

        Dim micon3 As New SqlClient.SqlCommand
        ' The values are bound as named parameters rather than spliced into the SQL text.
        micon3.CommandText = String.Format("exec TORVEREX_compdocdetalle_editar @IdDetalle,@ClaseDoc")
        micon3.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
        micon3.Parameters.AddWithValue("@ClaseDoc", wclasedoc & "")
        micon3.Connection = Conn
        Dim lector3 As SqlClient.SqlDataReader

        lector3 = micon3.ExecuteReader
        wok = lector3.Read
        If wok = True Then
            ' IIf evaluates both branches, so each column is read even when it is DBNull; the null
            ' case maps to an empty string.
            TxtIdRec.Text = IIf(DBNull.Value.Equals(lector3("IdRec")), "", lector3("IdRec"))
            TxtNombre.Text = IIf(DBNull.Value.Equals(lector3("Nombre")), "", lector3("Nombre"))
            TxtUnidad.Text = IIf(DBNull.Value.Equals(lector3("Unidad")), "", lector3("Unidad"))
            TxtUniEmbalaje.Text = IIf(DBNull.Value.Equals(lector3("UniEmbalaje")), "", lector3("UniEmbalaje"))
            TxtCantidad.Text = IIf(DBNull.Value.Equals(lector3("Cantidad")), "", lector3("Cantidad"))
            TxtCodigoArea.Text = IIf(DBNull.Value.Equals(lector3("CodigoArea")), "", lector3("CodigoArea"))
            TxtNombreArea.Text = IIf(DBNull.Value.Equals(lector3("NombreArea")), "", lector3("NombreArea"))
            TxtPartida.Text = IIf(DBNull.Value.Equals(lector3("Partida")), "", lector3("Partida"))
            TxtIdDet.Text = IIf(DBNull.Value.Equals(lector3("IdDet")), "", lector3("IdDet"))
            TxtNombrePartida.Text = IIf(DBNull.Value.Equals(lector3("NombrePartida")), "", lector3("NombrePartida"))
            ' The loaded quantity becomes the starting Saldo and the default amount to assign, all
            ' shown with two decimals, e.g. 12.5 becomes "12.50". Group separators follow the
            ' current culture, and later CDbl calls parse them back.
            TxtCantidadAct.Text = CDbl(TxtCantidad.Text).ToString("N2")
            TxtSaldo.Text = CDbl(TxtCantidad.Text).ToString("N2")
            TxtCantidad.Text = CDbl(TxtCantidad.Text).ToString("N2")
            TxtCantidadAct.Text = CDbl(TxtCantidadAct.Text).ToString("N2")
        End If
        ' The reader is closed before Cierra_Coneccion so the connection is not left with an open
        ' reader.
        lector3.Close()


        Cierra_Coneccion()

    End Sub
    ''' <summary>
    ''' Reads the header by client, company and TxtIdCabeza. A missing header only shows a message
    ''' and leaves wclasedoc unset, which Llena_Campos then sends as an empty string through the
    ''' &amp; "" concatenation.
    ''' </summary>
    Private Sub Llena_Cabeza()
        Dim wok As Boolean

        Abre_Coneccion(False)

        Dim micon3 As New SqlClient.SqlCommand
        micon3.CommandText = String.Format("exec TORVEREX_compdoccabeza_editar @Cliente,@Empresa,@IdCabeza")
        micon3.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        micon3.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        micon3.Parameters.AddWithValue("@IdCabeza", TxtIdCabeza.Text)
        micon3.Connection = Conn
        Dim lector3 As SqlClient.SqlDataReader

        lector3 = micon3.ExecuteReader
        wok = lector3.Read
        If wok = True Then
            wtipodoc = IIf(DBNull.Value.Equals(lector3("TipoDoc")), "", lector3("TipoDoc"))
            ' Null numeric columns fall back to the string "0", which implicit conversion turns
            ' into 0 for the Long fields.
            widper = IIf(DBNull.Value.Equals(lector3("IdPer")), "0", lector3("IdPer"))
            wcambio = IIf(DBNull.Value.Equals(lector3("Cambio")), "0", lector3("Cambio"))
            westadoaprobado = IIf(DBNull.Value.Equals(lector3("EstadoAprobado")), "", lector3("EstadoAprobado"))
            wclasedoc = IIf(DBNull.Value.Equals(lector3("ClaseDoc")), "", lector3("ClaseDoc"))

        Else
            MsgBox("Error. No encontro Datos del documento.")
        End If
        lector3.Close()

        Cierra_Coneccion()
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Checked again here because the Elimina buttons change Saldo without updating
        ' ButtonGrabar.Enabled.
        If CDbl(TxtSaldo.Text) <> 0 Then
            MsgBox("Saldo debe ser igual a 0")
            Exit Sub
        End If
        Grabar()

    End Sub
    ''' <summary>
    ''' Saves the split: one procedure call per slot with a non-zero quantity, then one call for the
    ''' detail line. Everything runs in one transaction, and the form closes only after the commit.
    ''' </summary>
    Private Sub Grabar()
        Dim comm3 As SqlClient.SqlCommand
        Dim tr As SqlClient.SqlTransaction = Nothing

        Try

            Abre_Coneccion(False)
            ' The transaction is opened on the shared connection; every command below must be
            ' given tr, since SqlClient refuses to run a command without it while the connection
            ' has a pending local transaction.
            tr = Conn.BeginTransaction()

            ' Non-numeric slot quantities become 0 first, so the numeric comparisons below do not
            ' throw on conversion and such slots are skipped; empty slots already hold 0.
            If IsNumeric(TxtCantidad1.Text) = False Then
                TxtCantidad1.Text = 0
            End If
            If IsNumeric(TxtCantidad2.Text) = False Then
                TxtCantidad2.Text = 0
            End If
            If IsNumeric(TxtCantidad3.Text) = False Then
                TxtCantidad3.Text = 0
            End If
            If IsNumeric(TxtCantidad4.Text) = False Then
                TxtCantidad4.Text = 0
            End If

            If IsNumeric(TxtCantidad5.Text) = False Then
                TxtCantidad5.Text = 0
            End If
            If IsNumeric(TxtCantidad6.Text) = False Then
                TxtCantidad6.Text = 0
            End If

            ' Only slots with a non-zero quantity are saved. Each call passes the detail id, the
            ' slot amount, area code, partida and IdDet; Val yields 0 for id text that does not
            ' start with digits, e.g. Val("12") is 12.
            If TxtCantidad1.Text <> 0 Then
                Dim cm5 As SqlClient.SqlCommand
                cm5 = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cm5.CommandType = CommandType.StoredProcedure
                ' CommandTimeout is given in seconds.
                cm5.CommandTimeout = 15000
                '
                Dim par51 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDetalle", SqlDbType.BigInt)
                par51.Value = Val(TxtIdDetalle.Text)
                cm5.Parameters.Add(par51)
                '
                Dim par53 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
                par53.Value = TxtCantidad1.Text
                cm5.Parameters.Add(par53)
                '
                Dim par54 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                par54.Value = TxtCodigoArea1.Text
                cm5.Parameters.Add(par54)
                '
                Dim par55 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                par55.Value = TxtPartida1.Text
                cm5.Parameters.Add(par55)
                '
                Dim par56 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                par56.Value = Val(TxtIdDet1.Text)
                ' Attaching tr is what places this call inside the transaction opened above.
                cm5.Transaction = tr
                cm5.Parameters.Add(par56)
                '
                cm5.ExecuteNonQuery()
            End If

            ' Slot 2 is saved exactly like slot 1.
            If TxtCantidad2.Text <> 0 Then
                Dim cm5 As SqlClient.SqlCommand
                cm5 = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cm5.CommandType = CommandType.StoredProcedure
                cm5.CommandTimeout = 15000
                '
                Dim par51 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDetalle", SqlDbType.BigInt)
                par51.Value = Val(TxtIdDetalle.Text)
                cm5.Parameters.Add(par51)
                '
                Dim par53 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
                par53.Value = TxtCantidad2.Text
                cm5.Parameters.Add(par53)
                '
                Dim par54 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                par54.Value = TxtCodigoArea2.Text
                cm5.Parameters.Add(par54)
                '
                Dim par55 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                par55.Value = TxtPartida2.Text
                cm5.Parameters.Add(par55)
                '
                Dim par56 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                par56.Value = Val(TxtIdDet2.Text)
                cm5.Transaction = tr
                cm5.Parameters.Add(par56)
                '
                cm5.ExecuteNonQuery()
            End If

            If TxtCantidad3.Text <> 0 Then
                Dim cm5 As SqlClient.SqlCommand
                cm5 = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cm5.CommandType = CommandType.StoredProcedure
                cm5.CommandTimeout = 15000
                '
                Dim par51 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDetalle", SqlDbType.BigInt)
                par51.Value = Val(TxtIdDetalle.Text)
                cm5.Parameters.Add(par51)
                '
                Dim par53 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
                par53.Value = TxtCantidad3.Text
                cm5.Parameters.Add(par53)
                '
                Dim par54 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                par54.Value = TxtCodigoArea3.Text
                cm5.Parameters.Add(par54)
                '
                Dim par55 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                par55.Value = TxtPartida3.Text
                cm5.Parameters.Add(par55)
                '
                Dim par56 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                par56.Value = Val(TxtIdDet3.Text)
                cm5.Transaction = tr
                cm5.Parameters.Add(par56)
                '
                cm5.ExecuteNonQuery()
            End If

            If TxtCantidad4.Text <> 0 Then
                Dim cm5 As SqlClient.SqlCommand
                cm5 = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cm5.CommandType = CommandType.StoredProcedure
                cm5.CommandTimeout = 15000
                '
                Dim par51 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDetalle", SqlDbType.BigInt)
                par51.Value = Val(TxtIdDetalle.Text)
                cm5.Parameters.Add(par51)
                '
                Dim par53 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
                par53.Value = TxtCantidad4.Text
                cm5.Parameters.Add(par53)
                '
                Dim par54 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                par54.Value = TxtCodigoArea4.Text
                cm5.Parameters.Add(par54)
                '
                Dim par55 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                par55.Value = TxtPartida4.Text
                cm5.Parameters.Add(par55)
                '
                Dim par56 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                par56.Value = Val(TxtIdDet4.Text)
                cm5.Transaction = tr
                cm5.Parameters.Add(par56)
                '
                cm5.ExecuteNonQuery()
            End If

            If TxtCantidad5.Text <> 0 Then
                Dim cm5 As SqlClient.SqlCommand
                cm5 = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cm5.CommandType = CommandType.StoredProcedure
                cm5.CommandTimeout = 15000
                '
                Dim par51 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDetalle", SqlDbType.BigInt)
                par51.Value = Val(TxtIdDetalle.Text)
                cm5.Parameters.Add(par51)
                '
                Dim par53 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
                par53.Value = TxtCantidad5.Text
                cm5.Parameters.Add(par53)
                '
                Dim par54 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                par54.Value = TxtCodigoArea5.Text
                cm5.Parameters.Add(par54)
                '
                Dim par55 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                par55.Value = TxtPartida5.Text
                cm5.Parameters.Add(par55)
                '
                Dim par56 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                par56.Value = Val(TxtIdDet5.Text)
                cm5.Transaction = tr
                cm5.Parameters.Add(par56)
                '
                cm5.ExecuteNonQuery()
            End If

            ' Slot 6, which Repartir fills with the whole remaining Saldo, is saved the same way.
            If TxtCantidad6.Text <> 0 Then
                Dim cm5 As SqlClient.SqlCommand
                cm5 = New SqlCommand("TORVEREX_compdocdetalle_repartirgraba", Conn)
                cm5.CommandType = CommandType.StoredProcedure
                cm5.CommandTimeout = 15000
                '
                Dim par51 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDetalle", SqlDbType.BigInt)
                par51.Value = Val(TxtIdDetalle.Text)
                cm5.Parameters.Add(par51)
                '
                Dim par53 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
                par53.Value = TxtCantidad6.Text
                cm5.Parameters.Add(par53)
                '
                Dim par54 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@CodigoArea", SqlDbType.VarChar, 10)
                par54.Value = TxtCodigoArea6.Text
                cm5.Parameters.Add(par54)
                '
                Dim par55 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
                par55.Value = TxtPartida6.Text
                cm5.Parameters.Add(par55)
                '
                Dim par56 As SqlClient.SqlParameter = New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
                par56.Value = Val(TxtIdDet6.Text)
                cm5.Transaction = tr
                cm5.Parameters.Add(par56)
                '
                cm5.ExecuteNonQuery()
            End If

            comm3 = New SqlClient.SqlCommand
            ' Runs after all slot rows and in the same transaction, so it commits or rolls back
            ' together with them.
            comm3.CommandText = String.Format("exec TORVEREX_compdocdetalle_repartirborra @IdDetalle")
            comm3.Parameters.AddWithValue("@IdDetalle", TxtIdDetalle.Text)
            comm3.Connection = Conn
            comm3.Transaction = tr
            comm3.ExecuteNonQuery()
            ' Me.Close is reached only when every call succeeded; on failure the handler keeps the
            ' form open with its slots intact so the user can retry.
            tr.Commit()
            Cierra_Coneccion()
            Me.Close()

        Catch ex As Exception
            ' After Commit or Rollback a SqlTransaction's Connection is Nothing, so this guard
            ' skips the rollback when the failure came after Commit, e.g. from Cierra_Coneccion or
            ' Me.Close, where Rollback would throw inside the handler.
            If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Finds the budget id of the current obra, opens the area/partida lookup in selection mode and
    ''' copies its answer into the Act fields, clearing them again when the chosen partida is closed
    ''' for consumption.
    ''' </summary>
    Private Sub ButtonAyudaAreaPartida_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaAreaPartida.Click
        ' Buscando el IdPptoTrabajo
        Dim wok As Boolean
        Dim widpptotrabajo As Long

        ' The lookup form receives the budget id through VELTEVIK_LlaveActual and returns area code,
        ' partida and IdDet through VELTEVIK_varstr1, VELTEVIK_varstr2 and VELTEVIK_varnum1.
        Dim FormD5 As New FormBAreaPartidaRec2

        Abre_Coneccion(False)

        Dim micon3 As New SqlClient.SqlCommand
        micon3.CommandText = String.Format("exec TORVEREX_mobras_Editar @Cliente,@Empresa,@Obra")
        micon3.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente & "")
        micon3.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa & "")
        micon3.Parameters.AddWithValue("@Obra", VELTEVIK_Obra & "")
        micon3.Connection = Conn
        Dim lector3 As SqlClient.SqlDataReader

        lector3 = micon3.ExecuteReader
        wok = lector3.Read
        If wok = True Then
            ' A null IdPptoTrabajo becomes 0, and that 0 is still passed to the lookup.
            widpptotrabajo = IIf(DBNull.Value.Equals(lector3("IdPptoTrabajo")), 0, lector3("IdPptoTrabajo"))
            ' The reader and connection are closed on both paths before any dialog or helper runs.
            lector3.Close()
            Cierra_Coneccion()
        Else
            lector3.Close()
            Cierra_Coneccion()
            MsgBox("No encontro Obra.")
            Exit Sub
        End If

        ' Fin buscando IdPptoTrabajo
        VELTEVIK_varstr1 = ""
        ' The return globals are cleared before the dialog opens, so if it sets nothing the Act
        ' fields end up empty with IdDet 0, and Repartir then rejects the empty area code.
        VELTEVIK_varstr2 = ""
        VELTEVIK_varnum1 = 0
        ' This overwrites the shared key with the budget id; this form already copied its own keys
        ' at load.
        VELTEVIK_LlaveActual = widpptotrabajo
        VELTEVIK_AccionActual = "Seleccionar"
        FormD5.ShowDialog()
        TxtCodigoAreaAct.Text = VELTEVIK_varstr1
        TxtPartidaAct.Text = VELTEVIK_varstr2
        TxtIdDetAct.Text = VELTEVIK_varnum1

        ' A rejected partida clears the selection, so the name lookups below run with an empty
        ' code and IdDet 0.
        If CHEQUEA_ASIGNA_PARTIDAS(widpptotrabajo, TxtPartidaAct.Text) = False Then
            MsgBox("Partida Cerrada para consumos. No se puede imputar.")
            TxtCodigoAreaAct.Text = ""
            TxtPartidaAct.Text = ""
            TxtIdDetAct.Text = 0
        End If

        TxtNombreAreaAct.Text = Nombre_de_Area(widpptotrabajo, TxtCodigoAreaAct.Text)
        TxtNombrePartidaAct.Text = Nombre_de_Partida(widpptotrabajo, TxtIdDetAct.Text)

    End Sub


    ''' <summary>
    ''' Moves the current amount into the first free slot and subtracts it from Saldo. Slots 1 to 5
    ''' take the entered amount; slot 6 always takes the whole remaining Saldo.
    ''' </summary>
    Private Sub ButtonRepartir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRepartir.Click
        If TxtCodigoAreaAct.Text = "" Then
            MsgBox("Debe especificar Area/Partida")
            Exit Sub
        End If
        If IsNumeric(TxtCantidadAct.Text) = False Then
            MsgBox("Debe especificar Cantidad valida")
            Exit Sub
        End If
        ' This compares as a number, since IsNumeric has already passed.
        If TxtCantidadAct.Text = 0 Then
            MsgBox("Debe especificar Cantidad distinta de 0")
            Exit Sub
        End If
        ' For example, with Saldo 70.00 an entry of 80 is refused while 70 is accepted and brings
        ' Saldo to 0.
        If CDbl(TxtCantidadAct.Text) > CDbl(TxtSaldo.Text) Then
            MsgBox("Cantidad no puede ser mayor que Saldo.")
            Exit Sub
        End If

        wopcion = wopcion + 1

        ' A slot is free when its CodigoArea is empty, so a slot emptied by Elimina is reused
        ' before later ones: with slots 1 to 3 filled and slot 2 removed, the next amount goes to
        ' slot 2.
        If TxtCodigoArea1.Text = "" Then
            TxtCantidad1.Text = CDbl(TxtCantidadAct.Text)
            TxtCodigoArea1.Text = TxtCodigoAreaAct.Text
            TxtNombreArea1.Text = TxtNombreAreaAct.Text
            TxtPartida1.Text = TxtPartidaAct.Text
            TxtIdDet1.Text = TxtIdDetAct.Text
            TxtNombrePartida1.Text = TxtNombrePartidaAct.Text
            ' Saldo is recomputed through implicit string-to-Double conversion, e.g. "100.00"
            ' minus "30" gives 70.
            TxtSaldo.Text = TxtSaldo.Text - TxtCantidad1.Text
        ElseIf TxtCodigoArea2.Text = "" Then
            TxtCantidad2.Text = CDbl(TxtCantidadAct.Text)
            TxtCodigoArea2.Text = TxtCodigoAreaAct.Text
            TxtNombreArea2.Text = TxtNombreAreaAct.Text
            TxtPartida2.Text = TxtPartidaAct.Text
            TxtIdDet2.Text = TxtIdDetAct.Text
            TxtNombrePartida2.Text = TxtNombrePartidaAct.Text
            TxtSaldo.Text = TxtSaldo.Text - TxtCantidad2.Text
        ElseIf TxtCodigoArea3.Text = "" Then
            TxtCantidad3.Text = CDbl(TxtCantidadAct.Text)
            TxtCodigoArea3.Text = TxtCodigoAreaAct.Text
            TxtNombreArea3.Text = TxtNombreAreaAct.Text
            TxtPartida3.Text = TxtPartidaAct.Text
            TxtIdDet3.Text = TxtIdDetAct.Text
            TxtNombrePartida3.Text = TxtNombrePartidaAct.Text
            TxtSaldo.Text = TxtSaldo.Text - TxtCantidad3.Text
        ElseIf TxtCodigoArea4.Text = "" Then
            TxtCantidad4.Text = CDbl(TxtCantidadAct.Text)
            TxtCodigoArea4.Text = TxtCodigoAreaAct.Text
            TxtNombreArea4.Text = TxtNombreAreaAct.Text
            TxtPartida4.Text = TxtPartidaAct.Text
            TxtIdDet4.Text = TxtIdDetAct.Text
            TxtNombrePartida4.Text = TxtNombrePartidaAct.Text
            TxtSaldo.Text = TxtSaldo.Text - TxtCantidad4.Text
        ElseIf TxtCodigoArea5.Text = "" Then
            TxtCantidad5.Text = CDbl(TxtCantidadAct.Text)
            TxtCodigoArea5.Text = TxtCodigoAreaAct.Text
            TxtNombreArea5.Text = TxtNombreAreaAct.Text
            TxtPartida5.Text = TxtPartidaAct.Text
            TxtIdDet5.Text = TxtIdDetAct.Text
            TxtNombrePartida5.Text = TxtNombrePartidaAct.Text
            TxtSaldo.Text = TxtSaldo.Text - TxtCantidad5.Text
        ElseIf TxtCodigoArea6.Text = "" Then

            ' Slot 6 ignores the entered amount and absorbs the rest: with Saldo 25 and an entry
            ' of 10 it receives 25 and Saldo becomes 0.
            If TxtSaldo.Text <> 0 Then
                MsgBox("A esta Area/Partida se sumara el saldo pendiente de repartir. Si necesita mas areas/partidas para repartir, repita el proceso con esta ultima que acumulara el saldo.")
            End If
            TxtCantidad6.Text = CDbl(TxtSaldo.Text)
            TxtCodigoArea6.Text = TxtCodigoAreaAct.Text
            TxtNombreArea6.Text = TxtNombreAreaAct.Text
            TxtPartida6.Text = TxtPartidaAct.Text
            TxtIdDet6.Text = TxtIdDetAct.Text
            TxtNombrePartida6.Text = TxtNombrePartidaAct.Text
            ' With all six slots used, Repartir stays disabled until ButtonElimina6 frees the last
            ' slot.
            ButtonRepartir.Enabled = False
            TxtSaldo.Text = TxtSaldo.Text - TxtCantidad6.Text

        End If

        ' Grabar is enabled exactly when the whole quantity has been assigned.
        If TxtSaldo.Text = 0 Then
            ButtonGrabar.Enabled = True
        Else
            ButtonGrabar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Returns slot 1's amount to Saldo and empties the slot so Repartir can reuse it; e.g. Saldo 0
    ''' with 30 in the slot becomes 30. On an empty slot this adds 0.
    ''' </summary>
    Private Sub ButtonElimina1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina1.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad1.Text)
        TxtCantidad1.Text = 0
        TxtCodigoArea1.Text = ""
        TxtNombreArea1.Text = ""
        TxtPartida1.Text = ""
        TxtIdDet1.Text = 0
        TxtNombrePartida1.Text = ""

    End Sub

    Private Sub ButtonElimina2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina2.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad2.Text)
        TxtCantidad2.Text = 0
        TxtCodigoArea2.Text = ""
        TxtNombreArea2.Text = ""
        TxtPartida2.Text = ""
        TxtIdDet2.Text = 0
        TxtNombrePartida2.Text = ""
    End Sub

    Private Sub ButtonElimina3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina3.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad3.Text)
        TxtCantidad3.Text = 0
        TxtCodigoArea3.Text = ""
        TxtNombreArea3.Text = ""
        TxtPartida3.Text = ""
        TxtIdDet3.Text = 0
        TxtNombrePartida3.Text = ""
    End Sub

    Private Sub ButtonElimina4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina4.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad4.Text)
        TxtCantidad4.Text = 0
        TxtCodigoArea4.Text = ""
        TxtNombreArea4.Text = ""
        TxtPartida4.Text = ""
        TxtIdDet4.Text = 0
        TxtNombrePartida4.Text = ""
    End Sub

    Private Sub ButtonElimina5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina5.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad5.Text)
        TxtCantidad5.Text = 0
        TxtCodigoArea5.Text = ""
        TxtNombreArea5.Text = ""
        TxtPartida5.Text = ""
        TxtIdDet5.Text = 0
        TxtNombrePartida5.Text = ""
    End Sub

    Private Sub ButtonElimina6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina6.Click
        TxtSaldo.Text = CDbl(TxtSaldo.Text) + CDbl(TxtCantidad6.Text)
        TxtCantidad6.Text = 0
        TxtCodigoArea6.Text = ""
        TxtNombreArea6.Text = ""
        TxtPartida6.Text = ""
        TxtIdDet6.Text = 0
        TxtNombrePartida6.Text = ""
        ' Slot 6 is free again, so the Repartir that filling it disabled is enabled once more.
        ButtonRepartir.Enabled = True
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim FormY5 As New FormAAyuda
        ' VELTEVIK_LlaveActual is reused to tell the help form which screen it is for. This form
        ' already copied its own key at load.
        VELTEVIK_LlaveActual = "FormECompraDocRepartir"
        ' The help form is shown modeless, so this form stays usable while it is open.
        FormY5.Show()
    End Sub
End Class
