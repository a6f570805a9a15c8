' Edits the stored value of one contract detail parameter, whose data type decides whether it is a
' quantity, a date or text. On load, keys passed through globals fill the hidden fields.
' Inicia_campos then shows the control that matches the type, and Llena_Campos loads the saved
' value. Saving sends the ids and the value to one stored procedure and closes the form when it
' succeeds. With Option Compare Text, the type comparisons against aRemVarFormato ignore letter
' case.
Option Compare Text

Public Class FormERemContratoEdit
    Public MOD_AccionActual As String
    Public wId As Long
    Public xano, xmes As Long

    Private Sub RemVaraiblesValor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    ''' <summary>
    ''' The caller passes the keys through the VELTEVIK_ globals, so it must set them before showing this
    ''' form.
    ''' </summary>
    Private Sub RemVaraiblesValor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdContdet.Text = VELTEVIK_LlaveActual
        TxtDescripcion.Text = VELTEVIK_LlaveActual2
        txtTipoDato.Text = VELTEVIK_LlaveActual3
        TxtIdparametro.Text = VELTEVIK_LlaveActual4
        TxtIdContrato.Text = VELTEVIK_LlaveActual5
        ' Inicia_campos must run first because it sets the visible control and a default value;
        ' Llena_Campos then overwrites that default only when a saved row is found.
        Inicia_campos()
        Llena_Campos()
    End Sub
    Private Sub Inicia_campos()
        ' If the type matches none of the three entries, no control's visibility or label is
        ' changed.
        If txtTipoDato.Text = aRemVarFormato(0) Then
            TxValorC.Text = 0
            TxValorC.Visible = True
            DTPValor.Visible = False
            TxtValor.Visible = False
            Label2.Text = "Cantidad"
        ElseIf txtTipoDato.Text = aRemVarFormato(1) Then
            DTPValor.Value = VELTEVIK_Fecha
            TxValorC.Visible = False
            DTPValor.Visible = True
            TxtValor.Visible = False
            Label2.Text = "Fecha"
        ElseIf txtTipoDato.Text = aRemVarFormato(2) Then
            TxtValor.Text = ""
            TxValorC.Visible = False
            DTPValor.Visible = False
            TxtValor.Visible = True
            Label2.Text = "Texto"
        End If
    End Sub
    Private Sub Llena_Campos()
        Dim Cmd As SqlClient.SqlCommand
        Dim dr As SqlClient.SqlDataReader
        Dim Ds_Familia As New System.Data.DataSet
        ' An id of 0 skips the read, so the defaults set by Inicia_campos stay in place.
        If Not TxtIdContdet.Text = 0 Then
            Abre_Coneccion(False)
            Cmd = New SqlClient.SqlCommand
            Cmd.CommandText = "exec TORVEREX_RemContratoDetalleParam_Editar @IdContDet"
            ' Val reads only the leading number, so "12abc" becomes 12.
            Cmd.Parameters.Add("@IdContDet", SqlDbType.BigInt).Value = Val(TxtIdContdet.Text)
            Cmd.Connection = Conn
            dr = Cmd.ExecuteReader()
            ' Only the first row is used, and when there is no row the defaults are kept.
            If dr.Read Then
                If txtTipoDato.Text = aRemVarFormato(0) Then
                    TxValorC.Text = IIf(System.DBNull.Value.Equals(dr.Item("Valor")), "", dr.Item("Valor"))
                ElseIf txtTipoDato.Text = aRemVarFormato(1) Then
                    ' A null Valor becomes "", which IsDate rejects, so both null and unparsable
                    ' dates fall back to VELTEVIK_Fecha.
                    If IsDate(IIf(System.DBNull.Value.Equals(dr.Item("Valor")), "", dr.Item("Valor"))) Then
                        DTPValor.Value = IIf(System.DBNull.Value.Equals(dr.Item("Valor")), "01/01/1900", dr.Item("Valor"))
                    Else
                        DTPValor.Value = VELTEVIK_Fecha
                    End If

                ElseIf txtTipoDato.Text = aRemVarFormato(2) Then
                    TxtValor.Text = IIf(System.DBNull.Value.Equals(dr.Item("Valor")), "", dr.Item("Valor"))
                End If
            End If
            dr.Close()
            Cierra_Coneccion()
        End If
    End Sub
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        GRABAR()
    End Sub
    Private Sub GRABAR()
        Try
            Abre_Coneccion(False)
            ' The same procedure is called for every save, so it receives the detail, contract and
            ' parameter ids every time.
            Dim cmdDetF As New SqlClient.SqlCommand("TORVEREX_RemContratoDetalleParam_Grabar", Conn)
            cmdDetF.CommandType = CommandType.StoredProcedure
            Dim par1 As New SqlClient.SqlParameter("@IdContDet", SqlDbType.BigInt)
            par1.Value = Val(TxtIdContdet.Text)
            cmdDetF.Parameters.Add(par1)
            Dim par2 As New SqlClient.SqlParameter("@IdContrato", SqlDbType.BigInt)
            par2.Value = Val(TxtIdContrato.Text)
            cmdDetF.Parameters.Add(par2)
            Dim par3 As New SqlClient.SqlParameter("@IdParametro", SqlDbType.BigInt)
            par3.Value = Val(TxtIdparametro.Text)
            cmdDetF.Parameters.Add(par3)
            ' All three types share one VarChar(300) parameter, so quantities and dates are stored
            ' as text.
            Dim par5 As New SqlClient.SqlParameter("@Valor", SqlDbType.VarChar, 300)
            If txtTipoDato.Text = aRemVarFormato(0) Then
                par5.Value = TxValorC.Text
            ElseIf txtTipoDato.Text = aRemVarFormato(1) Then
                par5.Value = DTPValor.Value
            ElseIf txtTipoDato.Text = aRemVarFormato(2) Then
                par5.Value = TxtValor.Text
            End If
            cmdDetF.Parameters.Add(par5)
            ' The reader is used only to run the procedure and is closed before the connection is
            ' closed.
            cmdDetF.ExecuteReader().Close()
            Cierra_Coneccion()
            ' The form closes only after a successful save, and on an error it stays open with the
            ' entered values still there.
            Me.Close()
        Catch ex As Exception
            Cierra_Coneccion()
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is deleted here: the value is reset to its type's default (0, VELTEVIK_Fecha or
    ''' empty text) and saved through GRABAR.
    ''' </summary>
    Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
        If txtTipoDato.Text = aRemVarFormato(0) Then
            TxValorC.Text = 0
        ElseIf txtTipoDato.Text = aRemVarFormato(1) Then
            DTPValor.Value = VELTEVIK_Fecha
        ElseIf txtTipoDato.Text = aRemVarFormato(2) Then
            TxtValor.Text = ""
        End If
        GRABAR()
    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim NFAyuda As New FormAAyuda
        ' This replaces the shared key that was copied into TxtIdContdet at load with the form's
        ' name before the help window opens without blocking.
        VELTEVIK_LlaveActual = "FormERemContratoEdit"
        NFAyuda.Show()
    End Sub
End Class
