' Edits one packing unit of a resource. On load it copies the shared key globals into its own
' fields, resets the inputs, disables saving when the user check fails and, for an existing key,
' fills unit, factor and price from a stored procedure. Saving checks the inputs, writes them
' through a save procedure and, for an existing record whose factor was unlocked, runs a second
' procedure that corrects the resource factor. Option Compare Text makes the string comparisons
' here ignore case, so "kg" and "KG" count as the same unit.
Option Compare Text
Public Class FormERecUnidades

    ''' <summary>
    ''' An empty MOD_LlaveActual marks a new record. MOD_LlaveActual2 is sent as the resource id to
    ''' every procedure, and MOD_LlaveActual3 is the base unit shown in LblUnidad and compared at
    ''' save.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual As Object
    Public MOD_LlaveActual2 As Object
    Public MOD_LlaveActual3 As Object
    
    Private Sub FormERecUnidades_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormERecUnidades_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the close that follows a successful save.
        ClearMemory()
    End Sub
    
    ''' <summary>
    ''' The VELTEVIK_ globals are copied into MOD_ fields first. The help buttons overwrite
    ''' VELTEVIK_LlaveActual later, and Inicia_campos reads MOD_LlaveActual to decide whether the factor
    ''' is locked.
    ''' </summary>
    Private Sub FormERecUnidades_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        MOD_LlaveActual = VELTEVIK_LlaveActual
        MOD_LlaveActual2 = VELTEVIK_LlaveActual2
        MOD_LlaveActual3 = VELTEVIK_LlaveActual3
        LblRecurso.Text = VELTEVIK_LlaveActual4
        LblUnidad.Text = VELTEVIK_LlaveActual3
        Inicia_campos()
        Inicia_Usuario()
        Llena_Campos()

    End Sub
    ''' <summary>
    ''' Resets the inputs to a blank unit and zero factor and price. The factor can be edited only
    ''' for a new record, so an existing factor changes only after ButtonReparaFactor unlocks it.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtUniEmbalaje.Text = ""
        TxtFactor.Text = 0
        TxtPrecio.Text = 0
        If (MOD_LlaveActual = "") Then
            TxtFactor.ReadOnly = False
        Else
            TxtFactor.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' For an existing record, reads the row by client, company, resource and unit, and only the
    ''' first row is used. Without a key, or when no row comes back, the values from Inicia_campos
    ''' stay.
    ''' </summary>
    Private Sub Llena_Campos()
        If (MOD_LlaveActual <> "") Then
            Abre_Coneccion(False)
            Dim SQLcmd1 As New SqlClient.SqlCommand
            SQLcmd1.CommandText = "exec TORVEREX_mrecunidades_editar @p1,@p2,@p3,@p4"
            SQLcmd1.Parameters.AddWithValue("@p1", VELTEVIK_Cliente & "")
            SQLcmd1.Parameters.AddWithValue("@p2", VELTEVIK_Empresa & "")
            SQLcmd1.Parameters.AddWithValue("@p3", CStr(MOD_LlaveActual2) & "")
            SQLcmd1.Parameters.AddWithValue("@p4", CStr(MOD_LlaveActual) & "")
            SQLcmd1.Connection = Conn
            Dim Leer1 As SqlClient.SqlDataReader = SQLcmd1.ExecuteReader()
            If Leer1.Read = True Then
                TxtUniEmbalaje.Text = IIf(DBNull.Value.Equals(Leer1("UniEmbalaje")), "", Leer1("UniEmbalaje"))
                TxtFactor.Text = IIf(DBNull.Value.Equals(Leer1("Factor")), "", Leer1("Factor"))
                TxtPrecio.Text = IIf(DBNull.Value.Equals(Leer1("Precio")), "", Leer1("Precio"))
                ' formatea decimales dos
                TxtFactor.Text = CDbl(TxtFactor.Text).ToString("N2")
                TxtPrecio.Text = CDbl(TxtPrecio.Text).ToString("N2")


            End If
            Leer1.Close()
            Cierra_Coneccion()
        Else


        End If
    End Sub
    
    Private Sub ButtonGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Non-numeric entries become 0 before validation, so a blank factor is caught by the zero
        ' check below instead of reaching CDbl.
        If IsNumeric(TxtPrecio.Text) = False Then TxtPrecio.Text = 0
        If IsNumeric(TxtFactor.Text) = False Then TxtFactor.Text = 0
        If TxtUniEmbalaje.Text = "" Then
            MsgBox("Debe agregar Unidad de Embalaje.")
        Else
            If CDbl(TxtFactor.Text) = 0 Then
                MsgBox("Factor no puede ser valor 0.")
            Else
                ' A factor of 1 is questioned only when the packing unit differs from the base
                ' unit. With base KG, packing unit BOX and factor 1, the user is asked; with
                ' packing unit kg and factor 1, saving goes ahead because the comparison ignores
                ' case.
                If (MOD_LlaveActual3 <> TxtUniEmbalaje.Text) And CDbl(TxtFactor.Text) = 1 Then
                    If MsgBox("Factor no debe ser igual a 1. ¿  Desea continuar ?", vbYesNo) = vbNo Then
                        Exit Sub
                    End If
                End If
                Try
                    Abre_Coneccion(False)
                    Dim SQLcmd1 As New SqlClient.SqlCommand("TORVEREX_mrecunidades_Grabar", Conn)
                    SQLcmd1.CommandType = CommandType.StoredProcedure
                    ' Identifiers are typed as VarChar of length 10 or 20, and factor and price as
                    ' Money, so the values reach the procedure in those types.
                    Dim parCliente As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                    parCliente.Value = VELTEVIK_Cliente
                    SQLcmd1.Parameters.Add(parCliente)
                    Dim parEmpresa As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                    parEmpresa.Value = VELTEVIK_Empresa
                    SQLcmd1.Parameters.Add(parEmpresa)
                    Dim parIdRec As New SqlClient.SqlParameter("@idRec", SqlDbType.VarChar, 20)
                    parIdRec.Value = MOD_LlaveActual2
                    SQLcmd1.Parameters.Add(parIdRec)
                    Dim parUnidad As New SqlClient.SqlParameter("@uniembalaje", SqlDbType.VarChar, 20)
                    parUnidad.Value = TxtUniEmbalaje.Text
                    SQLcmd1.Parameters.Add(parUnidad)
                    Dim parFactor As New SqlClient.SqlParameter("@factor", SqlDbType.Money)
                    parFactor.Value = CDbl(TxtFactor.Text)
                    SQLcmd1.Parameters.Add(parFactor)
                    Dim parPrecio As New SqlClient.SqlParameter("@precio", SqlDbType.Money)
                    parPrecio.Value = CDbl(TxtPrecio.Text)
                    SQLcmd1.Parameters.Add(parPrecio)
                    Dim Leer As SqlClient.SqlDataReader = SQLcmd1.ExecuteReader()
                    Cierra_Coneccion()
                    ' Inicia_campos locks the factor of every existing record. This correction
                    ' therefore runs only after ButtonReparaFactor has unlocked it, and never for
                    ' a new record.
                    If (MOD_LlaveActual <> "") And TxtFactor.ReadOnly = False Then
                        ' corrige factor recurso ( actualiza factoresultante distribucion.
                        Try
                            Abre_Coneccion(False)
                            Dim SQLcmd11 As New SqlClient.SqlCommand("TORVEREX_UTIL_CORRIGE_FACTORRECURSO", Conn)
                            SQLcmd11.CommandType = CommandType.StoredProcedure
                            ' CommandTimeout is in seconds, so 5000 allows about 83 minutes before
                            ' the call gives up.
                            SQLcmd11.CommandTimeout = 5000
                            Dim parCliente1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                            parCliente1.Value = VELTEVIK_Cliente
                            SQLcmd11.Parameters.Add((parCliente1))
                            Dim parEmpresa1 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                            parEmpresa1.Value = VELTEVIK_Empresa
                            SQLcmd11.Parameters.Add(parEmpresa1)
                            Dim parIdRec1 As New SqlClient.SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                            parIdRec1.Value = MOD_LlaveActual2
                            SQLcmd11.Parameters.Add(parIdRec1)
                            Dim parUnidad1 As New SqlClient.SqlParameter("@Unidad", SqlDbType.VarChar, 20)
                            parUnidad1.Value = TxtUniEmbalaje.Text
                            SQLcmd11.Parameters.Add(parUnidad1)
                            Dim parFactor1 As New SqlClient.SqlParameter("@Factor", SqlDbType.Money)
                            parFactor1.Value = CDbl(TxtFactor.Text)
                            SQLcmd11.Parameters.Add(parFactor1)
                            Dim Leer11 As SqlClient.SqlDataReader = SQLcmd11.ExecuteReader()
                            Cierra_Coneccion()
                            MsgBox("Proceso Terminado.")

                        Catch ex As Exception
                            MsgBox(ex.ToString)
                        End Try

                    End If
                    ' If the save throws, the outer Catch skips this close and the form stays
                    ' open. A failure in the correction is reported by its own Catch, and the form
                    ' still closes.
                    Me.Close()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        End If
    End Sub

    Private Sub ButtonAyudaUnidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidad.Click
        Dim Formularioconsulta2 As New FormBGlosas
        ' The chosen unit comes back through VELTEVIK_varstr1. It is cleared first so a value from an
        ' earlier selection is not read back.
        VELTEVIK_varstr1 = ""
        VELTEVIK_LlaveActual = 2
        VELTEVIK_AccionActual = "Seleccionar"
        ' ShowDialog blocks until the picker closes, so the global is read only afterwards. When
        ' nothing is chosen it stays empty and the unit box is cleared.
        Formularioconsulta2.ShowDialog()
        TxtUniEmbalaje.Text = VELTEVIK_varstr1
    End Sub

    Private Sub Inicia_Usuario()
        ' Save stays enabled only when Valida_Usuario returns True for these arguments. Viewing
        ' and the help buttons still work either way.
        If Valida_Usuario("B9", 3) = False Then
            ButtonGrabar.Enabled = False
        End If
    End Sub
    

    Private Sub ButtonReparaFactor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonReparaFactor.Click
        ' Unlocks the factor of an existing record, so the next save also runs the factor
        ' correction procedure.
        TxtFactor.ReadOnly = False
        MsgBox("Agregar nuevo factor y grabar.")
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f As New FormAAyuda
        ' The form name goes through the shared key global. MOD_LlaveActual keeps its value
        ' because Load already copied it, and the help form opens without blocking this one.
        VELTEVIK_LlaveActual = "FormERecUnidades"
        f.Show()
    End Sub
End Class
