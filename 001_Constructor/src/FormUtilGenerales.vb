' Utility screen for bulk corrections to master data: replacing a person, a resource, a resource
' unit, a unit factor, a user, an area code, a result center, a resource class or the current obra
' code. Each tab's lookup buttons clear shared VELTEVIK_ globals, open a selection dialog modally
' and copy the chosen values back into text boxes. The tab's save button checks those boxes, opens
' the shared Conn through Abre_Coneccion, sends cliente, empresa and the current and new values to
' one stored procedure, then closes the connection and reports the result. Lookups must therefore
' run before saving, and the unit lookups need the tab's resource to be chosen first. Option
' Compare Text makes every = between strings here ignore case, so "KG" and "kg" count as the same
' unit.
Option Compare Text

Public Class FormUtilGenerales
    Private Sub FormUtilGenerales_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ClearMemory()

    End Sub
    ''' <summary>
    ''' Runs once when the form opens. It shows the current obra and fills the document-type list
    ''' used by the user tab.
    ''' </summary>
    Private Sub FormUtilGenerales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_codobraactual.Text = VELTEVIK_Obra

        ComboTipoDoc5.Items.Clear()
        ' A blank first entry lets the user leave the document type unset. ButtonGrabar5_Click
        ' then sends an empty @TipoDoc.
        ComboTipoDoc5.Items.Add("")
        ' Indexes 0 to 18 are read one by one, so aTipoDocAprobadores needs at least 19 entries,
        ' or loading the form fails here.
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(0))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(1))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(2))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(3))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(4))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(5))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(6))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(7))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(8))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(9))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(10))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(11))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(12))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(13))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(14))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(15))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(16))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(17))
        ComboTipoDoc5.Items.Add(aTipoDocAprobadores(18))
        ' Index 0 is the blank entry, so no document type is chosen by default.
        ComboTipoDoc5.SelectedIndex = 0

        ' These texts are built from VELTEVIK_NombreCR, so the labels and tab title use the configured
        ' name instead of a fixed word.
        LabelCambiaCArea.Text = "Cambia Codigo de area Actual por otro Nuevo en " & VELTEVIK_NombreCR.Trim & " especifico(a)"
        TabPage7.Text = "Cambio " & VELTEVIK_NombreCR.Trim
        ' LabelCambiaObra gets exactly the same text as LabelCambiaCArea above.
        LabelCambiaObra.Text = "Cambia Codigo de area Actual por otro Nuevo en " & VELTEVIK_NombreCR.Trim & " especifico(a)"
        LabelCambiaCResultado.Text = "Cambia Codigo de Centro de Resultados Actual por otro Nuevo en " & VELTEVIK_NombreCR.Trim & " especifico(a)"

    End Sub
    Private Sub ButtonGrabar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar1.Click

        ' Val gives 0 for empty or non-numeric text. The lookup resets VELTEVIK_varnum1 to 0 before it
        ' opens, so closing it without a choice also stops here.
        If Val(TxtIdPerA1.Text) = 0 Then
            MsgBox("Debe seleccionar Persona a cambiar.")
            Exit Sub
        End If
        If Val(TxtIdPerN1.Text) = 0 Then
            MsgBox("Debe seleccionar Persona a agregar.")
            Exit Sub
        End If
        ' The ids are compared as numbers through Val, so "042" and "42" count as the same person
        ' and are rejected.
        If Val(TxtIdPerN1.Text) = Val(TxtIdPerA1.Text) Then
            MsgBox("Persona NO puede ser la misma.")
            Exit Sub
        End If

        Try
            ' The command below is bound to the shared Conn, so that connection has to be opened
            ' first. Every save handler on this form uses the same open, execute, close order.
            Call Abre_Coneccion(False)

            Dim comm1 As New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIA_PERSONA", Conn)
            comm1.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so a long bulk update may run for up to 5000 s, about
            ' 83 minutes, before it times out.
            comm1.CommandTimeout = 5000
            '( @cliente varchar(10), @empresa varchar(10), 
            '@Antes bigint, @Clave1 bigint, @Clave2 varchar(10) )

            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm1.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm1.Parameters.Add(prmEmp2)

            Dim prmEmp3 As New SqlClient.SqlParameter("@Antes", SqlDbType.BigInt)
            ' Val reads only the leading digits of the text. A box holding "15" sends 15, and a
            ' blank box would send 0, but the checks above already stop that case.
            prmEmp3.Value = Val(TxtIdPerA1.Text)
            comm1.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@Clave1", SqlDbType.BigInt)
            prmEmp4.Value = Val(TxtIdPerN1.Text)
            comm1.Parameters.Add(prmEmp4)

            Dim prmEmp5 As New SqlClient.SqlParameter("@Clave2", SqlDbType.VarChar, 10)
            ' This is the rut the new-person lookup wrote into TxtRutN1. Typing into that box
            ' after the lookup changes what is sent.
            prmEmp5.Value = TxtRutN1.Text
            comm1.Parameters.Add(prmEmp5)

            ' The procedure runs when the reader is opened, and any result set it returns is not
            ' read. An error raised by the procedure arrives as an exception in the Catch below.
            comm1.ExecuteReader()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Replaces one resource id with another, then rebuilds bodega prices for the new id in the
    ''' current obra. The two stored procedures run one after the other, each on its own connection.
    ''' </summary>
    Private Sub ButtonGrabar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar2.Click

        If Val(TxtIdRecA2.Text) = 0 Then
            MsgBox("Debe seleccionar Recurso a cambiar.")
            Exit Sub
        End If
        If Val(TxtIdRecN2.Text) = 0 Then
            MsgBox("Debe seleccionar Recurso a agregar.")
            Exit Sub
        End If

        Try
            Call Abre_Coneccion(False)

            Dim comm1 As New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIA_RECURSO", Conn)
            comm1.CommandType = CommandType.StoredProcedure
            comm1.CommandTimeout = 5000
            '@cliente varchar(10), @empresa varchar(10), 
            '@IdRecActual varchar(20), @IdRecNueva varchar(20), @NombreNueva varchar(120)

            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm1.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm1.Parameters.Add(prmEmp2)

            Dim prmEmp3 As New SqlClient.SqlParameter("@IdRecActual", SqlDbType.VarChar, 20)
            prmEmp3.Value = TxtIdRecA2.Text
            comm1.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@IdRecNueva", SqlDbType.VarChar, 20)
            prmEmp4.Value = TxtIdRecN2.Text
            comm1.Parameters.Add(prmEmp4)

            Dim prmEmp5 As New SqlClient.SqlParameter("@NombreNueva", SqlDbType.VarChar, 120)
            ' The name that the new-resource lookup returned is sent along with the new id.
            prmEmp5.Value = TxtNombreN2.Text
            comm1.Parameters.Add(prmEmp5)

            comm1.ExecuteReader()

            ' The first connection is closed before the price rebuild opens a fresh one with
            ' Abre_Coneccion.
            Call Cierra_Coneccion()
            ' The rebuild has its own Try. If it fails, its error is shown and "Proceso
            ' Terminado." still follows, because the resource change has already been made.
            Try
                Call Abre_Coneccion(False)

                ' The price rebuild for one resource is done by
                ' TORVEREX_Rehace_MovBodegaPrecioUno.
                Dim comm As New SqlClient.SqlCommand("TORVEREX_Rehace_MovBodegaPrecioUno", Conn)
                comm.CommandType = CommandType.StoredProcedure
                comm.CommandTimeout = 5000
                'TORVEREX_Rehace_MovBodegaPrecioUno 
                '@cliente varchar(10), @empresa varchar(10), @obra varchar(10), @IdRec varchar(20)
                Dim prmRehace1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
                prmRehace1.Value = VELTEVIK_Cliente
                comm.Parameters.Add(prmRehace1)

                Dim prmRehace2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
                prmRehace2.Value = VELTEVIK_Empresa
                comm.Parameters.Add(prmRehace2)

                Dim prmRehace3 As New SqlClient.SqlParameter("@obra", SqlDbType.VarChar, 10)
                ' Only the current VELTEVIK_Obra is recalculated, and only for the new resource id.
                prmRehace3.Value = VELTEVIK_Obra
                comm.Parameters.Add(prmRehace3)

                Dim prmEmpvc125 As New SqlClient.SqlParameter("@IdRec", SqlDbType.VarChar, 20)
                prmEmpvc125.Value = TxtIdRecN2.Text
                comm.Parameters.Add(prmEmpvc125)

                comm.ExecuteNonQuery()


                Call Cierra_Coneccion()

            Catch ex As Exception
                Call Cierra_Coneccion()
                MsgBox(ex.ToString)
            End Try

            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Changes one unit of the resource in TxtIdRec3 to another unit, applying the factor returned
    ''' by the new-unit lookup.
    ''' </summary>
    Private Sub Button1ButtonGrabar3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1ButtonGrabar3.Click

        If TxtUnidadA3.Text = "" Then
            MsgBox("Debe seleccionar Unidad a cambiar.")
            Exit Sub
        End If
        If TxtUnidadN3.Text = "" Then
            MsgBox("Debe seleccionar Unidad a agregar.")
            Exit Sub
        End If
        ' Because of Option Compare Text, "UN" and "un" count as equal here and are rejected.
        If TxtUnidadA3.Text = TxtUnidadN3.Text Then
            MsgBox("Unidad NO puede ser la misma.")
            Exit Sub
        End If
        ' The text is converted to a number for this comparison. "0" and "0.0" both stop here, and
        ' so does the 0 the new-unit lookup writes when it is closed without a choice.
        If TxtFactorN3.Text = 0 Then
            MsgBox("Factor NO puede ser cero.")
            Exit Sub
        End If

        Try
            Call Abre_Coneccion(False)

            Dim comm As New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIA_UNIDADRECURSO", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 5000
            '@cliente varchar(10), @empresa varchar(10), @IdRec varchar(20),
            '@UniActual varchar(20), @UniNueva varchar(20), @Factor money
            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm.Parameters.Add(prmEmp2)

            Dim prmEmp3 As New SqlClient.SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            prmEmp3.Value = TxtIdRec3.Text
            comm.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@UniActual", SqlDbType.VarChar, 20)
            prmEmp4.Value = TxtUnidadA3.Text
            comm.Parameters.Add(prmEmp4)

            Dim prmEmp5 As New SqlClient.SqlParameter("@UniNueva", SqlDbType.VarChar, 20)
            prmEmp5.Value = TxtUnidadN3.Text
            comm.Parameters.Add(prmEmp5)

            Dim prmEmp6 As New SqlClient.SqlParameter("@Factor", SqlDbType.Money)
            ' CDbl parses with the current culture's decimal separator before the value goes into
            ' the money parameter.
            prmEmp6.Value = CDbl(TxtFactorN3.Text)
            comm.Parameters.Add(prmEmp6)

            comm.ExecuteReader()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the conversion factor of one non-default unit of the resource in TxtIdRec4 through
    ''' TORVEREX_UTIL_CORRIGE_FACTORRECURSO.
    ''' </summary>
    Private Sub ButtonGrabar4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar4.Click

        If TxtUnidad4.Text = "" Then
            MsgBox("Debe seleccionar Unidad.")
            Exit Sub
        End If
        ' TxtUnidadRec4 holds the resource's default unit from Button3_Click. That unit cannot be
        ' corrected here, and case does not matter in this comparison.
        If TxtUnidad4.Text = TxtUnidadRec4.Text Then
            MsgBox("Unidad NO puede ser la unidad del recurso por defecto.")
            Exit Sub
        End If
        ' OrElse runs the numeric zero test only when the text is numeric. "abc" stops at
        ' IsNumeric, "0" stops at the zero test, and "2.5" passes on to the save.
        If Not IsNumeric(TxtFactor4.Text) OrElse TxtFactor4.Text = 0 Then
            MsgBox("Factor NO puede ser cero.")
            Exit Sub
        End If

        Try
            Call Abre_Coneccion(False)

            Dim comm As New SqlClient.SqlCommand("TORVEREX_UTIL_CORRIGE_FACTORRECURSO", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 5000
            'TORVEREX_UTIL_CORRIGE_FACTORRECURSO 
            '@cliente varchar(10), @empresa varchar(10), @IdRec varchar(20), @Unidad  varchar(20), @Factor money

            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm.Parameters.Add(prmEmp2)

            Dim prmEmp3 As New SqlClient.SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            prmEmp3.Value = TxtIdRec4.Text
            comm.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@Unidad", SqlDbType.VarChar, 20)
            prmEmp4.Value = TxtUnidad4.Text
            comm.Parameters.Add(prmEmp4)

            Dim prmEmp5 As New SqlClient.SqlParameter("@Factor", SqlDbType.Money)
            prmEmp5.Value = CDbl(TxtFactor4.Text)
            comm.Parameters.Add(prmEmp5)

            comm.ExecuteReader()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Hands the records of one user over to another, for the document type chosen in ComboTipoDoc5
    ''' (the blank entry included), through TORVEREX_UTIL_CAMBIA_USUARIO.
    ''' </summary>
    Private Sub ButtonGrabar5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar5.Click
        If TxtUsuarioActual5.Text = "" Then
            MsgBox("Debe seleccionar Usuario a modificar.")
            Exit Sub
        End If
        If TxtUsuarioNuevo5.Text = "" Then
            MsgBox("Debe seleccionar Usuario Nuevo.")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)

            Dim comm As New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIA_USUARIO", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 5000
            'TORVEREX_UTIL_CAMBIA_USUARIO
            '@cliente varchar(10), @empresa varchar(10), @TipoDoc varchar(20),
            '@UsuarioActual varchar(20), @UsuarioNuevo varchar(20)
            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm.Parameters.Add(prmEmp2)

            Dim prmEmp3 As New SqlClient.SqlParameter("@TipoDoc", SqlDbType.VarChar, 20)
            ' The combo's visible text is sent, so the blank first entry goes out as an empty
            ' string.
            prmEmp3.Value = ComboTipoDoc5.Text
            comm.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@UsuarioActual", SqlDbType.VarChar, 20)
            prmEmp4.Value = TxtUsuarioActual5.Text
            comm.Parameters.Add(prmEmp4)

            Dim prmEmp5 As New SqlClient.SqlParameter("@UsuarioNuevo", SqlDbType.VarChar, 20)
            prmEmp5.Value = TxtUsuarioNuevo5.Text
            comm.Parameters.Add(prmEmp5)

            comm.ExecuteReader()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Changes one area code to another inside the budget chosen through ButtonAyudaPpto6_Click.
    ''' </summary>
    Private Sub ButtonGrabar6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar6.Click

        If TxtCodigoAreaActual6.Text = "" Then
            MsgBox("Debe seleccionar Codigo de area actual a modificar.")
            Exit Sub
        End If
        If TxtCodigoAreaNuevo6.Text = "" Then
            MsgBox("Debe seleccionar Codigo de area Nuevo.")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)

            Dim comm As New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIA_CODIGOAREA", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 5000
            'TORVEREX_UTIL_CAMBIA_CODIGOAREA 
            '@cliente varchar(10), @empresa varchar(10), @idppto bigint,
            '@CodigoActual varchar(10), @CodigoNuevo varchar(10)
            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm.Parameters.Add(prmEmp2)


            Dim prmEmp3 As New SqlClient.SqlParameter("@idppto", SqlDbType.BigInt)
            ' The box holds the budget id from the lookup as text. It is turned into a bigint only
            ' when the command runs, so text that cannot convert fails inside this Try and is
            ' reported by its Catch.
            prmEmp3.Value = TxtIdPpto6.Text
            comm.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@CodigoActual", SqlDbType.VarChar, 10)
            prmEmp4.Value = TxtCodigoAreaActual6.Text
            comm.Parameters.Add(prmEmp4)

            Dim prmEmp5 As New SqlClient.SqlParameter("@CodigoNuevo", SqlDbType.VarChar, 10)
            prmEmp5.Value = TxtCodigoAreaNuevo6.Text
            comm.Parameters.Add(prmEmp5)

            comm.ExecuteReader()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Picks the resource whose units the unit tab changes. The id goes to TxtIdRec3, where both
    ''' unit lookups read it.
    ''' </summary>
    Private Sub ButtonAyudaRecurso3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecurso3.Click

        Dim FBusca As New FormBRecursos

        ' The shared VELTEVIK_ values are cleared before the dialog opens. A lookup closed without a
        ' choice then leaves the fields blank instead of showing an earlier selection.
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        ' The first entry of aComboTipoUsoRec is handed to the resource lookup. The other resource
        ' lookups on this form hand over the same value.
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"

        FBusca.ShowDialog()

        ' After the dialog closes, VELTEVIK_varstr1 holds the chosen id and VELTEVIK_varstr2 the
        ' name. Both stay empty if nothing was chosen.
        TxtIdRec3.Text = VELTEVIK_varstr1
        TxtNombre3.Text = VELTEVIK_varstr2

    End Sub
    ''' <summary>
    ''' Picks the unit to be replaced. Only the unit text is read back; the factor the lookup
    ''' returns is not used here.
    ''' </summary>
    Private Sub ButtonAyudaUnidadA3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidadA3.Click

        Dim FBUni As New FormBUniEmbalaje

        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        ' The resource id goes to the unit lookup in VELTEVIK_LlaveActual. It is empty until
        ' ButtonAyudaRecurso3_Click has filled TxtIdRec3.
        VELTEVIK_LlaveActual = TxtIdRec3.Text
        VELTEVIK_AccionActual = "Seleccionar"

        FBUni.ShowDialog()

        TxtUnidadA3.Text = VELTEVIK_varstr1

    End Sub
    ''' <summary>
    ''' Picks the replacement unit and its factor, both of which the unit-change save sends.
    ''' </summary>
    Private Sub ButtonAyudaUnidadN3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidadN3.Click

        Dim FBUni As New FormBUniEmbalaje

        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = TxtIdRec3.Text
        VELTEVIK_AccionActual = "Seleccionar"

        FBUni.ShowDialog()

        TxtUnidadN3.Text = VELTEVIK_varstr1
        ' The numeric VELTEVIK_varnum1 is turned into text. A dialog closed without a choice
        ' leaves 0, which the zero check in the save handler rejects.
        TxtFactorN3.Text = VELTEVIK_varnum1
    End Sub
    ''' <summary>
    ''' Picks the person to be replaced. Only the id and the name are read back; the rut is not kept
    ''' for this side.
    ''' </summary>
    Private Sub ButtonAyudaPersonaA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersonaA1.Click

        Dim FBus As New FormBPersonas

        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        ' Both person lookups pass "Proveedor" as the key and set VELTEVIK_LlaveActual3
        ' themselves, because these globals are shared with other screens.
        VELTEVIK_LlaveActual = "Proveedor"
        VELTEVIK_LlaveActual3 = ""

        FBus.ShowDialog()

        TxtIdPerA1.Text = VELTEVIK_varnum1
        TxtNombreA1.Text = VELTEVIK_varstr2

    End Sub
    Private Sub ButtonAyudaPersonaN1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPersonaN1.Click

        Dim FBus As New FormBPersonas

        VELTEVIK_varnum1 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual = "Proveedor"
        ' Whatever rut is already in TxtRutN1 is handed to the lookup before it opens. The
        ' lookup's answer then replaces it below.
        VELTEVIK_LlaveActual3 = TxtRutN1.Text

        FBus.ShowDialog()

        TxtIdPerN1.Text = VELTEVIK_varnum1
        TxtRutN1.Text = VELTEVIK_varstr1
        TxtNombreN1.Text = VELTEVIK_varstr2

    End Sub
    Private Sub ButtonAyudaRecursoA2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoA2.Click

        Dim FBusca As New FormBRecursos

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"

        FBusca.ShowDialog()

        TxtIdRecA2.Text = VELTEVIK_varstr1
        TxtNombreA2.Text = VELTEVIK_varstr2

    End Sub
    Private Sub ButtonAyudaRecursoN2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaRecursoN2.Click
        Dim FBusca As New FormBRecursos

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"

        FBusca.ShowDialog()

        TxtIdRecN2.Text = VELTEVIK_varstr1
        TxtNombreN2.Text = VELTEVIK_varstr2
    End Sub
    ''' <summary>
    ''' Picks the resource for the factor tab, reading back the id, the name and the default unit.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim FBusca As New FormBRecursos

        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        VELTEVIK_varstr3 = ""
        VELTEVIK_LlaveActual6 = ""
        VELTEVIK_LlaveActual8 = aComboTipoUsoRec(0)
        VELTEVIK_AccionActual = "Seleccionar"

        FBusca.ShowDialog()

        TxtIdRec4.Text = VELTEVIK_varstr1
        TxtNombre4.Text = VELTEVIK_varstr2
        ' VELTEVIK_varstr3 carries the resource's default unit. It is kept hidden for the check in
        ' ButtonGrabar4_Click.
        TxtUnidadRec4.Text = VELTEVIK_varstr3

    End Sub
    ''' <summary>
    ''' Picks the unit whose factor will be corrected. The unit comes from the resource in
    ''' TxtIdRec4, so Button3_Click must run first.
    ''' </summary>
    Private Sub ButtonAyudaUnidad4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUnidad4.Click

        Dim FBUni As New FormBUniEmbalaje

        VELTEVIK_varstr1 = ""
        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_LlaveActual = TxtIdRec4.Text
        VELTEVIK_AccionActual = "Seleccionar"

        FBUni.ShowDialog()

        TxtUnidad4.Text = VELTEVIK_varstr1
        ' This is the factor the lookup currently returns for that unit. The user edits it in
        ' TxtFactor4 before saving.
        TxtFactor4.Text = VELTEVIK_varnum1
    End Sub
    ''' <summary>
    ''' Picks the user whose records will be reassigned. Only the user code in VELTEVIK_varstr1 is
    ''' read back.
    ''' </summary>
    Private Sub ButtonAyudaUsuarioActual5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUsuarioActual5.Click

        Dim BusUsu As New FormBUsuarios

        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        BusUsu.ShowDialog()

        TxtUsuarioActual5.Text = VELTEVIK_varstr1

    End Sub
    ''' <summary>
    ''' Picks the user who will receive the records. It reads back the same single global as the
    ''' lookup above.
    ''' </summary>
    Private Sub ButtonAyudaUsuarioNuevo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaUsuarioNuevo5.Click

        Dim BusUsu As New FormBUsuarios

        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        BusUsu.ShowDialog()

        TxtUsuarioNuevo5.Text = VELTEVIK_varstr1

    End Sub
    ''' <summary>
    ''' Picks the budget for the area-code tab. The id in VELTEVIK_varnum1 is what gets saved, while
    ''' the number and name are only for display.
    ''' </summary>
    Private Sub ButtonAyudaPpto6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaPpto6.Click

        Dim FBusca As New FormBPresupuesto

        VELTEVIK_varnum1 = 0
        VELTEVIK_varnum2 = 0
        VELTEVIK_varstr1 = ""
        VELTEVIK_AccionActual = "Seleccionar"

        FBusca.ShowDialog()

        ' A dialog closed without a choice leaves 0 here, and that 0 is then sent as @idppto.
        TxtIdPpto6.Text = VELTEVIK_varnum1
        TxtNroPpto6.Text = VELTEVIK_varnum2
        TxtNombrePpto6.Text = VELTEVIK_varstr1

    End Sub
    ''' <summary>
    ''' Moves data from the current obra code to a new one and then restarts the application, so the
    ''' whole session picks up the new VELTEVIK_Obra.
    ''' </summary>
    Private Sub Btn_GrabaCambioObra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GrabaCambioObra.Click
        ' This text comparison ignores case, so "ob1" against "OB1" is treated as no change. Two
        ' blank boxes also stop here, before the blank test below.
        If txt_codobraactual.Text = txt_codobranuevo.Text Then
            MsgBox("Debe seleccionar Codigo de " & VELTEVIK_NombreCR.Trim & " Nuevo.")
            Exit Sub
        End If
        If txt_codobranuevo.Text.Trim = "" Then
            MsgBox("Debe Ingresar Codigo de " & VELTEVIK_NombreCR.Trim & " Nuevo.")
            Exit Sub
        End If
        ' Nothing has been sent yet at this point, so answering No leaves all data unchanged.
        If MsgBox("Este Proceso requiere el reinicio de la aplicacion esta seguro de cambiar " & VELTEVIK_NombreCR.Trim & " ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Call Abre_Coneccion(False)

            Dim comm1 As New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIO_OBRA", Conn)
            comm1.CommandType = CommandType.StoredProcedure
            comm1.CommandTimeout = 5000

            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm1.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm1.Parameters.Add(prmEmp2)

            Dim prmEmp3 As New SqlClient.SqlParameter("@Obraactual", SqlDbType.VarChar, 10)
            prmEmp3.Value = txt_codobraactual.Text
            comm1.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@Obranuevo", SqlDbType.VarChar, 10)
            ' The untrimmed box text is sent, and the parameter size keeps at most its first 10
            ' characters. VELTEVIK_Obra, in contrast, receives the trimmed text below.
            prmEmp4.Value = txt_codobranuevo.Text
            comm1.Parameters.Add(prmEmp4)

            comm1.ExecuteReader()

            Call Cierra_Coneccion()
            ' The global and the box are updated only after the procedure returned without an
            ' exception.
            VELTEVIK_Obra = txt_codobranuevo.Text.Trim
            txt_codobraactual.Text = VELTEVIK_Obra

            MsgBox("Proceso Terminado. Se Terminara la aplicacion.")
            ' Application.Restart closes this instance and starts a new one, so no code after this
            ' point depends on the form staying open.
            Application.Restart()

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Makes no database call of its own. It opens the resource export dialog with
    ''' VELTEVIK_AccionActual set to "Recursos".
    ''' </summary>
    Private Sub ButtonGrabar8_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar8.Click

        Dim FrmExport As New FormERecursosExport
        VELTEVIK_AccionActual = "Recursos"
        FrmExport.ShowDialog()

    End Sub
    ''' <summary>
    ''' Changes one result-center code to another. These codes are sent with up to 20 characters,
    ''' while area and class codes use 10.
    ''' </summary>
    Private Sub ButtonGrabar9_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar9.Click

        If TxtCodigoActual9.Text = "" Then
            MsgBox("Debe seleccionar Centro de Resultado actual a modificar.")
            Exit Sub
        End If
        If TxtCodigoNuevo9.Text = "" Then
            MsgBox("Debe seleccionar Centro de Resultado Nuevo.")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)

            Dim comm As New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIA_CRESULTADO", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 5000
            'TORVEREX_UTIL_CAMBIA_CRESULTADO 
            '@cliente varchar(10), 
            '@empresa varchar(10), 
            '@CodigoActual varchar(20), 
            '@CodigoNuevo varchar(20)

            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm.Parameters.Add(prmEmp2)


            Dim prmEmp3 As New SqlClient.SqlParameter("@CodigoActual", SqlDbType.VarChar, 20)
            prmEmp3.Value = TxtCodigoActual9.Text
            comm.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@CodigoNuevo", SqlDbType.VarChar, 20)
            prmEmp4.Value = TxtCodigoNuevo9.Text
            comm.Parameters.Add(prmEmp4)

            comm.ExecuteReader()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Changes one resource class code to another through TORVEREX_UTIL_CAMBIA_CLASERECURSO. Both
    ''' codes are typed in directly, since this tab has no lookup.
    ''' </summary>
    Private Sub ButtonGrabar10_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar10.Click
        If TxtClaseActual10.Text = "" Then
            MsgBox("Debe seleccionar Calse de Recurso actual a modificar.")
            Exit Sub
        End If
        If TxtClaseNuevo10.Text = "" Then
            MsgBox("Debe seleccionar Clase de Recurso Nuevo.")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)

            Dim comm As New SqlClient.SqlCommand("TORVEREX_UTIL_CAMBIA_CLASERECURSO", Conn)
            comm.CommandType = CommandType.StoredProcedure
            comm.CommandTimeout = 5000
            'TORVEREX_UTIL_CAMBIA_CLASERECURSO 
            '@cliente varchar(10), @empresa varchar(10),
            '@ClaseActual varchar(10), @ClaseNuevo varchar(10)
            Dim prmEmp1 As New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
            prmEmp1.Value = VELTEVIK_Cliente
            comm.Parameters.Add(prmEmp1)

            Dim prmEmp2 As New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
            prmEmp2.Value = VELTEVIK_Empresa
            comm.Parameters.Add(prmEmp2)


            Dim prmEmp3 As New SqlClient.SqlParameter("@ClaseActual", SqlDbType.VarChar, 10)
            prmEmp3.Value = TxtClaseActual10.Text
            comm.Parameters.Add(prmEmp3)

            Dim prmEmp4 As New SqlClient.SqlParameter("@ClaseNuevo", SqlDbType.VarChar, 10)
            prmEmp4.Value = TxtClaseNuevo10.Text
            comm.Parameters.Add(prmEmp4)

            ' As in the other save handlers, the procedure runs when the reader opens. Its errors
            ' go to the Catch, which closes the connection before showing the message.
            comm.ExecuteReader()

            Call Cierra_Coneccion()

            MsgBox("Proceso Terminado.")
        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
