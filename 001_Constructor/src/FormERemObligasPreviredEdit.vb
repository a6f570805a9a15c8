' Edits a code and name pair for one record id, tied to a year and month and scoped to the current
' client and company. On load it takes the id, year, month and action from shared globals and
' clears both text boxes. When the id is nonzero it refills them from the edit stored procedure.
' Saving sends the id, code, name, month, year, client and company to the save procedure, then
' closes the form. A lookup dialog can fill the pair, and deleting saves it blank.
Imports System.Data
Imports System.Data.SqlClient

Public Class FormERemObligasPreviredEdit
    Public MOD_AccionActual As String
    ''' <summary>
    ''' Record id for this form; 0 means Llena_Campos runs no query, so the boxes start empty.
    ''' </summary>
    Public wid As Long
    Public xano As Long
    Public xmes As Long


    Private Sub RemVaraiblesValor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub RemVaraiblesValor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Copied into fields because the help buttons later overwrite these shared keys
        ' (VELTEVIK_LlaveActual becomes the form name, VELTEVIK_LlaveActual2/3 the year and month).
        MOD_AccionActual = VELTEVIK_AccionActual
        wid = VELTEVIK_LlaveActual
        xano = VELTEVIK_LlaveActual2
        xmes = VELTEVIK_LlaveActual3

        Inicia_campos()
        ' Inicia_campos clears only the code and name, so this description stays on screen. GRABAR
        ' never sends it, so it is display only.
        TxtDescripcion.Text = VELTEVIK_LlaveActual4
        Llena_Campos()
    End Sub

    Private Sub Inicia_campos()
        TxtCodVar.Text = ""
        TxtNombre.Text = ""
 
    End Sub

    Private Sub Llena_Campos()
        Dim DATASET_LLENA_CAMPOS As New DataSet
        If wid <> 0 Then
            Abre_Coneccion(False)
            Dim Command As New SqlClient.SqlCommand
            Dim dr As SqlDataReader
            ' The id is written into the command text as digits, while client and company go in as
            ' bound parameters. String.Format has no placeholders here, so it returns the text
            ' unchanged.
            Command.CommandText = String.Format("exec TORVEREX_RemObligadasPrevi_Editar " & wid & ",@Cliente,@Empresa")
            Command.Parameters.AddWithValue("@Cliente", VELTEVIK_Cliente)
            Command.Parameters.AddWithValue("@Empresa", VELTEVIK_Empresa)
            Command.Connection = Conn
            dr = Command.ExecuteReader
            ' Only the first row is used. A DBNull column becomes an empty string, so a null
            ' Nombre shows as "".
            If dr.Read Then
                TxtCodVar.Text = IIf(System.DBNull.Value.Equals(dr.Item("Codvar")) = True, "", dr.Item("Codvar"))
                TxtNombre.Text = IIf(System.DBNull.Value.Equals(dr.Item("Nombre")) = True, "", dr.Item("Nombre"))

               
            End If
            dr.Close()
            Cierra_Coneccion()
        Else

        End If

    End Sub

   
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        GRABAR()
    End Sub

    ''' <summary>
    ''' The same save path serves both editing and deleting; only the text box contents differ.
    ''' </summary>
    Private Sub GRABAR()

        Try
            Abre_Coneccion(False)

            Dim Command As New SqlCommand("TORVEREX_RemObligadasPrevi_Grabar", Conn)
            Command.CommandType = CommandType.StoredProcedure

            Dim P01 As New SqlParameter("@id", SqlDbType.Int)
            P01.Value = wid
            Command.Parameters.Add(P01)

 


            Dim P03 As New SqlParameter("@CodVar", SqlDbType.VarChar, 10)
            P03.Value = TxtCodVar.Text
            Command.Parameters.Add(P03)

            Dim P04 As New SqlParameter("@nombre", SqlDbType.VarChar, 100)
            P04.Value = TxtNombre.Text
            Command.Parameters.Add(P04)

            Dim P05 As New SqlParameter("@mes", SqlDbType.BigInt)
            P05.Value = xmes
            Command.Parameters.Add(P05)

            Dim P06 As New SqlParameter("@ano", SqlDbType.BigInt)
            P06.Value = xano
            Command.Parameters.Add(P06)

 
            Dim paramCliente As New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
            paramCliente.Value = VELTEVIK_Cliente
            Command.Parameters.Add(paramCliente)

            Dim paramEmpresa As New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
            paramEmpresa.Value = VELTEVIK_Empresa
            Command.Parameters.Add(paramEmpresa)

            Dim rs As SqlDataReader
            rs = Command.ExecuteReader

            Cierra_Coneccion()
            ' The form closes only when the procedure ran without an exception. On any failure the
            ' full exception text is shown and the form stays open for another try.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub ButtonAyudaCodVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaCodVar.Click
        Dim FormHs As New FormBRemVariables

        ' The lookup runs in selection mode, limited to this record's year and month. The string
        ' globals are cleared first, so if the lookup sets nothing, both boxes end up blank.
        VELTEVIK_AccionActual = "Seleccionar"
        VELTEVIK_LlaveActual2 = xano
        VELTEVIK_LlaveActual3 = xmes
        VELTEVIK_varstr1 = ""
        VELTEVIK_varstr2 = ""
        FormHs.ShowDialog()
        ' The name returns in VELTEVIK_varstr1 and the code in VELTEVIK_varstr2, the reverse of the
        ' on-screen order.
        TxtNombre.Text = VELTEVIK_varstr1
        TxtCodVar.Text = VELTEVIK_varstr2

    End Sub

    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        ' Deleting is a save of a blank code and name for the same id, year and month.
        TxtCodVar.Text = ""
        TxtNombre.Text = ""
        GRABAR()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click


        Dim FormHs As New FormAAyuda
        VELTEVIK_LlaveActual = "FormERemObligasPreviredEdit"
        ' The help form is opened without waiting, unlike the modal lookup dialog.
        FormHs.Show()
    End Sub
End Class
