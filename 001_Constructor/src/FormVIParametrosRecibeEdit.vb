' Edits one stored parameter value and saves it back through a stored procedure. On load the form
' copies its keys from shared globals, then Inicia_campos shows the one input that fits the data
' type before Llena_Campos fills it from the database. Grabar and Eliminar both end in GRABAR,
' which sends whichever input the data type selects. Option Compare Text makes every
' aRemVarFormato match against txtTipoDato ignore case.
Option Compare Text

Imports System
Imports System.Data
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Edit window for one additional parameter value (VIParametrosRecibe). Its keys come from the VELTEVIK_Llave globals at load,
''' and the data type picks one of three inputs: aRemVarFormato(0) quantity, (1) date, (2) text.
''' </summary>
Public Class FormVIParametrosRecibeEdit

    'Campos Públicos
    Public MOD_AccionActual As String
    Public wId As Long
    Public xano As Long
    Public xmes As Long


    Private Sub FormVIParametrosRecibeEdit_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The globals must be set by the caller before the form opens, since every later step
        ' reads only these text boxes.
        MOD_AccionActual = VELTEVIK_AccionActual
        TxtIdContdet.Text = VELTEVIK_LlaveActual
        TxtDescripcion.Text = VELTEVIK_LlaveActual2
        txtTipoDato.Text = VELTEVIK_LlaveActual3
        TxtIdparametro.Text = VELTEVIK_LlaveActual4
        TxtIdContrato.Text = VELTEVIK_LlaveActual5

        ' Order matters: Inicia_campos sets visibility and defaults first, so a stored value read
        ' by Llena_Campos overwrites the default rather than being reset by it.
        Inicia_campos()
        Llena_Campos()

    End Sub

    Private Sub ButtonEliminar_Click(sender As Object, e As EventArgs) Handles ButtonEliminar.Click


        ' Eliminar deletes no row. It resets the value to the type's default (0, VELTEVIK_Fecha or
        ' empty) and saves it through the same procedure.
        If aRemVarFormato(0) = txtTipoDato.Text Then

            TxValorC.Text = 0

        ElseIf aRemVarFormato(1) = txtTipoDato.Text Then

            DTPValor.Value = VELTEVIK_Fecha


        ElseIf aRemVarFormato(2) = txtTipoDato.Text Then

            TxtValor.Text = ""

        End If

        ' GRABAR closes the form on success, so the reset value is saved and the window ends in
        ' one step.
        GRABAR()

    End Sub

    ''' <summary>
    ''' Connection opening and closing are paired here on both paths; the form closes only when the
    ''' procedure call succeeds, and on failure it stays open with the entered value so the user can
    ''' retry.
    ''' </summary>
    Private Sub GRABAR()
        Try

            Abre_Coneccion(False)
            Dim command = New SqlClient.SqlCommand("TORVEREX_VIParametrosRecibe_Grabar", Conn)
            command.CommandType = CommandType.StoredProcedure
            ' Val reads the leading number of the text, so "12abc" gives 12 and an empty box gives
            ' 0.
            Dim parameter = New SqlClient.SqlParameter("@IdContDet", SqlDbType.BigInt) With {.Value = Val(TxtIdContdet.Text)}
            command.Parameters.Add(parameter)

            Dim parameter2 = New SqlClient.SqlParameter("@IdContrato", SqlDbType.BigInt) With {.Value = Val(TxtIdContrato.Text)}
            command.Parameters.Add(parameter2)

            Dim parameter3 = New SqlClient.SqlParameter("@IdParametro", SqlDbType.BigInt) With {.Value = Val(TxtIdparametro.Text)}
            command.Parameters.Add(parameter3)

            ' One VarChar(300) parameter carries all three kinds, so quantity, date and text
            ' values are stored as text.
            Dim parameter4 = New SqlClient.SqlParameter("@Valor", SqlDbType.VarChar, 300)

            If aRemVarFormato(0) = txtTipoDato.Text Then

                parameter4.Value = TxValorC.Text


            ElseIf aRemVarFormato(1) = txtTipoDato.Text Then


                parameter4.Value = DTPValor.Value

            ElseIf aRemVarFormato(2) = txtTipoDato.Text Then


                parameter4.Value = TxtValor.Text

            End If

            command.Parameters.Add(parameter4)

            ' The procedure result is not read; only a thrown exception signals failure.
            command.ExecuteReader()
            Cierra_Coneccion()
            Me.Close()


        Catch ex As Exception

            ' The full exception text, stack included, is shown to the user.
            MsgBox(ex.ToString)
            Cierra_Coneccion()

        End Try

    End Sub


    Private Sub ButtonGrabar_Click(sender As Object, e As EventArgs) Handles ButtonGrabar.Click

        GRABAR()


    End Sub


    Private Sub Inicia_campos()


        ' Each branch shows exactly one input and sets the label, so GRABAR later reads the
        ' control the user actually saw.
        If aRemVarFormato(0) = txtTipoDato.Text Then

            TxValorC.Text = 0

            TxValorC.Visible = True
            DTPValor.Visible = False
            TxtValor.Visible = False
            Label2.Text = "Cantidad"


        ElseIf aRemVarFormato(1) = txtTipoDato.Text Then

            DTPValor.Value = VELTEVIK_Fecha
            TxValorC.Visible = False
            DTPValor.Visible = True
            TxtValor.Visible = False
            Label2.Text = "Fecha"

        ElseIf aRemVarFormato(2) = txtTipoDato.Text Then

            TxtValor.Text = ""
            TxValorC.Visible = False
            DTPValor.Visible = False
            TxtValor.Visible = True
            Label2.Text = "Texto"

        End If
    End Sub


    Private Sub Llena_Campos()

        Dim dts As New DataSet

        ' An id of 0 means there is no stored row to load, and the inputs keep the defaults from
        ' Inicia_campos.
        If TxtIdContdet.Text <> 0 Then

            Abre_Coneccion(False)

            Dim command As SqlClient.SqlCommand

            Dim dr As SqlClient.SqlDataReader = Nothing

            Try
            command = New SqlClient.SqlCommand

            ' The id goes in as a typed BigInt parameter rather than being placed in the command
            ' text.
            command.CommandText = String.Format("exec TORVEREX_VIParametrosRecibe_Editar @IdContDet")
            command.Parameters.Add(New SqlClient.SqlParameter("@IdContDet", SqlDbType.BigInt) With {.Value = Val(TxtIdContdet.Text)})

            command.Connection = Conn

            dr = command.ExecuteReader

            ' Only the first returned row is used; an empty result leaves the defaults in place.
            If dr.Read Then


                If aRemVarFormato(0) = txtTipoDato.Text Then

                    TxValorC.Text = IIf(DBNull.Value.Equals(dr("Valor")), "", dr("Valor"))

                ElseIf aRemVarFormato(1) = txtTipoDato.Text Then


                    ' A null or non-date stored value falls back to VELTEVIK_Fecha.
                    If IsDate(IIf(DBNull.Value.Equals(dr("Valor")), "", dr("Valor"))) Then

                        DTPValor.Value = IIf(DBNull.Value.Equals(dr("Valor")), "01/01/1900", dr("Valor"))

                    Else

                        DTPValor.Value = VELTEVIK_Fecha

                    End If

                ElseIf aRemVarFormato(2) = txtTipoDato.Text Then

                    TxtValor.Text = IIf(DBNull.Value.Equals(dr("Valor")), "", dr("Valor"))

                End If
            End If

            Finally
                ' Finally runs even when reading fails, so the reader and connection are released
                ' before the exception reaches Load.
                If dr IsNot Nothing Then dr.Close()
                Cierra_Coneccion()
            End Try


        Else


        End If


    End Sub


End Class
