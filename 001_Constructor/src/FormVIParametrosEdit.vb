' Edits one stored parameter value whose kind is chosen by matching txtTipoDato against
' aRemVarFormato entries 0 to 3: quantity, date, text or list value. On load the form copies the
' shared VELTEVIK_ values into its fields. Inicia_campos then shows the single input control for
' that kind with a default, and Llena_Campos overwrites it with the value read by
' TORVEREX_VIParametrosRecibe_Editar. GRABAR sends the visible control's value as text to
' TORVEREX_VIParametrosRecibe_Grabar and closes the form, and deleting reuses it with the default.
' List values are picked through FormVIGlosas1 via shared variables, and btnNumTexto spells out
' digit runs with Num2Text.
Option Compare Text
Imports System.Data.SqlClient


Public Class FormVIParametrosEdit
  Public MOD_AccionActual As String
  Public wId As Long
  Public xano As Long
  Public xmes As Long

  Private Sub RemVaraiblesValor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    ' Runs on every close, including the Me.Close at the end of a successful GRABAR.
    ClearMemory()
  End Sub

  Private Sub RemVaraiblesValor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    MOD_AccionActual = VELTEVIK_AccionActual
    TxtIdContdet.Text = VELTEVIK_LlaveActual
    TxtDescripcion.Text = VELTEVIK_LlaveActual2
    txtTipoDato.Text = VELTEVIK_LlaveActual3
    Txttitulo.Text = VELTEVIK_LlaveActual4
    ' Order matters: Inicia_campos reads txtTipoDato, so the copies above must come first, and
    ' Llena_Campos runs last so a stored value replaces the default.
    Inicia_campos()
    Llena_Campos()

  End Sub

  Private Sub Inicia_campos()
    ' Option Compare Text makes this match case-insensitive; if no entry matches, no control
    ' visibility or label is changed.
    If txtTipoDato.Text = aRemVarFormato(0) Then
      TxValorC.Text = 0
      TxValorC.Visible = True
      DTPValor.Visible = False
      TxtValor.Visible = False
      ButtonAyudaClase.Visible = False
      Label2.Text = "Cantidad"
    ElseIf txtTipoDato.Text = aRemVarFormato(1) Then
      DTPValor.Value = VELTEVIK_Fecha
      TxValorC.Visible = False
      DTPValor.Visible = True
      TxtValor.Visible = False
      ButtonAyudaClase.Visible = False
      Label2.Text = "Fecha"
    ElseIf txtTipoDato.Text = aRemVarFormato(2) Then
      TxtValor.Text = ""
      TxValorC.Visible = False
      DTPValor.Visible = False
      TxtValor.Visible = True
      ButtonAyudaClase.Visible = False
      Label2.Text = "Texto"
    ElseIf txtTipoDato.Text = aRemVarFormato(3) Then
      TxtValor.Text = ""
      TxValorC.Visible = False
      DTPValor.Visible = False
      TxtValor.Visible = True
      ButtonAyudaClase.Visible = True
      Label2.Text = "Valor Lista"
      ' A list value can only be set through ButtonAyudaClase, not typed.
      TxtValor.Enabled = False
    End If
  End Sub

  Private Sub Llena_Campos()
    Dim dc As SqlCommand
    Dim dr As SqlDataReader
    Dim ds As New DataSet
    ' An id of 0 skips the read, leaving the defaults from Inicia_campos.
    If TxtIdContdet.Text <> 0 Then
      Abre_Coneccion(False)
      dc = New SqlCommand
      ' Val reduces the id text to a number before it is placed in the exec string, so "12abc"
      ' becomes 12.
      dc.CommandText = String.Format("exec TORVEREX_VIParametrosRecibe_Editar " & Val(TxtIdContdet.Text))
      dc.Connection = Conn
      dr = dc.ExecuteReader
      ' Only the first row is used; with no row the defaults stay.
      If dr.Read Then
        If txtTipoDato.Text = aRemVarFormato(0) Then
          TxValorC.Text = IIf(DBNull.Value.Equals(dr("Valor")), "", dr("Valor"))
        ElseIf txtTipoDato.Text = aRemVarFormato(1) Then
          ' A null becomes "", which IsDate rejects, so null or unparsable values fall back to
          ' VELTEVIK_Fecha.
          If IsDate(IIf(DBNull.Value.Equals(dr("Valor")), "", dr("Valor"))) = True Then
            DTPValor.Value = IIf(DBNull.Value.Equals(dr("Valor")), "01/01/1900", dr("Valor"))
          Else
            DTPValor.Value = VELTEVIK_Fecha
          End If
        ElseIf txtTipoDato.Text = aRemVarFormato(2) Then
          TxtValor.Text = IIf(DBNull.Value.Equals(dr("Valor")), "", dr("Valor"))
        ElseIf txtTipoDato.Text = aRemVarFormato(3) Then
          TxtValor.Text = IIf(DBNull.Value.Equals(dr("Valor")), "", dr("Valor"))
        End If
      End If
      dr.Close()
      Cierra_Coneccion()
    Else
    End If
  End Sub

  Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
    GRABAR()
  End Sub

  Private Sub GRABAR()
    Try
      Abre_Coneccion(False)
      Dim Cmd As New SqlCommand("TORVEREX_VIParametrosRecibe_Grabar", Conn)
      Cmd.CommandType = CommandType.StoredProcedure
      Dim p1 As New SqlParameter("@IdContDet", SqlDbType.BigInt)
      p1.Value = Val(TxtIdContdet.Text)
      Cmd.Parameters.Add(p1)
      Dim p2 As New SqlParameter("@Valor", SqlDbType.VarChar, 300)
      If txtTipoDato.Text = aRemVarFormato(0) Then
        p2.Value = TxValorC.Text
      ElseIf txtTipoDato.Text = aRemVarFormato(1) Then
        ' The date is turned into text by the current culture and cut to its first 10 characters,
        ' so with a dd/MM/yyyy format the time part is dropped.
        p2.Value = Mid(DTPValor.Value, 1, 10)
      ElseIf txtTipoDato.Text = aRemVarFormato(2) Then
        p2.Value = TxtValor.Text
      ElseIf txtTipoDato.Text = aRemVarFormato(3) Then
        p2.Value = TxtValor.Text
      End If
      Cmd.Parameters.Add(p2)
      Cmd.ExecuteReader()
      Cierra_Coneccion()
      ' Reached only if the save succeeds; on an exception the connection is closed, the message
      ' shown, and the form stays open.
      Me.Close()
    Catch ex As Exception
      Cierra_Coneccion()
      MsgBox(ex.ToString)
    End Try
  End Sub

  Private Sub ButtonEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEliminar.Click
    ' Deleting writes the type's empty value (0, VELTEVIK_Fecha or blank) through the same save
    ' procedure.
    If txtTipoDato.Text = aRemVarFormato(0) Then
      TxValorC.Text = 0
    ElseIf txtTipoDato.Text = aRemVarFormato(1) Then
      DTPValor.Value = VELTEVIK_Fecha
    ElseIf txtTipoDato.Text = aRemVarFormato(2) Then
      TxtValor.Text = ""
    ElseIf txtTipoDato.Text = aRemVarFormato(3) Then
      TxtValor.Text = ""
    End If
    GRABAR()
  End Sub

  Private Sub ButtonAyudaClase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAyudaClase.Click
    ' The title is passed to FormVIGlosas1 through VELTEVIK_LlaveActual, and VELTEVIK_varstr1 is
    ' cleared first, so if the dialog leaves it unset the field ends up empty.
    VELTEVIK_LlaveActual = Txttitulo.Text
    Dim f As New FormVIGlosas1
    VELTEVIK_varstr1 = ""
    VELTEVIK_AccionActual = "Seleccionar"
    f.ShowDialog()
    TxtValor.Text = VELTEVIK_varstr1
  End Sub

  Private Sub btnNumTexto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumTexto.Click
    Dim strText As String = ""
    Dim strNum As String = ""
    Dim strNumText As String = ""
    Dim esNumero As Boolean
    ' Digits collect in strText; at each non-digit the pending run is spelled, lowercased and
    ' appended, then the character itself, so "Art 21 bis" becomes "Art veintiuno bis".
    For i As Integer = 1 To Len(TxtValor.Text)
      If IsNumeric(Mid(TxtValor.Text, i, 1)) Then
        strText = strText + Mid(TxtValor.Text, i, 1)
        esNumero = True
      Else
        If Len(strText) > 0 Then
          strNum = Num2Text(strText)
          strNumText = strNumText + strNum.ToLower
        End If
        strNumText = strNumText + Mid(TxtValor.Text, i, 1)
        strText = ""
        strNum = ""
        esNumero = False
      End If
    Next
    ' A run that reaches the end of the text has no following character to flush it, so it is
    ' converted here.
    If esNumero Then
      If Len(strText) > 0 Then
        strNum = Num2Text(strText)
        strNumText = strNumText + strNum.ToLower
      End If
    End If
    TxtValor.Text = strNumText
  End Sub

  ''' <summary>
  ''' Recursive: inner calls pass flag 1 so only the outermost result gets UN turned into UNO. For
  ''' 3001: TRES &amp; " MIL", remainder 1 gives " UN", then flag 0 makes "TRES MIL UNO".
  ''' </summary>
  Public Function Num2Text(ByVal value As Double, Optional ByVal flag As Integer = 0) As String
    ' Cases are tested top to bottom, so each "Is <" range only catches values left after the
    ' exact cases above it, e.g. Is < 20 gets 16 to 19.
    Select Case value
      Case 0 : Num2Text = "CERO"
      Case 1 : Num2Text = "UN"
      Case 2 : Num2Text = "DOS"
      Case 3 : Num2Text = "TRES"
      Case 4 : Num2Text = "CUATRO"
      Case 5 : Num2Text = "CINCO"
      Case 6 : Num2Text = "SEIS"
      Case 7 : Num2Text = "SIETE"
      Case 8 : Num2Text = "OCHO"
      Case 9 : Num2Text = "NUEVE"
      Case 10 : Num2Text = "DIEZ"
      Case 11 : Num2Text = "ONCE"
      Case 12 : Num2Text = "DOCE"
      Case 13 : Num2Text = "TRECE"
      Case 14 : Num2Text = "CATORCE"
      Case 15 : Num2Text = "QUINCE"
      Case Is < 20 : Num2Text = "DIECI" & Num2Text(value - 10, 1)
      Case 20 : Num2Text = "VEINTE"
      ' 21 gives "VEINTI" & "UN", which the final step turns into VEINTIUNO.
      Case Is < 30 : Num2Text = "VEINTI" & Num2Text(value - 20, 1)
      Case 30 : Num2Text = "TREINTA"
      Case 40 : Num2Text = "CUARENTA"
      Case 50 : Num2Text = "CINCUENTA"
      Case 60 : Num2Text = "SESENTA"
      Case 70 : Num2Text = "SETENTA"
      Case 80 : Num2Text = "OCHENTA"
      Case 90 : Num2Text = "NOVENTA"
      ' 45 gives Num2Text(40) "CUARENTA" & " Y " & "CINCO".
      Case Is < 100 : Num2Text = Num2Text(Int(value \ 10) * 10, 1) & " Y " & Num2Text(value Mod 10, 1)
      Case 100 : Num2Text = "CIEN"
      Case Is < 200 : Num2Text = "CIENTO " & Num2Text(value - 100, 1)
      ' 300 gives "TRES" & "CIENTOS" = TRESCIENTOS.
      Case 200, 300, 400, 600, 800 : Num2Text = Num2Text(Int(value \ 100), 1) & "CIENTOS"
      Case 500 : Num2Text = "QUINIENTOS"
      Case 700 : Num2Text = "SETECIENTOS"
      Case 900 : Num2Text = "NOVECIENTOS"
      ' 345 gives "TRESCIENTOS" & " " & "CUARENTA Y CINCO".
      Case Is < 1000 : Num2Text = Num2Text(Int(value \ 100) * 100, 1) & " " & Num2Text(value Mod 100, 1)
      Case 1000 : Num2Text = "MIL"
      Case Is < 2000 : Num2Text = "MIL " & Num2Text(value Mod 1000, 1)
      Case Is < 1000000
        Num2Text = Num2Text(Int(value \ 1000), 1) & " MIL"
        ' A nonzero remainder counts as True, so exact thousands get no trailing word.
        If value Mod 1000 Then Num2Text = Num2Text & " " & Num2Text(value Mod 1000, 1)
      Case 1000000 : Num2Text = "UN MILLON"
      Case Is < 2000000 : Num2Text = "UN MILLON " & Num2Text(value Mod 1000000, 1)
      Case Is < 1000000000000.0#
        ' 2500000 gives "DOS MILLONES" plus the remainder 500000 spelled as "QUINIENTOS MIL".
        Num2Text = Num2Text(Int(value / 1000000), 1) & " MILLONES"
        If (value - Int(value / 1000000) * 1000000) Then Num2Text = Num2Text & " " & Num2Text(value - Int(value / 1000000) * 1000000, 1)
      Case 1000000000000.0# : Num2Text = "UN BILLON"
      Case Is < 2000000000000.0# : Num2Text = "UN BILLON " & Num2Text(value - Int(value / 1000000000000.0#) * 1000000000000.0#, 1)
      Case Else
        Num2Text = Num2Text(Int(value / 1000000000000.0#), 1) & " BILLONES"
        If (value - Int(value / 1000000000000.0#) * 1000000000000.0#) Then Num2Text = Num2Text & " " & Num2Text(value - Int(value / 1000000000000.0#) * 1000000000000.0#, 1)
    End Select
    ' Checks the last two characters, so 1 becomes UNO while "UN MILLON", ending in "ON", is
    ' unchanged.
    If flag = 0 Then If Mid$(Num2Text, Len(Num2Text) - 1, 2) = "UN" Then Num2Text = Num2Text & "O"
    Num2Text = Num2Text
  End Function

  End Class
