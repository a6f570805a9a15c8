' Splits one journal detail line into cash-flow allocations stored through stored procedures, and
' shows how much of the line is still unallocated. On load the form reads the line's account and
' debit/credit totals, the sum of allocations already saved, the allocation grid and a two-level
' cash-flow tree. Saving sends the amount typed in TxtDebe or TxtHaber with the account and result
' code parsed from the chosen tree child. Deleting removes the grid's current row. Both then
' reload the grid and sums. Database calls run on the shared Conn, opened by Abre_Coneccion or
' Abre_Coneccion_ADM and closed by Cierra_Coneccion.
Imports System.Data.SqlClient

''' <summary>
''' Screen that splits one journal line across cash-flow categories. The line's key comes from
''' VELTEVIK_LlaveActual, its movement from VELTEVIK_LlaveActual2 and its label from VELTEVIK_LlaveActual3.
''' </summary>
Public Class FormEContTraspasaCFlujo
    Private Sub FormEContTraspasaCFlujo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtIdMovtoDet.Text = VELTEVIK_LlaveActual
        TxtIdMovto.Text = VELTEVIK_LlaveActual2
        TxtMovto.Text = VELTEVIK_LlaveActual3
        Call inicia_campos()
        ' suma_detalle runs before Llena_Campos because Llena_Campos subtracts TxtSumaDebe and
        ' TxtSumaHaber from the line totals to get the amount still to allocate.
        Call suma_detalle()
        Call Llena_Campos()
        Call llena_detalle()
        ' The first suma_detalle compared sums against totals that were not loaded yet, so only
        ' this second pass sets LblAviso against the real totals.
        Call suma_detalle()
    End Sub

    Private Sub ButtonBorrar_Click(sender As Object, e As EventArgs) Handles ButtonBorrar.Click
        If Not IsNothing(DGVBuscar.CurrentCell) Then
            ' The current cell must be selected as well as present; its row supplies the key of
            ' the allocation to delete.
            If DGVBuscar.CurrentCell.Selected Then
                If MsgBox("¿ Esta seguro de Eliminar ?", vbYesNo) = vbNo Then
                    Exit Sub
                End If

                Call Abre_Coneccion(False)
                Dim Cmd As System.Data.SqlClient.SqlCommand
                Cmd = New System.Data.SqlClient.SqlCommand("TORVEREX_contmovtodetalleCR_Eliminar", Conn)
                Cmd.CommandType = CommandType.StoredProcedure

                Dim ParIdMovtoDetCR As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@IdMovtoDetCR", SqlDbType.BigInt)
                ParIdMovtoDetCR.Value = DGVBuscar.Item("IdMovtoDetCR", DGVBuscar.CurrentCell.RowIndex).Value
                Cmd.Parameters.Add(ParIdMovtoDetCR)
                Try
                    ' Errors are only shown in a message, and the connection is closed and the
                    ' grid and sums are reloaded either way.
                    Dim R As SqlDataReader = Cmd.ExecuteReader()
                Catch exc As Exception
                    MsgBox(exc.ToString)
                End Try
                Call Cierra_Coneccion()
                Call llena_detalle()
                Call suma_detalle()
            Else
                MsgBox("Debe seleccionar un registro.")
            End If
        Else
            MsgBox("Debe seleccionar un registro.")
        End If
    End Sub
    Private Sub Llena_Campos()
        Call Abre_Coneccion(False)
        ''cuenta 
        Dim CmdC As New System.Data.SqlClient.SqlCommand
        CmdC.CommandText = String.Format("exec TORVEREX_contmovtodetalle_editar " & Val(TxtIdMovtoDet.Text))
        CmdC.Connection = Conn
        Dim SqlC As SqlDataReader = CmdC.ExecuteReader()
        If SqlC.Read() Then
            TxtCuenta.Text = IIf(DBNull.Value.Equals(SqlC("Cuenta")) = True, "", SqlC("Cuenta"))
            TxtCResultado.Text = IIf(DBNull.Value.Equals(SqlC("CResultado")) = True, "0", SqlC("CResultado"))
            ' Null amounts become 0, and both totals are then reformatted with N0 (grouping, no
            ' decimals), the same format suma_detalle uses, so its text comparison lines up.
            TxtTotalDebe.Text = IIf(DBNull.Value.Equals(SqlC("DEBE")) = True, 0, SqlC("DEBE"))
            TxtTotalHaber.Text = IIf(DBNull.Value.Equals(SqlC("HABER")) = True, 0, SqlC("HABER"))
            TxtTotalDebe.Text = CDbl(TxtTotalDebe.Text).ToString("N0")
            TxtTotalHaber.Text = CDbl(TxtTotalHaber.Text).ToString("N0")
            ' Val reads only the leading digits of the formatted text, which is enough because
            ' only zero is tested. A line with no debit is treated as a credit line, so only the
            ' credit fields stay editable, and the other way round.
            If Val(TxtTotalDebe.Text) = 0 Then
                TxtTotalDebe.ReadOnly = True
                TxtTotalHaber.ReadOnly = False
                TxtDebe.ReadOnly = True
                TxtHaber.ReadOnly = False
            Else
                TxtTotalDebe.ReadOnly = False
                TxtTotalHaber.ReadOnly = True
                TxtDebe.ReadOnly = False
                TxtHaber.ReadOnly = True
            End If
            ' Remaining amount to allocate: a debit total of 1,000 with 400 already allocated puts
            ' 600 in TxtDebe.
            TxtDebe.Text = (CDbl(TxtTotalDebe.Text) - CDbl(TxtSumaDebe.Text)).ToString("N0")
            TxtHaber.Text = (CDbl(TxtTotalHaber.Text) - CDbl(TxtSumaHaber.Text)).ToString("N0")
        End If
        SqlC.Close()
        Call Cierra_Coneccion()

        Call CargaTree()

    End Sub
    
    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click
        ' Blank or non-numeric amounts count as zero, and a save needs at least one nonzero side.
        If Not IsNumeric(TxtDebe.Text) Then
            TxtDebe.Text = 0
        End If
        If Not IsNumeric(TxtHaber.Text) Then
            TxtHaber.Text = 0
        End If

        If CDbl(TxtDebe.Text) = 0 And CDbl(TxtHaber.Text) = 0 Then
            MsgBox("Debe agregar valor distinto de 0.")
            Exit Sub
        End If
        ' Only child nodes carry an account and result code; top-level nodes are cash-flow
        ' categories.
        If TreeView1.SelectedNode Is Nothing OrElse TreeView1.SelectedNode.Level = 0 Then
            MsgBox("Debe seleccionar el segundo nivel de la lista del árbol.")
            Exit Sub
        End If
        Try
            Call Abre_Coneccion(False)
            Dim CmdD As System.Data.SqlClient.SqlCommand
            CmdD = New System.Data.SqlClient.SqlCommand("TORVEREX_contmovtodetalleCR_FlujoEfectivo_Grabar", Conn)
            CmdD.CommandType = CommandType.StoredProcedure
            Dim ParIdMovtodet As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@IdMovtoDet", SqlDbType.BigInt)
            ParIdMovtodet.Value = Val(TxtIdMovtoDet.Text)
            CmdD.Parameters.Add(ParIdMovtodet)
            Dim Parglosa As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@glosa", SqlDbType.VarChar, 50)
            Parglosa.Value = TxtGlosa.Text
            CmdD.Parameters.Add(Parglosa)
            Dim Parcresultado As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@cresultado", SqlDbType.VarChar, 20)
            ' Child node text is split on '/'. For a text such as 1101/CC01, CC01 goes to
            ' @cresultado and 1101 to @Cuenta. A text with no slash throws here and ends in the
            ' Catch below.
            Parcresultado.Value = TreeView1.SelectedNode.Text.Split("/")(1)
            CmdD.Parameters.Add(Parcresultado)
           
            Dim Pardebe As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@debe", SqlDbType.Money)
            Pardebe.Value = CDbl(TxtDebe.Text)
            CmdD.Parameters.Add(Pardebe)
            Dim Parhaber As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@haber", SqlDbType.Money)
            Parhaber.Value = CDbl(TxtHaber.Text)

            CmdD.Parameters.Add(Parhaber)
            Dim ParCuenta As System.Data.SqlClient.SqlParameter = New System.Data.SqlClient.SqlParameter("@Cuenta", SqlDbType.VarChar)
            ParCuenta.Value = TreeView1.SelectedNode.Text.Split("/")(0)
            CmdD.Parameters.Add(ParCuenta)
            Dim RD As SqlDataReader = CmdD.ExecuteReader()
            Call Cierra_Coneccion()
            ' inicia_campos clears the gloss and amounts before the grid and sums are refreshed
            ' from the database.
            Call inicia_campos()
            Call llena_detalle()
            Call suma_detalle()

        Catch ex As Exception
            Call Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try



    End Sub

    ''' <summary>
    ''' Command and reader that each CargaTree run reassigns.
    ''' </summary>
    Dim CmdCuenta As SqlCommand
    Dim Sqlcuenta As SqlDataReader
    Dim i2 As Integer
    Dim i3 As Integer
    Dim i4 As Integer
    Dim i5 As Integer
    Dim n1 As Integer
    Dim n2 As Integer
    Dim n3 As Integer
    Dim n4 As Integer
    Dim n5 As Integer
    Dim wcta As String = ""
    Public Sub CargaTree()
        Try
            Call Abre_Coneccion_ADM()
            CmdCuenta = New SqlCommand
            CmdCuenta.CommandText = String.Format("exec TORVEREX_conf_efectivo_buscar @Cliente, @Empresa")
            ' A null client or company global is sent as an empty string.
            CmdCuenta.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
            CmdCuenta.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
            CmdCuenta.Connection = Conn
            Sqlcuenta = CmdCuenta.ExecuteReader()
            TreeView1.Nodes.Clear()
            Dim nivel1 As String = ""
            Dim nivel2 As String = ""
            Dim wcta As String = ""
            Dim root0 As New TreeNode
            Dim root As New TreeNode
            TreeView1.BeginUpdate()
            ' Rows with a null id_mplan become top-level nodes keyed by id_efectivo_n1, with text
            ' id/description. Every other row is added under the most recent top-level node, so
            ' the procedure must list each category before its items.
            While Sqlcuenta.Read()
                With TreeView1

                    nivel1 = wcta
                    If DBNull.Value.Equals(Sqlcuenta("id_mplan")) = True Then
                        nivel1 = Sqlcuenta("id_efectivo_n1").ToString
                        wcta = Sqlcuenta("id_efectivo_n1").ToString & "/" & Sqlcuenta("ds_efectivo_n1").ToString
                        root = .Nodes.Add(nivel1, wcta)
                    End If

                    If DBNull.Value.Equals(Sqlcuenta("id_mplan")) = False Then
                        wcta = Sqlcuenta("ds_mplan").ToString
                        nivel2 = nivel1 + wcta
                        root0 = root.Nodes.Add(nivel2, wcta)
                    End If
                End With
            End While
            ' BeginUpdate and EndUpdate keep the tree from repainting once per added node.
            TreeView1.EndUpdate()
            Sqlcuenta.Close()
            Call Cierra_Coneccion()
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub inicia_campos()
        TxtGlosa.Text = ""
        TxtDebe.Text = 0
        TxtHaber.Text = 0
        ' Zeroing the sums matters when the Suma procedure returns no row, because suma_detalle
        ' then leaves these fields as they are.
        TxtSumaDebe.Text = 0
        TxtSumaHaber.Text = 0
    End Sub
    Private Sub llena_detalle()
        Call Abre_Coneccion(False)
        Dim CmdTEE As String
        CmdTEE = "exec TORVEREX_contmovtodetalleCR_buscar " & Val(TxtIdMovtoDet.Text)
        ' The grid must expose an IdMovtoDetCR column, which ButtonBorrar_Click reads to find the
        ' row to delete.
        Dim DA As SqlDataAdapter = New SqlDataAdapter(CmdTEE, Conn)
        Dim DS As BindingSource = New BindingSource
        Dim DT As DataTable = New DataTable
        DA.Fill(DT)
        DS.DataSource = DT
        DGVBuscar.DataSource = DS.DataSource
        Call Cierra_Coneccion()
    End Sub
    Private Sub suma_detalle()
        'total debe/haber
        Call Abre_Coneccion(False)
        Dim CmdN1 As New System.Data.SqlClient.SqlCommand
        CmdN1.CommandText = String.Format("exec TORVEREX_contmovtodetalleCR_Suma " & Val(TxtIdMovtoDet.Text))
        CmdN1.Connection = Conn
        Dim SqlN1 As SqlDataReader = CmdN1.ExecuteReader()
        ' With no row returned, the sum fields keep their previous text.
        If SqlN1.Read() Then
            TxtSumaDebe.Text = IIf(DBNull.Value.Equals(SqlN1("TotalDebe")) = True, "0", SqlN1("TotalDebe"))
            TxtSumaHaber.Text = IIf(DBNull.Value.Equals(SqlN1("TotalHaber")) = True, "0", SqlN1("TotalHaber"))
            TxtSumaDebe.Text = CDbl(TxtSumaDebe.Text).ToString("N0")
            TxtSumaHaber.Text = CDbl(TxtSumaHaber.Text).ToString("N0")
        End If
        SqlN1.Close()
        Call Cierra_Coneccion()
        ' The values are compared as N0 text, so amounts that round to the same whole number, such
        ' as 999.6 and 1,000, count as matching.
        If TxtSumaDebe.Text <> TxtTotalDebe.Text Or TxtSumaHaber.Text <> TxtTotalHaber.Text Then
            LblAviso.Text = "Totales NO coinciden"
        Else
            LblAviso.Text = ""
        End If

    End Sub
End Class
