' Edits one dependent ("carga") record of a worker file. On Load it copies the shared action and
' the two keys into the form, resets every control to defaults and then overwrites them from the
' TORVEREX_RemCargas_Editar query. Grabar and ButtonEliminar_Click each send the fields to a
' stored procedure over the shared Conn, opened by Abre_Coneccion and closed by Cierra_Coneccion,
' and close the form on success. Option Compare Text makes the string comparisons below, such as
' the vínculo checks in Vigencia, ignore case.
Option Compare Text
Imports System.Data.SqlClient

Public Class FormERemCargas

    ''' <summary>
    ''' Copied from the shared VELTEVIK_AccionActual when the form loads.
    ''' </summary>
    Public MOD_AccionActual As String
    Public MOD_LlaveActual

    Private Sub FormERemCargas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated


    End Sub

    ''' <summary>
    ''' Runs on every close, including the Me.Close calls after a successful save or delete.
    ''' </summary>
    Private Sub FormERemCargas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The keys go into the text boxes first because Llena_Campos reads them. Inicia_campos must
    ''' run before Llena_Campos so the record's values replace the defaults and do not get replaced
    ''' by them.
    ''' </summary>
    Private Sub FormERemCargas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdcarga.Text = VELTEVIK_LlaveActual
        TxtNFicha.Text = VELTEVIK_LlaveActual2
        Inicia_campos()

        Llena_Campos()


    End Sub

    ''' <summary>
    ''' Sets each combo's item list and default choice, and every date to the shared VELTEVIK_Fecha.
    ''' The two key boxes are left untouched.
    ''' </summary>
    Private Sub Inicia_campos()


        TxtNombre.Text = ""
        DTPFNacimiento.Text = VELTEVIK_Fecha
        DTPVigenciaDesde.Text = VELTEVIK_Fecha
        DTPVigenciaHasta.Text = VELTEVIK_Fecha

        ComboTipocarga.Items.Clear()
        ComboTipocarga.Items.Add("Simple")
        ComboTipocarga.Items.Add("Maternal")
        ComboTipocarga.Items.Add("Inválida")

        ComboTipocarga.SelectedIndex = 0

        ComboVinculo.Items.Clear()
        ComboVinculo.Items.Add("Hijo(a)")
        ComboVinculo.Items.Add("Cónyugue")
        ComboVinculo.Items.Add("Otros")

        ComboVinculo.SelectedIndex = 0

        ComboSexo.Items.Clear()
        ' Only the first two entries of the shared aSexo array are offered.
        ComboSexo.Items.Add(aSexo(0))
        ComboSexo.Items.Add(aSexo(1))

        ComboSexo.SelectedIndex = 0

        ComboAplicaCarga.Items.Clear()
        ComboAplicaCarga.Items.Add("Si")
        ComboAplicaCarga.Items.Add("No")
        ComboAplicaCarga.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Does nothing when the file number box is empty. Otherwise it reads only the first row
    ''' returned, and leaves the defaults in place when no row comes back.
    ''' </summary>
    Private Sub Llena_Campos()

        Dim myCommand As System.Data.SqlClient.SqlCommand
        Dim myReader As SqlDataReader = Nothing
        Dim dsC As New DataSet


        If Not TxtNFicha.Text = "" Then


            Abre_Coneccion(False)
            Try

            myCommand = New SqlClient.SqlCommand
            ' Val keeps only the leading number of the text, so "12abc" gives 12 and an empty box
            ' gives 0. The query therefore receives a number and never free text.
            myCommand.CommandText = String.Format("exec TORVEREX_RemCargas_Editar " & Val(TxtIdcarga.Text))
            myCommand.Connection = Conn
            myReader = myCommand.ExecuteReader()

            If myReader.Read() Then


                ' A null date becomes "01/01/1900". Day and month are both 1, so that text
                ' converts to the same date in either day-month order.
                DTPFNacimiento.Value = IIf(DBNull.Value.Equals(myReader!FNacimiento), "01/01/1900", myReader!FNacimiento)
                DTPVigenciaDesde.Value = IIf(DBNull.Value.Equals(myReader!VigenciaDesde), "01/01/1900", myReader!VigenciaDesde)
                DTPVigenciaHasta.Value = IIf(DBNull.Value.Equals(myReader!VigenciaHasta), "01/01/1900", myReader!VigenciaHasta)

                TxtNombre.Text = IIf(DBNull.Value.Equals(myReader!Nombre), "", myReader!Nombre)
                ComboSexo.Text = IIf(DBNull.Value.Equals(myReader!Sexo), "", myReader!Sexo)
                ComboVinculo.Text = IIf(DBNull.Value.Equals(myReader!Vinculo), "", myReader!Vinculo)
                ComboTipocarga.Text = IIf(DBNull.Value.Equals(myReader!Tipocarga), "", myReader!Tipocarga)
                ' The file number and id boxes are overwritten with the values stored in the
                ' record itself.
                TxtNFicha.Text = IIf(DBNull.Value.Equals(myReader!NFicha), "", myReader!NFicha)
                TxtIdcarga.Text = IIf(DBNull.Value.Equals(myReader!Idcarga), "", myReader!IdCarga)
                ComboAplicaCarga.Text = IIf(DBNull.Value.Equals(myReader!AplicaCarga), "", myReader!AplicaCarga)

            End If


            Finally
            ' The Finally block releases the reader and the connection even when the query throws.
            ' The reader is Nothing if the failure happened before ExecuteReader.
            If myReader IsNot Nothing Then myReader.Close()
            Cierra_Coneccion()
            End Try

        End If

    End Sub


    ''' <summary>
    ''' Sends every field, plus the shared client, company and result values, to
    ''' TORVEREX_Remcargas_Grabar. On success it closes the form. On any exception it shows the full
    ''' exception text, closes the connection and keeps the form open so the user can retry.
    ''' </summary>
    Private Sub Grabar()

        Try
            Abre_Coneccion(False)

            Dim Comando As SqlCommand = New SqlCommand("TORVEREX_Remcargas_Grabar", Conn)
            Comando.CommandType = CommandType.StoredProcedure

            Dim ParamFNacimiento As SqlParameter = New SqlParameter("@FNacimiento", SqlDbType.VarChar, 10)
            ParamFNacimiento.Value = DTPFNacimiento.Value
            Comando.Parameters.Add(ParamFNacimiento)

            Dim ParamVigenciaDesde As SqlParameter = New SqlParameter("@VigenciaDesde", SqlDbType.VarChar, 10)
            ParamVigenciaDesde.Value = DTPVigenciaDesde.Value
            Comando.Parameters.Add(ParamVigenciaDesde)

            Dim ParamVigenciaHasta As SqlParameter = New SqlParameter("@VigenciaHasta", SqlDbType.VarChar, 10)
            ParamVigenciaHasta.Value = DTPVigenciaHasta.Value
            Comando.Parameters.Add(ParamVigenciaHasta)

            Dim ParamNombre As SqlParameter = New SqlParameter("@Nombre", SqlDbType.VarChar, 50)
            ParamNombre.Value = TxtNombre.Text
            Comando.Parameters.Add(ParamNombre)


            Dim ParamSexo As SqlParameter = New SqlParameter("@Sexo", SqlDbType.VarChar, 20)
            ParamSexo.Value = ComboSexo.Text
            Comando.Parameters.Add(ParamSexo)

            Dim ParamVinculo As SqlParameter = New SqlParameter("@Vinculo", SqlDbType.VarChar, 20)
            ParamVinculo.Value = ComboVinculo.Text
            Comando.Parameters.Add(ParamVinculo)

            Dim ParamTIpocarga As SqlParameter = New SqlParameter("@Tipocarga", SqlDbType.VarChar, 20)
            ParamTIpocarga.Value = ComboTipocarga.Text
            Comando.Parameters.Add(ParamTIpocarga)

            Dim ParamNFicha As SqlParameter = New SqlParameter("@NFicha", SqlDbType.VarChar, 10)
            ParamNFicha.Value = TxtNFicha.Text
            Comando.Parameters.Add(ParamNFicha)

            Dim ParamIdCarga As SqlParameter = New SqlParameter("@IdCarga", SqlDbType.Int)
            ' An empty or non-numeric id box gives 0 here.
            ParamIdCarga.Value = Val(TxtIdcarga.Text)
            Comando.Parameters.Add(ParamIdCarga)

            Dim ParamCliente As SqlParameter = New SqlParameter("@Cliente", SqlDbType.VarChar, 10)
            ParamCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(ParamCliente)

            Dim ParamEmpresa As SqlParameter = New SqlParameter("@Empresa", SqlDbType.VarChar, 10)
            ParamEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(ParamEmpresa)


            Dim ParamCResultado As SqlParameter = New SqlParameter("@Cresultado", SqlDbType.VarChar, 30)
            ParamCResultado.Value = VELTEVIK_CResultado
            Comando.Parameters.Add(ParamCResultado)


            Dim ParamAplicaCarga As SqlParameter = New SqlParameter("@AplicaCarga", SqlDbType.VarChar, 2)
            ParamAplicaCarga.Value = ComboAplicaCarga.Text
            Comando.Parameters.Add(ParamAplicaCarga)

            Comando.ExecuteReader()

            Cierra_Coneccion()

            Me.Close()

        Catch EX As Exception
            MsgBox(EX.ToString)
            Cierra_Coneccion()
        End Try


    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        ' Every check runs, so several messages can appear in a row. Grabar is called only if none
        ' of them failed.
        Dim Validado As Boolean = True

        If TxtNombre.Text = "" Then
            MsgBox("Nombre no valido.")
            Validado = False
        End If

        If ComboTipocarga.Text = "" Then
            MsgBox("Tipo  no valido.")
            Validado = False
        End If

        If ComboVinculo.Text = "" Then
            MsgBox("Vinculo  no valido.")
            Validado = False
        End If

        If ComboSexo.Text = "" Then
            MsgBox("Sexo no valido.")
            Validado = False
        End If

        If Validado Then Grabar()

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click

        Dim FormularioAyuda As New FormAAyuda

        ' This overwrites the shared key this form was opened with, putting this form's name there
        ' before the help form is shown modelessly.
        VELTEVIK_LlaveActual = "FormERemCargas"

        FormularioAyuda.Show()

    End Sub

    Private Sub ButtonEliminar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEliminar.Click


        ' Answering Yes continues. The record removed is the one whose id is in TxtIdcarga, read
        ' through Val, so an empty box sends 0.
        If MsgBox("¿ Esta seguro de Eliminar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return

        Try
            Abre_Coneccion(False)

            Dim Comando As SqlCommand = New SqlCommand("TORVEREX_Remcarga_Eliminar", Conn)
            Comando.CommandType = CommandType.StoredProcedure

            Dim ParamIdcarga As SqlParameter = New SqlParameter("@Idcarga", SqlDbType.Int)
            ParamIdcarga.Value = Val(TxtIdcarga.Text)
            Comando.Parameters.Add(ParamIdcarga)

            Comando.ExecuteReader()

            Cierra_Coneccion()

            Me.Close()

        Catch EX As Exception
            MsgBox(EX.ToString)
            Cierra_Coneccion()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the coverage end date from the vínculo chosen. For "Otros", or any other text, the
    ''' date is left as it was.
    ''' </summary>
    Private Sub Vigencia()

        If ComboVinculo.Text = "Hijo(a)" Then
            ' A child's coverage ends on 31 December of the year they turn 18. For example, a
            ' birth date of 3 May 2010 gives 31-12-2028. The date is built from its parts, so the
            ' culture's date order does not matter.
            DTPVigenciaHasta.Value = New Date(Year(DateAdd(DateInterval.Year, 18, DTPFNacimiento.Value)), 12, 31)
        End If
        ' A spouse always gets the fixed end date 31-12-2030, whatever the birth date.
        If ComboVinculo.Text = "Cónyugue" Then
            DTPVigenciaHasta.Value = New Date(2030, 12, 31)
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the coverage end each time the birth date control loses focus. A vínculo changed
    ''' afterwards does not trigger it again.
    ''' </summary>
    Private Sub DTPFNacimiento_LostFocus(sender As System.Object, e As System.EventArgs) Handles DTPFNacimiento.LostFocus
        Vigencia()
    End Sub

End Class
