' Records a manual progress quantity for an area, item or resource. On load, the form copies
' shared module-level values into its text boxes. On save, it checks the quantity, asks for
' confirmation before an area-wide change, and then passes every field to one of two stored
' procedures. Option Compare Text makes the string tests below case-insensitive, so "area" also
' matches "Area".
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEAvancePptoAreaPartida
    ''' <summary>
    ''' Set once on load; Grabar uses it to choose the stored procedure.
    ''' </summary>
    Public xtipo As String


    Private Sub FormEAvancePptoAreaPartida_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEAvancePptoAreaPartida_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The caller must fill these shared variables before showing the form, because they are
        ' read only here. LlaveActual10 feeds IdDet, out of sequence.
        TxtIdAvance.Text = VELTEVIK_LlaveActual
        TxtCodigoArea.Text = VELTEVIK_LlaveActual2
        TxtNombreArea.Text = VELTEVIK_LlaveActual3
        TxtPartida.Text = VELTEVIK_LlaveActual4
        TxtIdDet.Text = VELTEVIK_LlaveActual10
        TxtNombrePartida.Text = VELTEVIK_LlaveActual5
        TxtIdRec.Text = VELTEVIK_LlaveActual6
        TxtNombreRec.Text = VELTEVIK_LlaveActual7
        TxtIdAnalisis.Text = VELTEVIK_LlaveActual8
        TxtTipo.Text = VELTEVIK_LlaveActual9


        xtipo = VELTEVIK_varstr1
    End Sub

    Private Sub ButtonGrabar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonGrabar.Click

        ' Passing IsNumeric lets the CDbl conversion in Grabar succeed. For example, "12.5"
        ' proceeds and "abc" stops with a message.
        If IsNumeric(TxtCantidad.Text) Then
        Else
            MsgBox("Cantidad debe ser valor numerico valido.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The warning appears only when no item and no resource narrow the change, so it applies
        ' to the whole area.
        If TxtTipo.Text = "Area" And TxtPartida.Text = "" And TxtIdRec.Text = "" Then
            If MsgBox("Usted esta a punto de modificar el avance de toda el area. ¿ Desea continuar ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

        End If

        Me.Grabar()

    End Sub

    ''' <summary>
    ''' On success, the form closes after the call. On any exception, the message is shown and the
    ''' form stays open for another try.
    ''' </summary>
    Private Sub Grabar()
        Dim xstrsql0 As String

        ' Only "AvanceA" selects the A procedure; any other value, including empty, uses the
        ' default one.
        If xtipo = "AvanceA" Then
            xstrsql0 = "TORVEREX_obraavancedet_GrabarAvanceManualA"
        Else
            xstrsql0 = "TORVEREX_obraavancedet_GrabarAvanceManual"
        End If

        Dim cmd As SqlClient.SqlCommand = Nothing
        Dim dr As SqlClient.SqlDataReader = Nothing

        Try

            Abre_Coneccion(False)

            cmd = New SqlClient.SqlCommand(xstrsql0, Conn)
            Dim param0 As SqlClient.SqlParameter
            Dim param0a As SqlClient.SqlParameter
            Dim param0b As SqlClient.SqlParameter
            Dim param0c As SqlClient.SqlParameter
            Dim param1 As SqlClient.SqlParameter
            Dim param2 As SqlClient.SqlParameter
            Dim param3 As SqlClient.SqlParameter


            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = 2000

            param0 = New SqlClient.SqlParameter("@IdAvance", SqlDbType.BigInt)
            ' Val returns 0 for empty or non-numeric text, so a blank id is sent as 0.
            param0.Value = Val(TxtIdAvance.Text)
            cmd.Parameters.Add(param0)

            param0a = New SqlClient.SqlParameter("@codigoarea", SqlDbType.VarChar, 10)
            param0a.Value = TxtCodigoArea.Text
            cmd.Parameters.Add(param0a)

            param0b = New SqlClient.SqlParameter("@Partida", SqlDbType.VarChar, 15)
            param0b.Value = TxtPartida.Text
            cmd.Parameters.Add(param0b)

            ' Reusing the variable is harmless because the previous parameter object is already in
            ' the collection.
            param0b = New SqlClient.SqlParameter("@IdDet", SqlDbType.BigInt)
            param0b.Value = Val(TxtIdDet.Text)
            cmd.Parameters.Add(param0b)

            param0c = New SqlClient.SqlParameter("@IdRec", SqlDbType.VarChar, 20)
            param0c.Value = TxtIdRec.Text
            cmd.Parameters.Add(param0c)

            param1 = New SqlClient.SqlParameter("@IdAnalisis", SqlDbType.BigInt)
            param1.Value = Val(TxtIdAnalisis.Text)
            cmd.Parameters.Add(param1)

            param2 = New SqlClient.SqlParameter("@cantidad", SqlDbType.Money)
            param2.Value = CDbl(TxtCantidad.Text)
            cmd.Parameters.Add(param2)

            param3 = New SqlClient.SqlParameter("@Tipo", SqlDbType.VarChar, 15)
            param3.Value = TxtTipo.Text
            cmd.Parameters.Add(param3)

            ' The reader is closed at once, and no rows are read from it.
            dr = cmd.ExecuteReader()
            dr.Close()

            Cierra_Coneccion()

            Me.Close()

        Catch ex As Exception

            ' The connection is closed only if it is still open.
            If Conn IsNot Nothing AndAlso Conn.State <> ConnectionState.Closed Then Cierra_Coneccion()
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly)

        Finally
            ' These run on both paths and release the reader and command.
            If dr IsNot Nothing Then dr.Close()
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try

    End Sub


    Private Sub ButtonAyuda_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAyuda.Click
        Dim xfrmayuda As FormAAyuda

        xfrmayuda = New FormAAyuda

        ' This overwrites the shared key that Load read, so anyone reopening this form must set it
        ' again.
        VELTEVIK_LlaveActual = "FormEAvancePptoAreaPartida"

        xfrmayuda.Show()


    End Sub
End Class
