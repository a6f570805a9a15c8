' Edits one personnel movement record. On load it takes the movement and employee keys from shared
' VELTEVIK_ variables, clears the inputs, then refills them from TORVEREX_RemMovPersonal_Editar.
' Two lookup dialogs exchange values with the form through the same shared variables, which are
' set before ShowDialog and read back after it returns. Saving and deleting each run a stored
' procedure on the shared Conn, closing it on success and on error. They close the form only on
' success and are refused while the period state equals aEstadoPeriodo(1).
Option Compare Text
Public Class FormERemMovPersonal
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Private Sub FormERemMovPersonal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub FormERemMovPersonal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ClearMemory also runs when the form closes itself after a successful save or delete.
        ClearMemory()
    End Sub

    Private Sub FormERemMovPersonal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The keys are copied before Inicia_campos, which leaves TxtIdMovp and TxtIdFicha as they
        ' are. Llena_Campos then needs both: TxtIdFicha decides whether to load, and TxtIdMovp is
        ' the lookup key.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdMovp.Text = VELTEVIK_LlaveActual
        TxtIdFicha.Text = VELTEVIK_LlaveActual2
        Inicia_campos()
        Llena_Campos()

        ' Delete is available only when Valida_Usuario returns True for these arguments, and
        ' saving has no such check.
        ButtonEliminar.Enabled = Valida_Usuario("L22", 4)

        Label8.Text = VELTEVIK_NombreIdPersona

    End Sub

    ''' <summary>
    ''' Empties the editable fields and sets both date pickers to VELTEVIK_Fecha, so a blank record
    ''' starts on that date. For an existing record, Llena_Campos overwrites these defaults.
    ''' </summary>
    Private Sub Inicia_campos()
        TxtIdMov.Text = ""
        TxtDescripcionMov.Text = ""
        DTPFDesde.Text = VELTEVIK_Fecha
        DTPFHasta.Text = VELTEVIK_Fecha
        TxtNotas.Text = ""

        txtApellido1.Text = ""
        txtApellido2.Text = ""
        TxtNombres.Text = ""
        TxtRut.Text = ""

    End Sub

    Private Sub Llena_Campos()
        Dim Comando As SqlClient.SqlCommand
        Dim Lector As SqlClient.SqlDataReader
        Dim Registro As New DataSet

        ' When TxtIdFicha is empty nothing is queried and the defaults stay. Only the first row
        ' returned is used, and when no row comes back the defaults also stay.
        If Not TxtIdFicha.Text = "" Then
            Abre_Coneccion(False)
            Comando = New SqlClient.SqlCommand
            Comando.CommandText = "exec TORVEREX_RemMovPersonal_Editar @IdMovp"
            Comando.Parameters.AddWithValue("@IdMovp", TxtIdMovp.Text)
            Comando.Connection = Conn
            Lector = Comando.ExecuteReader
            If Lector.Read Then
                ' IIf evaluates both branches before choosing. A null date gives the string
                ' "01/01/1900", which is converted to a Date when assigned to Value.
                DTPFDesde.Value = IIf(DBNull.Value.Equals(Lector("FDesde")), "01/01/1900", Lector("FDesde"))
                DTPFHasta.Value = IIf(DBNull.Value.Equals(Lector("FHasta")), "01/01/1900", Lector("FHasta"))
                TxtDescripcionMov.Text = IIf(DBNull.Value.Equals(Lector("DescripcionMov")), "", Lector("DescripcionMov"))
                TxtNotas.Text = IIf(DBNull.Value.Equals(Lector("Notas")), "", Lector("Notas"))
                ' TxtIdFicha is replaced by the stored value, so a later save sends the record's
                ' own employee key.
                TxtIdFicha.Text = IIf(DBNull.Value.Equals(Lector("IdFicha")), "", Lector("IdFicha"))
                TxtIdMov.Text = IIf(DBNull.Value.Equals(Lector("IdMov")), "", Lector("IdMov"))
                txtApellido1.Text = IIf(DBNull.Value.Equals(Lector("Apellido1")), "", Lector("Apellido1"))
                txtApellido2.Text = IIf(DBNull.Value.Equals(Lector("Apellido2")), "", Lector("Apellido2"))
                TxtNombres.Text = IIf(DBNull.Value.Equals(Lector("Nombres")), "", Lector("Nombres"))
                TxtRut.Text = IIf(DBNull.Value.Equals(Lector("Rut")), "", Lector("Rut"))

            End If
            Lector.Close()
            Cierra_Coneccion()
        End If
    End Sub

    ''' <summary>
    ''' Sends every field to TORVEREX_RemMovPersonal_Grabar as typed stored-procedure parameters, so
    ''' the values are never spliced into SQL text.
    ''' </summary>
    Private Sub Grabar()
        Try
            Abre_Coneccion(False)

            Dim Comando As New SqlClient.SqlCommand("TORVEREX_RemMovPersonal_Grabar", Conn)
            Dim parIdMovp As SqlClient.SqlParameter
            Dim parIdFicha As SqlClient.SqlParameter
            Dim parIdMov As SqlClient.SqlParameter
            Dim parDescripcionMov As SqlClient.SqlParameter
            Dim parFDesde As SqlClient.SqlParameter
            Dim parFHasta As SqlClient.SqlParameter
            Dim parNotas As SqlClient.SqlParameter
            Dim parApellido1 As SqlClient.SqlParameter
            Dim parApellido2 As SqlClient.SqlParameter
            Dim parNombres As SqlClient.SqlParameter
            Dim parRut As SqlClient.SqlParameter

            Comando.CommandType = CommandType.StoredProcedure

            parIdMovp = New SqlClient.SqlParameter("@IdMovP", SqlDbType.Int)
            ' Val reads only leading digits. An empty TxtIdMovp sends 0, and "15x" sends 15.
            parIdMovp.Value = Val(TxtIdMovp.Text)
            Comando.Parameters.Add(parIdMovp)

            parIdFicha = New SqlClient.SqlParameter("@IdFicha", SqlDbType.Int)
            parIdFicha.Value = Val(TxtIdFicha.Text)
            Comando.Parameters.Add(parIdFicha)

            ' For these variable-length parameters, text longer than the declared size is cut to
            ' that size when sent. For example, a 6-character code arrives as its first 4
            ' characters.
            parIdMov = New SqlClient.SqlParameter("@IdMov", SqlDbType.VarChar, 4)
            parIdMov.Value = TxtIdMov.Text
            Comando.Parameters.Add(parIdMov)

            parDescripcionMov = New SqlClient.SqlParameter("@DescripcionMov", SqlDbType.VarChar, 100)
            parDescripcionMov.Value = TxtDescripcionMov.Text
            Comando.Parameters.Add(parDescripcionMov)

            parFDesde = New SqlClient.SqlParameter("@FDesde", SqlDbType.VarChar, 10)
            parFDesde.Value = DTPFDesde.Value
            Comando.Parameters.Add(parFDesde)

            parFHasta = New SqlClient.SqlParameter("@FHasta", SqlDbType.VarChar, 10)
            parFHasta.Value = DTPFHasta.Value
            Comando.Parameters.Add(parFHasta)

            parNotas = New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 200)
            parNotas.Value = TxtNotas.Text
            Comando.Parameters.Add(parNotas)

            parApellido1 = New SqlClient.SqlParameter("@Apellido1", SqlDbType.VarChar, 50)
            parApellido1.Value = txtApellido1.Text
            Comando.Parameters.Add(parApellido1)

            parApellido2 = New SqlClient.SqlParameter("@Apellido2", SqlDbType.VarChar, 50)
            parApellido2.Value = txtApellido2.Text
            Comando.Parameters.Add(parApellido2)

            parNombres = New SqlClient.SqlParameter("@Nombres", SqlDbType.VarChar, 50)
            parNombres.Value = TxtNombres.Text
            Comando.Parameters.Add(parNombres)

            parRut = New SqlClient.SqlParameter("@Rut", SqlDbType.VarChar, 30)
            parRut.Value = TxtRut.Text
            Comando.Parameters.Add(parRut)

            Comando.ExecuteNonQuery()

            Cierra_Coneccion()

            ' Reached only after ExecuteNonQuery succeeds. On an exception the form stays open
            ' with the entered values, and the full exception text is shown.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' Under Option Compare Text this comparison ignores case when both sides are strings. The
        ' same check guards deleting.
        If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede Grabar")
            Exit Sub
        End If

        ' Each failed check shows its own message before the single exit. For example, an empty
        ' code plus an empty first surname gives two messages and no save.
        Dim FValido As Boolean = True
        If TxtIdMov.Text = "" Then
            MsgBox("Código No válido.")
            FValido = False
        End If

        If TxtDescripcionMov.Text = "" Then
            MsgBox("Nombre no válido.")
            FValido = False
        End If

        If txtApellido1.Text = "" Then
            MsgBox("Apellidos no válido.")
            FValido = False
        End If

        If Not FValido Then
            Exit Sub
        End If
        Grabar()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim Ayu As New FormAAyuda
        ' The help form opens modeless. Setting the shared key here overwrites the value that Load
        ' read, which this form no longer needs.
        VELTEVIK_LlaveActual = "FormERemMovPersonal"
        Ayu.Show()
    End Sub


    Private Sub ButtonAyudaCResultados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCResultados.Click
        Dim AyudaMov As New FormBGlosas1
        VELTEVIK_varstr1 = ""
        ' FormBGlosas1 reads these shared values. ShowDialog blocks until it closes, so the lines
        ' below see whatever it left.
        VELTEVIK_LlaveActual = 6
        VELTEVIK_AccionActual = "Seleccionar"
        AyudaMov.ShowDialog()

        ' The code comes back in VELTEVIK_varstr2 and the description in VELTEVIK_varstr1. Only VELTEVIK_varstr1
        ' is cleared beforehand.
        TxtIdMov.Text = VELTEVIK_varstr2
        TxtDescripcionMov.Text = VELTEVIK_varstr1

    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        If VELTEVIK_EstadoPeriodoRem = aEstadoPeriodo(1) Then
            MsgBox("Periodo Cerrado. No se puede eliminar")
            Exit Sub
        End If

        ' With vbYesNo the only other answer is Yes, which goes on to delete.
        If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)

            Dim Comando As New SqlClient.SqlCommand("TORVEREX_RemMovPersonal_Eliminar", Conn)
            Dim parIdMovp As SqlClient.SqlParameter

            Comando.CommandType = CommandType.StoredProcedure
            parIdMovp = New SqlClient.SqlParameter("@IdMovp", SqlDbType.Int)
            ' Uses the same Val conversion as Grabar, so an empty key sends 0.
            parIdMovp.Value = Val(TxtIdMovp.Text)
            Comando.Parameters.Add(parIdMovp)
            Comando.ExecuteNonQuery()

            Cierra_Coneccion()
            ' Closes only after the procedure succeeds. An error leaves the form open and shows
            ' the exception text.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyudaFichas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFichas.Click
        Dim AyudaDFamily As New FormBRemFicha

        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Bloquea_Mes"
        ' The shared keys serve as input and output: the current Rut goes in, and the employee's
        ' key, names and Rut come back. Unless the dialog sets VELTEVIK_LlaveActual2, the employee key
        ' becomes 0.
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = TxtRut.Text
        VELTEVIK_LlaveActual4 = ""
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_LlaveActual6 = ""

        AyudaDFamily.ShowDialog()

        ' All five fields are overwritten, whether or not the dialog changed the keys. A key the
        ' dialog leaves alone returns the value set above, so TxtRut would receive
        ' VELTEVIK_LlaveActual6 as cleared above rather than its previous text.
        TxtIdFicha.Text = VELTEVIK_LlaveActual2
        txtApellido1.Text = VELTEVIK_LlaveActual3
        txtApellido2.Text = VELTEVIK_LlaveActual4
        TxtNombres.Text = VELTEVIK_LlaveActual5
        TxtRut.Text = VELTEVIK_LlaveActual6

    End Sub

End Class
