''' <summary>
''' Edits one set of resource-level settings for the current client and company: a level count, five
''' level sizes and an account level. On load, the two combos are filled with 1 to 5, the stored row
''' is read through a stored procedure into the controls, and the form is locked in view mode. Edit
''' unlocks the panel. Save validates the boxes, writes all seven values through another stored
''' procedure, and returns to view mode. Both database paths open the shared connection just before
''' their command and close it afterwards.
''' </summary>
Public Class FormVIopciones
    Public MOD_AccionActual As String, MOD_LlaveActual As Object 'Almacena la Accion y Llave del modulo del formulario

    Public widctacont As Long
    Public widctacont1 As Long

    Private Sub ButtonEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEditar.Click
        ' Mode 2 unlocks the panel but enables Save only if Valida_Usuario("A2", 3) returns True.
        ' A user without that permission can change the fields but cannot store them.
        Activa_Campos(2)
    End Sub

    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click

        ' va stays True only when both checks pass. Otherwise a message is shown and Grabar is
        ' never reached.
        Dim va As Boolean = True
        ' Every box must hold a whole number, and the total of the levels must not exceed 10:
        ' 3+3+2+2+0 = 10 saves, while 3+3+3+2+0 = 11 is rejected.
        If Not (EsEntero(ComboRecNiv.Text) AndAlso EsEntero(TxtRecNiv1.Text) AndAlso EsEntero(TxtRecNiv2.Text) AndAlso EsEntero(TxtRecNiv3.Text) _
                AndAlso EsEntero(TxtRecNiv4.Text) AndAlso EsEntero(TxtRecNiv5.Text) AndAlso EsEntero(ComboRecCta.Text)) Then
            MsgBox("Todos los niveles deben ser números enteros.")
            va = False
        ElseIf Val(TxtRecNiv1.Text) + Val(TxtRecNiv2.Text) + Val(TxtRecNiv3.Text) + Val(TxtRecNiv4.Text) + Val(TxtRecNiv5.Text) > 10 Then
            MsgBox("La suma de los niveles de clase de recurso no debe ser mayor a 10.")
            va = False
        End If

        If va Then
            Grabar()
        End If

    End Sub

    ''' <summary>
    ''' TryParse rejects empty text and decimals such as "2.5", so a blank box blocks the save. It
    ''' accepts surrounding spaces and a leading sign.
    ''' </summary>
    Private Function EsEntero(ByVal texto As String) As Boolean
        Dim n As Integer
        Return Integer.TryParse(texto, n)
    End Function

    ''' <summary>
    ''' n selects the mode: 1 for new, 2 for edit, 3 for view. Any other value leaves the controls
    ''' as they are.
    ''' </summary>
    Private Sub Activa_Campos(ByVal n As Integer)

        If n = 1 Then ' Nuevo registro
            Panel2.Enabled = True
            ButtonGrabar.Enabled = True
            ButtonEditar.Enabled = False
            LblAccion.Text = "Creando..."

        ElseIf n = 2 Then ' Editar registro

            Panel2.Enabled = True
            ButtonGrabar.Enabled = Valida_Usuario("A2", 3)
            ButtonEditar.Enabled = False
            LblAccion.Text = "Editando..."

        ElseIf n = 3 Then ' Visualizar registro

            Panel2.Enabled = False
            ButtonGrabar.Enabled = False
            ' In view mode the same permission check decides whether editing can start at all.
            ButtonEditar.Enabled = Valida_Usuario("A2", 3)
            LblAccion.Text = "Vista"
        End If

    End Sub
    Private Sub Grabar()

        'Crea conexion  a la Base de datos
        Abre_Coneccion(False)

        ' Each level value is passed as its text into an Int parameter, and SqlClient converts it
        ' when the command runs. The integer check in ButtonGrabar_Click is what keeps that
        ' conversion from failing.
        Dim sCmd As New SqlClient.SqlCommand("Torverex_VIOpciones_grabar", Conn)
        sCmd.CommandType = CommandType.StoredProcedure

        Dim Sq1 = New SqlClient.SqlParameter("@cliente", SqlDbType.VarChar, 10)
        Sq1.Value = VELTEVIK_Cliente
        sCmd.Parameters.Add(Sq1)

        Dim Sq2 = New SqlClient.SqlParameter("@empresa", SqlDbType.VarChar, 10)
        Sq2.Value = VELTEVIK_Empresa
        sCmd.Parameters.Add(Sq2)

        Dim Sq3 = New SqlClient.SqlParameter("@RecCantNiveles", SqlDbType.Int)
        Sq3.Value = ComboRecNiv.Text
        sCmd.Parameters.Add(Sq3)

        Dim Sq4 = New SqlClient.SqlParameter("@RecCantNivel1", SqlDbType.Int)
        Sq4.Value = TxtRecNiv1.Text
        sCmd.Parameters.Add(Sq4)

        Dim Sq5 = New SqlClient.SqlParameter("@RecCantNivel2", SqlDbType.Int)
        Sq5.Value = TxtRecNiv2.Text
        sCmd.Parameters.Add(Sq5)

        Dim Sq6 = New SqlClient.SqlParameter("@RecCantNivel3", SqlDbType.Int)
        Sq6.Value = TxtRecNiv3.Text
        sCmd.Parameters.Add(Sq6)

        Dim Sq7 = New SqlClient.SqlParameter("@RecCantNivel4", SqlDbType.Int)
        Sq7.Value = TxtRecNiv4.Text
        sCmd.Parameters.Add(Sq7)

        Dim Sq8 = New SqlClient.SqlParameter("@RecCantNivel5", SqlDbType.Int)
        Sq8.Value = TxtRecNiv5.Text
        sCmd.Parameters.Add(Sq8)

        Dim Sq9 = New SqlClient.SqlParameter("@RecNivelCuenta", SqlDbType.Int)
        Sq9.Value = ComboRecCta.Text
        sCmd.Parameters.Add(Sq9)

        Try
            sCmd.ExecuteNonQuery()
        Finally
            Cierra_Coneccion()
        End Try

        Activa_Campos(3)

    End Sub

    Private Sub FormVIopciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        ' Inicia_campos runs first so the combos have their items and the boxes are blank before
        ' Llena_Campos overwrites them with stored values.
        Inicia_campos()
        Llena_Campos()

        Activa_Campos(3)
    End Sub

    Private Sub Inicia_campos()
        ComboRecNiv.Items.Add("1")
        ComboRecNiv.Items.Add("2")
        ComboRecNiv.Items.Add("3")
        ComboRecNiv.Items.Add("4")
        ComboRecNiv.Items.Add("5")
        ComboRecNiv.SelectedIndex = 0

        ComboRecCta.Items.Add("1")
        ComboRecCta.Items.Add("2")
        ComboRecCta.Items.Add("3")
        ComboRecCta.Items.Add("4")
        ComboRecCta.Items.Add("5")
        ComboRecCta.SelectedIndex = 0

        TxtRecNiv1.Text = ""
        TxtRecNiv2.Text = ""
        TxtRecNiv3.Text = ""
        TxtRecNiv4.Text = ""
        TxtRecNiv5.Text = ""
    End Sub

    Private Sub Llena_Campos()
        Dim Reader As SqlClient.SqlDataReader
        Dim dataSet As New DataSet()
        Dim sqlCmd As SqlClient.SqlCommand

        Abre_Coneccion(False)

        sqlCmd = New SqlClient.SqlCommand()

        sqlCmd.CommandText = "exec Torverex_VIOpciones_editar @cliente, @empresa"
        ' A client or company that is Nothing is sent as an empty string rather than as a missing
        ' value.
        sqlCmd.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        sqlCmd.Parameters.AddWithValue("@empresa", If(VELTEVIK_Empresa, ""))

        sqlCmd.Connection = Conn

        Reader = sqlCmd.ExecuteReader()

        ' Only the first returned row is used.
        If (Reader.Read()) Then
            ' A NULL column becomes an empty box, which EsEntero then rejects on save until the
            ' user fills it in.
            ComboRecNiv.Text = IIf(DBNull.Value.Equals(Reader.Item("RecCantNiveles")), "", Reader.Item("RecCantNiveles"))
            TxtRecNiv1.Text = IIf(DBNull.Value.Equals(Reader.Item("RecCantNivel1")), "", Reader.Item("RecCantNivel1"))
            TxtRecNiv2.Text = IIf(DBNull.Value.Equals(Reader.Item("RecCantNivel2")), "", Reader.Item("RecCantNivel2"))
            TxtRecNiv3.Text = IIf(DBNull.Value.Equals(Reader.Item("RecCantNivel3")), "", Reader.Item("RecCantNivel3"))
            TxtRecNiv4.Text = IIf(DBNull.Value.Equals(Reader.Item("RecCantNivel4")), "", Reader.Item("RecCantNivel4"))
            TxtRecNiv5.Text = IIf(DBNull.Value.Equals(Reader.Item("RecCantNivel5")), "", Reader.Item("RecCantNivel5"))
            ComboRecCta.Text = IIf(DBNull.Value.Equals(Reader.Item("RecNivelCuenta")), "", Reader.Item("RecNivelCuenta"))
        Else
            ' With no stored row, every field shows 0. That passes both save checks (sum 0), so
            ' the first save stores a full set of values.
            ComboRecNiv.Text = "0"
            TxtRecNiv1.Text = "0"
            TxtRecNiv2.Text = "0"
            TxtRecNiv3.Text = "0"
            TxtRecNiv4.Text = "0"
            TxtRecNiv5.Text = "0"
            ComboRecCta.Text = "0"
        End If

        Reader.Close()
        Cierra_Coneccion()
    End Sub

End Class
