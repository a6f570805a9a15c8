' Creates the year's opening accounting entry from a form whose year box is filled from
' VELTEVIK_Fecha on load. The create button runs two checks before any change: whether an opening
' entry already exists, and whether any accounts with a balance are missing from the year's chart
' of accounts. Only when both pass does it call the stored procedure that builds the entry. All
' database work uses the shared Conn opened through Abre_Coneccion, with the global client and
' company values.
Option Compare Text

Imports System.Data.SqlClient

Public Class FormEContMovApertura
    Public MOD_AccionActual As String
    Public MOD_LlaveActual
    Public widctacont As Long

    Private Sub FormEContMovApertura_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub FormEContMovApertura_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ClearMemory()
    End Sub

    Private Sub FormEContMovApertura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TxtAno is read-only, so the year always comes from VELTEVIK_Fecha; Chequea_apertura reads
        ' Year(VELTEVIK_Fecha) directly and relies on the two matching.
        TxtAno.Text = Year(VELTEVIK_Fecha)
        widctacont = 0
    End Sub


    Private Sub ButtonImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCrear.Click

        ' The existing-entry check runs first, so the user is told to delete the old entry before
        ' any account report is shown.
        If Chequea_apertura() Then
            MsgBox("Ya existe un asiento de Apertura. Debe eliminarlo para volver a crearlo.")
            Exit Sub
        End If

        'Chequea que existan todas las cuentas presentes en el libro de cuentas
        Dim respuesta As String
        respuesta = Chequea_Existencia_Cuentas()
        ' Any non-empty text returned by the check is appended to the message as the list of
        ' missing accounts, and creation stops.
        If respuesta <> "" Then
            MsgBox("Existen cuentas con saldo que no estan presentes en el plan de cuentas del año de apertura." + respuesta + " No se puede continuar.")
            Exit Sub
        End If

        Try
            Abre_Coneccion(False)

            Dim Comando As New SqlCommand("TORVEREX_contmovtocabeza_Apertura", Conn)
            Comando.CommandType = CommandType.StoredProcedure
            ' CommandTimeout is in seconds, so 15000 allows roughly four hours and ten minutes.
            Comando.CommandTimeout = 15000

            'Rut empresa del contribuyente (12345678-9)
            Dim PmCliente As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            PmCliente.Value = VELTEVIK_Cliente
            Comando.Parameters.Add(PmCliente)

            Dim PmEmpresa As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            PmEmpresa.Value = VELTEVIK_Empresa
            Comando.Parameters.Add(PmEmpresa)

            Dim PmAno As New SqlParameter("@Ano", SqlDbType.BigInt)
            ' Val turns the year text into a number and yields 0 for text that is not numeric.
            PmAno.Value = Val(TxtAno.Text)
            Comando.Parameters.Add(PmAno)


            ' The procedure's result set is not read; success is reported once the call returns.
            Comando.ExecuteReader()
            Cierra_Coneccion()

            MsgBox("Proceso Terminado.")

        Catch ex As Exception
            ' Only failures in the creation step reach this handler, because the two checks run
            ' outside the Try block.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ButtonAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyuda.Click
        Dim f3 As New FormAAyuda
        ' The shared VELTEVIK_LlaveActual is set before Show so the help form can tell which
        ' screen opened it.
        VELTEVIK_LlaveActual = "FormEContMovApertura"
        f3.Show()
    End Sub

    ''' <summary>
    ''' Returns True when at least one header row matches the client, the company, the year of
    ''' VELTEVIK_Fecha, month 1, a type containing "Traspaso" and movement number 0. The connection
    ''' is left open for the next step.
    ''' </summary>
    Private Function Chequea_apertura() As Boolean

        Abre_Coneccion(False)
        Dim sqlComm As New SqlCommand
        Dim dr As SqlDataReader
        Dim retval As Boolean

        Dim strMySQL As String

        strMySQL = "select * from contmovtocabeza a"
        strMySQL = strMySQL + " where" + vbTab + "a.cliente = @cliente"
        strMySQL = strMySQL + " and " + vbTab + "a.Empresa = @empresa"
        ' The year is joined into the SQL as a number, while client and company are passed as
        ' parameters.
        strMySQL = strMySQL + " and" + vbTab + "a.Ano = " + CStr(Year(VELTEVIK_Fecha))
        strMySQL = strMySQL + " and" + vbTab + "a.Mes = 1"
        strMySQL = strMySQL + " and" + vbTab + "a.TipoMovto like '%Traspaso%'"
        strMySQL = strMySQL + " and" + vbTab + "a.NroMovto =0"

        sqlComm.CommandText = String.Format(strMySQL)
        sqlComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        sqlComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        sqlComm.Connection = Conn

        dr = sqlComm.ExecuteReader

        If dr.Read Then
            retval = True
        Else
            retval = False
        End If
        dr.Close()

        Return retval
    End Function

    ''' <summary>
    ''' Returns the Respuesta column of the first row from the check procedure. A NULL value or no
    ''' rows gives "", which the caller treats as every account being present.
    ''' </summary>
    Private Function Chequea_Existencia_Cuentas() As String

        Abre_Coneccion(False)
        Dim sqlComm As New SqlCommand
        Dim dr As SqlDataReader
        Dim retval As String
        sqlComm.CommandText = String.Format("exec contmovtocabeza_ChequeaApertura @cliente,@empresa,@Ano")
        sqlComm.Parameters.AddWithValue("@cliente", VELTEVIK_Cliente)
        sqlComm.Parameters.AddWithValue("@empresa", VELTEVIK_Empresa)
        ' The year is passed here as the text of TxtAno, while the creation call passes it as a
        ' BigInt.
        sqlComm.Parameters.AddWithValue("@Ano", TxtAno.Text)
        sqlComm.Connection = Conn

        dr = sqlComm.ExecuteReader

        If dr.Read Then
            retval = IIf(DBNull.Value.Equals(dr("Respuesta")), "", dr("Respuesta"))
        Else
            retval = ""
        End If
        dr.Close()

        Return retval

    End Function
End Class
