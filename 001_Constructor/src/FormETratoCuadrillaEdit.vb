' Loads one crew piece-work entry by its id through a stored procedure, lets the user edit the
' person's names, RUT, ficha, role, notes and result, and saves or deletes the entry through two
' more stored procedures. On load the shared keys are copied, the fields are cleared and then
' filled, and the id, ficha and result are snapshotted. The save button checks the required fields
' and, unless that snapshot is unchanged, checks for a duplicate ficha before calling Grabar.
' Option Compare Text makes every = on strings here case-insensitive, so a ficha changed only in
' letter case still counts as unchanged. The ficha picker and help forms exchange data with this
' form only through the shared VELTEVIK_ variables.
Option Compare Text
Imports System.Windows.Forms.DataGridViewCellStyle
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Newtonsoft
''' <summary>
''' Edit form for one crew piece-work entry. Its inputs arrive through the shared VELTEVIK_ variables
''' rather than constructor arguments.
''' </summary>
Public Class FormETratoCuadrillaEdit

    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public fechaCuadrilla As String
    ''' <summary>
    ''' Values exactly as Llena_Campos put them in the text boxes; they stay empty when no row is
    ''' read, so the unchanged test in ButtonGrabar_Click then never matches.
    ''' </summary>
    Private idOriginal As String = ""
    Private fichaOriginal As String = ""
    Private resultadoOriginal As String = ""



    Private Sub FormERemMovPersonal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormERemMovPersonal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Also runs after the Me.Close calls that end a successful save or delete.
        ClearMemory()

    End Sub

    Private Sub FormERemMovPersonal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The caller must set VELTEVIK_AccionActual, VELTEVIK_LlaveActual (entry id) and VELTEVIK_LlaveActual2
        ' (crew date) before showing the form. They are copied here because other buttons
        ' overwrite the shared keys later.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdTratero.Text = VELTEVIK_LlaveActual
        fechaCuadrilla = VELTEVIK_LlaveActual2

        ' Clearing comes first so any field the row does not supply stays blank; TxtIdTratero is
        ' not cleared, so the id copied above survives.
        Inicia_campos()
        Llena_Campos()

    End Sub
    Private Sub Inicia_campos()

        TxtNotas1.Text = ""
        TxtNotas.Text = ""
        txtApellido1.Text = ""
        txtApellido2.Text = ""
        TxtNombres.Text = ""
        TxtRut.Text = ""
        TxtCargo1.Text = ""
        TxtNotas1.Text = ""
        TxtCresultado.Text = ""

    End Sub

    ''' <summary>
    ''' Queries only when an id is present and uses just the first row returned; each NULL column
    ''' becomes "", so a NULL Apellido2 shows as an empty box.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim Ds_TableTmp As New DataSet
        Dim Cm_Select_TableTmp As SqlClient.SqlCommand

        '' Seleecciona datos de la Tabla
        If TxtIdTratero.Text <> "" Then


            Abre_Coneccion(False)


            Cm_Select_TableTmp = New SqlClient.SqlCommand
            Cm_Select_TableTmp.CommandText = "exec TORVEREX_TratoCuadrilla_Editar @IdTratero"
            Cm_Select_TableTmp.Parameters.AddWithValue("@IdTratero", TxtIdTratero.Text)
            Cm_Select_TableTmp.Connection = Conn

            Dim dr As SqlClient.SqlDataReader
            dr = Cm_Select_TableTmp.ExecuteReader()

            If dr.Read() Then

                TxtIdTratero.Text = IIf(System.DBNull.Value.Equals(dr("IdTratero")), "", dr("IdTratero"))
                txtApellido1.Text = IIf(System.DBNull.Value.Equals(dr("Apellido1")), "", dr("Apellido1"))
                txtApellido2.Text = IIf(System.DBNull.Value.Equals(dr("Apellido2")), "", dr("Apellido2"))
                TxtNombres.Text = IIf(System.DBNull.Value.Equals(dr("Nombres")), "", dr("Nombres"))
                TxtRut.Text = IIf(System.DBNull.Value.Equals(dr("Rut")), "", dr("Rut"))
                TxtNficha.Text = IIf(System.DBNull.Value.Equals(dr("Nficha")), "", dr("Nficha"))
                TxtCargo1.Text = IIf(System.DBNull.Value.Equals(dr("Cargo1")), "", dr("Cargo1"))

                TxtNotas.Text = IIf(System.DBNull.Value.Equals(dr("Notas")), "", dr("Notas"))

                TxtCresultado.Text = IIf(System.DBNull.Value.Equals(dr("Cresultado")), "", dr("Cresultado"))
                ' Taken after filling, so a NULL ficha is snapshotted as "", matching what the box
                ' shows.
                idOriginal = TxtIdTratero.Text
                fichaOriginal = TxtNficha.Text
                resultadoOriginal = TxtCresultado.Text


            End If

            dr.Close()
            Cierra_Coneccion()

        End If


    End Sub
    ''' <summary>
    ''' Sends every field to the save procedure; the connection is closed on both paths, but the
    ''' form closes only on success, so after an error the user can correct and retry.
    ''' </summary>
    Private Sub Grabar()
        Try

            Abre_Coneccion(False)

            '' llamada al procedimiento para grabar TratoCuadrilla
            Dim Cmm As New SqlClient.SqlCommand("TORVEREX_TratoCuadrillaCab_Grabar", Conn)

            '' Declaramos el tipo de comando que vamos a ejecutar
            '' en este caso un Procedimiento Almacenado
            Cmm.CommandType = CommandType.StoredProcedure

            '' Declaramos los parametros normales
            Dim Prm1 As New SqlClient.SqlParameter("@IdTratero", SqlDbType.BigInt)
            ' Val reads the leading number of the text, so "" gives 0 and "12abc" gives 12.
            Prm1.Value = Val(TxtIdTratero.Text)
            Cmm.Parameters.Add(Prm1)


            Dim Prm2 As New SqlClient.SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            ' Client, company and site come from the shared session values, not from this form.
            Prm2.Value = VELTEVIK_Cliente
            Cmm.Parameters.Add(Prm2)

            Dim Prm3 As New SqlClient.SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            Prm3.Value = VELTEVIK_Empresa
            Cmm.Parameters.Add(Prm3)


            Dim Prm4 As New SqlClient.SqlParameter("@Obra", SqlDbType.VarChar, 10)
            Prm4.Value = VELTEVIK_Obra
            Cmm.Parameters.Add(Prm4)

            Dim Prm20 As New SqlClient.SqlParameter("@IdPer", SqlDbType.BigInt)
            ' TxtidPer is filled only by the ficha picker, so without a pick this sends Val("") =
            ' 0.
            Prm20.Value = Val(TxtidPer.Text)
            Cmm.Parameters.Add(Prm20)

            Dim Prm5 As New SqlClient.SqlParameter("@NFicha", SqlDbType.VarChar, 10)
            Prm5.Value = TxtNficha.Text
            Cmm.Parameters.Add(Prm5)

            Dim Prm6 As New SqlClient.SqlParameter("@Notas", SqlDbType.VarChar, 50)
            Prm6.Value = TxtNotas1.Text
            Cmm.Parameters.Add(Prm6)

            Dim Prm7 As New SqlClient.SqlParameter("@Apellido1", SqlDbType.VarChar, 20)
            Prm7.Value = txtApellido1.Text
            Cmm.Parameters.Add(Prm7)

            Dim Prm8 As New SqlClient.SqlParameter("@Apellido2", SqlDbType.VarChar, 20)
            Prm8.Value = txtApellido2.Text
            Cmm.Parameters.Add(Prm8)

            Dim Prm9 As New SqlClient.SqlParameter("@Nombres", SqlDbType.VarChar, 20)
            Prm9.Value = TxtNombres.Text
            Cmm.Parameters.Add(Prm9)

            Dim Prm10 As New SqlClient.SqlParameter("@Rut", SqlDbType.VarChar, 30)
            Prm10.Value = TxtRut.Text
            Cmm.Parameters.Add(Prm10)

            Dim Prm11 As New SqlClient.SqlParameter("@cargo1", SqlDbType.VarChar, 50)
            Prm11.Value = TxtCargo1.Text
            Cmm.Parameters.Add(Prm11)

            Dim Prm12 As New SqlClient.SqlParameter("@Cresultado", SqlDbType.VarChar, 20)
            Prm12.Value = TxtCresultado.Text
            Cmm.Parameters.Add(Prm12)

            Dim Prm13 As New SqlClient.SqlParameter("@Fecha", SqlDbType.VarChar, 10)
            ' Sent as given, while validaexiste turns a Nothing date into "".
            Prm13.Value = fechaCuadrilla
            Cmm.Parameters.Add(Prm13)


            Cmm.ExecuteReader()

            Cierra_Coneccion()

            Me.Close()


        Catch ex As Exception

            Cierra_Coneccion()
            MsgBox(ex.ToString)

        End Try
    End Sub


    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Errores stays True only while every check passes; each failed check shows its own
        ' message and sets it False, so one click can raise several messages.
        Dim Errores As Boolean
        Errores = True



        If txtApellido1.Text = "" Then
            MsgBox("Apellidos no válido.")
            Errores = False
        End If

        If TxtNficha.Text = "" Then
            MsgBox("Numero de ficha no válido.")
            Errores = False
        End If
        If TxtRut.Text = "" Then
            MsgBox("Rut No valido.")
            Errores = False
        End If
        ' This hits the database even when earlier checks already failed. It returns False after
        ' an error, so a failed lookup does not block the save. It is skipped when an existing
        ' entry is saved with its id, ficha and CResultado unchanged.
        If Not (TxtIdTratero.Text <> "" AndAlso TxtIdTratero.Text = idOriginal AndAlso TxtNficha.Text = fichaOriginal AndAlso TxtCresultado.Text = resultadoOriginal) AndAlso validaexiste() Then
            MsgBox("Numero de Ficha ya existe")
            Errores = False
        End If

        ' Grabar runs only when no check failed.
        If Errores = True Then
            Grabar()
        End If
    End Sub

    ''' <summary>
    ''' Reports True when the exists procedure returns at least one row; the row's content is not
    ''' read.
    ''' </summary>
    Private Function validaexiste() As Boolean
        Dim retorno As Boolean = False
        Try


            Abre_Coneccion(False)


            Dim Cm_Select_TableTmp As SqlClient.SqlCommand
            Cm_Select_TableTmp = New SqlClient.SqlCommand
            Cm_Select_TableTmp.CommandText = "exec torverex_tratocuadrilla_existe @Cliente, @Empresa, @NFicha, @Fecha, @Cresultado"
            ' If(x, "") sends "" in place of a Nothing session value.
            Cm_Select_TableTmp.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            Cm_Select_TableTmp.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            Cm_Select_TableTmp.Parameters.AddWithValue("@NFicha", TxtNficha.Text)
            Cm_Select_TableTmp.Parameters.AddWithValue("@Fecha", If(fechaCuadrilla, ""))
            Cm_Select_TableTmp.Parameters.AddWithValue("@Cresultado", TxtCresultado.Text)
            Cm_Select_TableTmp.Connection = Conn


            Dim dr3 As SqlClient.SqlDataReader
            dr3 = Cm_Select_TableTmp.ExecuteReader()

            If dr3.Read() Then
                retorno = True
            End If


        Catch ex As Exception
            ' After an error the function still returns False, and Finally closes the connection.
            MsgBox(ex.ToString)

        Finally

            Cierra_Coneccion()


        End Try

        ' Assigning the function name sets its return value.
        validaexiste = retorno

    End Function

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim Formulario As New FormAAyuda()
        ' Tells the help form which screen it was opened from; this overwrites the shared key,
        ' which is why Load copied it first.
        VELTEVIK_LlaveActual = "FormETratoCuadrillaEdit"
        ' Opened without waiting, so this form stays usable.
        Formulario.Show()

    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click

        ' Only an explicit No cancels the delete.
        If (MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo)) = MsgBoxResult.No Then
            Exit Sub
        End If

        '' Abre Coneccion

        Try


            Abre_Coneccion(False)


            ''llamada al procedimiento para eliminar TratoCuadrilla

            Dim EliCmm As New SqlClient.SqlCommand("TORVEREX_TratoCuadrillaCab_Eliminar", Conn)


            '' Declaramos el tipo de comando que vamos a ejecutar
            '' en este caso un Procedimiento Almacenado
            EliCmm.CommandType = CommandType.StoredProcedure


            ''Declaramos los parametros normales
            Dim EliPrm1 As New SqlClient.SqlParameter("@IdMovp", SqlDbType.Int)
            ' Deletes by the id currently in the box, which the ficha picker may have replaced;
            ' Val("") sends 0.
            EliPrm1.Value = Val(TxtIdTratero.Text)
            EliCmm.Parameters.Add(EliPrm1)

            EliCmm.ExecuteReader()


            Cierra_Coneccion()

            ' The form closes only after a successful delete; on error it stays open with the
            ' message shown.
            Me.Close()

        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the ficha picker in select mode with the current RUT as a filter, and afterwards
    ''' copies the shared slots back into the fields.
    ''' </summary>
    Private Sub ButtonAyudaFichas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaFichas.Click

        Dim Formulario As New FormBRemFicha()
        ' All shared slots are reset first so no value from an earlier screen is read back as a
        ' pick.
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Bloquea_Mes"
        VELTEVIK_LlaveActual2 = 0
        VELTEVIK_LlaveActual3 = TxtRut.Text
        VELTEVIK_LlaveActual4 = ""
        VELTEVIK_LlaveActual5 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual7 = ""
        VELTEVIK_LlaveActual8 = ""
        VELTEVIK_LlaveActual9 = ""
        VELTEVIK_LlaveActual10 = ""
        ' ShowDialog waits until the picker closes, so the copy below sees its results.
        Formulario.ShowDialog()

        ' Copied back whatever the picker did: a slot it leaves untouched returns as set above, so
        ' the id becomes 0, LlaveActual3 returns the RUT into txtApellido1, and the rest become
        ' "". The snapshot fields are not updated here.
        TxtIdTratero.Text = VELTEVIK_LlaveActual2
        txtApellido1.Text = VELTEVIK_LlaveActual3
        txtApellido2.Text = VELTEVIK_LlaveActual4
        TxtNombres.Text = VELTEVIK_LlaveActual5
        TxtRut.Text = VELTEVIK_LlaveActual6
        TxtCargo1.Text = VELTEVIK_LlaveActual7
        TxtidPer.Text = VELTEVIK_LlaveActual8
        TxtNficha.Text = VELTEVIK_LlaveActual9
        TxtCresultado.Text = VELTEVIK_LlaveActual10

    End Sub
End Class
