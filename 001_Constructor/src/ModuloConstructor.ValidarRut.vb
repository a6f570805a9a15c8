' Validates national identity and company tax numbers for several countries with weighted mod-11
' check digits or regular expressions, and reads or writes access and menu data through stored
' procedures. VERIF_CI picks its rule from the module-wide VELTEVIK_Pais and the Tipo argument,
' and reports most rejections in a message box before returning. The database routines share the
' module connection Conn: each opens it with Abre_Coneccion, runs one command, and calls
' Cierra_Coneccion in a Finally block. VELTEVIK_Cliente and VELTEVIK_Usuario are passed as
' parameters, with Nothing replaced by "". Option Compare Text makes every string "=" and "<>"
' here ignore case, so "Chile" matches "chile" and "k" matches "K".
Option Compare Text
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Module ModuloConstructor

    '*********************************************************************************************
    '*                          Validar RUT
    '*********************************************************************************************
    Public Function VERIF_PE(wrut) As Boolean
        ' Only an 11-character value is checked, against a weighted mod-11 check digit in its last
        ' character. Any other length returns False before any character is parsed.
        If wrut.Length <> 11 Then
            Return False
        End If
        Dim M As Integer
        Dim mnumero As Integer
        Dim m1 As Integer
        Dim m2 As Integer
        Dim m3 As Integer
        Dim m4 As Integer
        Dim m5 As Integer
        Dim m6 As Integer
        Dim m7 As Integer
        Dim m8 As Integer
        Dim m9 As Integer
        Dim m10 As Integer
        Dim m11 As Integer
        Dim m12 As Integer

        ' The first ten characters get weights 5,4,3,2,7,6,5,4,3,2. Convert.ToInt32 throws
        ' FormatException on a non-digit character, and nothing in this function catches it.
        m1 = Convert.ToInt32(wrut.Substring(0, 1)) * 5
        m2 = Convert.ToInt32(wrut.Substring(1, 1)) * 4
        m3 = Convert.ToInt32(wrut.Substring(2, 1)) * 3
        m4 = Convert.ToInt32(wrut.Substring(3, 1)) * 2
        m5 = Convert.ToInt32(wrut.Substring(4, 1)) * 7
        m6 = Convert.ToInt32(wrut.Substring(5, 1)) * 6
        m7 = Convert.ToInt32(wrut.Substring(6, 1)) * 5
        m8 = Convert.ToInt32(wrut.Substring(7, 1)) * 4
        m9 = Convert.ToInt32(wrut.Substring(8, 1)) * 3
        m10 = Convert.ToInt32(wrut.Substring(9, 1)) * 2
        ' The eleventh character is the stated check digit and is not weighted.
        m11 = Convert.ToInt32(wrut.Substring(10, 1))
        M = m1 + m2 + m3 + m4 + m5 + m6 + m7 + m8 + m9 + m10
        mnumero = M Mod 11
        ' m12 falls in 1..11. Two-digit results map to one digit: 10 becomes 0 and 11 becomes 1.
        ' Example: "10000000006" gives M = 5, 5 Mod 11 = 5, m12 = 6, which matches the last digit,
        ' so the value passes.
        m12 = 11 - (mnumero)
        Dim mdig As Integer = 0
        If m12 = 10 Then
            mdig = 0
        ElseIf m12 = 11 Then
            mdig = 1
        Else
            mdig = m12
        End If
        If m11 = mdig Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Returns True only when the identifier passes the rule for VELTEVIK_Pais and Tipo. A country or
    ''' type with no branch returns False, and most failure paths show a message box first.
    ''' </summary>
    Public Function VERIF_CI(ByVal Rut As String, ByVal Tipo As VELTEVIK_TipoIdentificador) As Boolean

        ' An exception in any branch, such as a non-numeric substring or an index out of range, is
        ' caught below. The message is shown and the function then returns the Boolean default,
        ' False.
        Try
            Dim DIGITO As Integer
            Dim Munis(21) As String
            ' Munis has 22 entries and is indexed by the Guatemalan department code minus one.
            ' Each entry is read only as an upper bound for the municipality code.
            Munis = New String() {"17", "8", "16", "16", "13", "14", "19", "8", "24", "21", "9", "30", "32", "21", "8", "17", "14", "5", "11", "11", "7", "17"}
            Select Case Tipo
                Case VELTEVIK_TipoIdentificador.Persona
                    If VELTEVIK_Pais = "Peru" Then
                        ' For a Peruvian person only the length is checked, 7 or 8 characters. The
                        ' content is not checked, so "ABCDEFG" passes.
                        If Len(Rut) < 7 Or Len(Rut) > 8 Then
                            MsgBox("DNI no válido", vbOKOnly)
                            Return (False)
                        Else
                            Return (True)
                        End If
                    End If
                    If VELTEVIK_Pais = "chile" Then
                        ' Left-pads with zeros to exactly 10 characters. For example, "1-9"
                        ' becomes "00000001-9". Input longer than 10 keeps only its last 10
                        ' characters.
                        Rut = Right("00000000" + RTrim(Rut), 10)
                        Dim Suma As Integer
                        Dim Vtor(8) As String
                        Dim Num As String
                        Dim Valor As String
                        Dim Dv As String
                        Dim Dv_Real As String

                        ' largo total 10 caracteres
                        ' Buscando el guion
                        Dim Pos As Integer = InStr(Rut, "-")
                        If Pos > 0 Then
                            ' Determinando los valores
                            Valor = Mid(Rut, 1, Pos - 1)
                            ' Only the single character after the first hyphen is taken as the
                            ' check digit. Anything after it is ignored.
                            Dv = Mid(Rut, Pos + 1, 1)
                            ' Pads the body to 8 digits so the fixed 8-entry weight table lines up
                            ' with its rightmost digit.
                            Valor = Right("00000000" + Valor, 8)
                            ' llevando a 8 caracteres
                            ' relleno con ceros por la izquierda

                            Vtor(0) = 3
                            Vtor(1) = 2
                            Vtor(2) = 7
                            Vtor(3) = 6
                            Vtor(4) = 5
                            Vtor(5) = 4
                            Vtor(6) = 3
                            Vtor(7) = 2
                            ' recorriendo cada dígito multiplicando por 
                            ' la tabla
                            Suma = 0
                            Num = Valor
                            For i As Integer = 0 To 7
                                ' Val returns 0 for a non-digit character instead of throwing, so
                                ' stray letters count as zeros.
                                Suma = Suma + Val(Mid(Num, i + 1, 1)) * Vtor(i)
                            Next i

                            ' Example "12345678-5": weights 3,2,7,6,5,4,3,2 give
                            ' 3+4+21+24+25+24+21+16 = 138. 138 Mod 11 = 6, so DIGITO = 5 and
                            ' Dv_Real = "5", which matches.
                            DIGITO = 11 - (Suma Mod 11)

                            Select Case DIGITO
                                Case 11
                                    Dv_Real = "0"
                                Case 10
                                    Dv_Real = "K"
                                Case Else
                                    ' Str puts a leading space before non-negative numbers, and
                                    ' Trim removes it so "5" can equal the entered digit.
                                    Dv_Real = Trim(Str(DIGITO))
                            End Select
                            ' Si el dv calculado es diferente al ingresado 
                            ' se muestra un error
                            If Dv <> Dv_Real Or Suma = 0 Then

                                MsgBox("Rut no válido.", vbOKOnly)
                                Return (False)
                            Else
                                Return (True)
                            End If
                        Else
                            'Si no hay guion, el rut no es válido
                            MsgBox("Rut no válido.", vbOKOnly)
                            Return (False)
                        End If

                    End If

                    If VELTEVIK_Pais = "Guatemala" Then
                        ' Expected layout: 8 body digits, 1 check digit, a 2-digit department
                        ' code, then a 2-digit municipality code.
                        If Len(Rut) > 0 And Len(Rut) = 13 Then

                            ' The substrings are converted implicitly to Integer. Non-numeric
                            ' codes throw and land in the Catch.
                            Dim codDpto As Integer = Rut.Substring(9, 2)
                            Dim codMun As Integer = Rut.Substring(11, 2)
                            Dim cadenaDPI = Rut.Substring(0, 8)
                            Dim digit = Rut.Substring(8, 1)

                            If (Len(codDpto) = 0 Or Len(codMun) = 0) Then
                                MsgBox("CUI con código de departamento o municipio inválido.", vbOKOnly)
                                Return (False)
                            End If
                            ' Department codes above 22 (Munis.Length) are rejected. A code of 00
                            ' reaches Munis(-1), which throws into the Catch.
                            If (codDpto > Munis.Length) Then
                                MsgBox("CUI con código de departamento inválido.", vbOKOnly)
                                Return (False)
                            End If
                            ' The Munis entry is a String and is compared numerically with the
                            ' Integer municipality code.
                            If (codMun > Munis(codDpto - 1)) Then
                                MsgBox("CUI con código de municipio inválido.", vbOKOnly)
                                Return (False)
                            End If

                            Dim sum As Integer = 0
                            Dim validador As Integer

                            For i As Integer = 0 To cadenaDPI.ToString().Length - 1
                                ' Body digits get weights 2 through 9 from left to right. Example
                                ' "1000000020101": sum = 1*2 = 2 and 2 Mod 11 = 2, which matches
                                ' the check digit "2". Department 01 ≤ 22 and municipality 01 ≤
                                ' Munis(0) = 17, so it passes.
                                sum = sum + Val(cadenaDPI(i)) * (i + 2)
                            Next
                            validador = sum Mod 11

                            ' validador ranges 0..10. A remainder of 10 can never equal a single
                            ' check digit.
                            If (validador = digit) Then
                                Return True
                            Else
                                MsgBox("CUI inválido.", vbOKOnly)
                            End If
                        Else
                            MsgBox("Formato CUI inválido (debe ser igual a 13 dígitos).", vbOKOnly)
                            Return (False)
                        End If

                    End If
                    If VELTEVIK_Pais = "Mexico" Then
                        ' Exactly 11 characters get a numeric check-digit test. Every other length
                        ' falls to the format-only regular expression below.
                        If Len(Rut) = 11 Then
                            Dim ii As Integer
                            Dim j As Integer
                            Dim suma As Integer
                            suma = 0
                            ii = 2
                            ' Walks characters 10 down to 1, with weights cycling 2,3,4,5,6,7 and
                            ' then back to 2. Example "00000000019": character 10 is "1" with
                            ' weight 2, so suma = 2.
                            For j = 10 To 1 Step -1
                                suma = suma + Val(Mid(Rut, j, 1)) * ii
                                ii = ii + 1
                                If ii > 7 Then ii = 2
                            Next

                            Dim mm As Integer = 11 - (suma Mod 11)
                            ' Continuing the example, 11 - 2 = 9 matches the last character "9".
                            ' An mm of 10 can never match one digit. A letter in the last position
                            ' fails conversion and goes to the Catch.
                            If mm = 11 Then mm = 0
                            If mm = Right(Rut, 1) Then
                                Return True
                            Else
                                MsgBox("CUIT inválido", vbOKOnly)
                                Return False
                            End If
                        Else
                            Dim strSource As String
                            Dim strRegex As String
                            Dim myRegex As Regex

                            strSource = "0123456789ABCDEFGHIJKLMN&OPQRSTUVWXYZ Ñ"
                            ' Any length other than 11 is checked only for shape after trimming
                            ' and uppercasing: 4 letters, 6 digits, 6 letters, a letter or digit,
                            ' then a digit. No check digit is computed.
                            strRegex = "^[a-zA-Z]{4,4}[0-9]{6}[a-zA-Z]{6,6}[0-9a-zA-Z][0-9]$"
                            myRegex = New Regex(strRegex)
                            If myRegex.Match(Rut.ToUpper.Trim).Success Then
                                Return True
                            Else
                                MsgBox("CURP Invalido", vbOKOnly)
                                Return False
                            End If
                        End If
                    End If
                    If VELTEVIK_Pais = "Panama" Or VELTEVIK_Pais = "Panamá" Then
                        ' Identities are accepted without any check, and both spellings match.
                        Return True
                    End If
                Case VELTEVIK_TipoIdentificador.Empresa
                    ' The Peruvian company number uses the same weights and digit mapping as
                    ' VERIF_PE, but shows a message box on failure.
                    If VELTEVIK_Pais = "Peru" Then
                        If Len(Rut) = 11 Then
                            Dim M As Integer
                            Dim mnumero As Integer
                            Dim m1 As Integer
                            Dim m2 As Integer
                            Dim m3 As Integer
                            Dim m4 As Integer
                            Dim m5 As Integer
                            Dim m6 As Integer
                            Dim m7 As Integer
                            Dim m8 As Integer
                            Dim m9 As Integer
                            Dim m10 As Integer
                            Dim m11 As Integer
                            Dim m12 As Integer

                            m1 = Convert.ToInt32(Rut.Substring(0, 1)) * 5
                            m2 = Convert.ToInt32(Rut.Substring(1, 1)) * 4
                            m3 = Convert.ToInt32(Rut.Substring(2, 1)) * 3
                            m4 = Convert.ToInt32(Rut.Substring(3, 1)) * 2
                            m5 = Convert.ToInt32(Rut.Substring(4, 1)) * 7
                            m6 = Convert.ToInt32(Rut.Substring(5, 1)) * 6
                            m7 = Convert.ToInt32(Rut.Substring(6, 1)) * 5
                            m8 = Convert.ToInt32(Rut.Substring(7, 1)) * 4
                            m9 = Convert.ToInt32(Rut.Substring(8, 1)) * 3
                            m10 = Convert.ToInt32(Rut.Substring(9, 1)) * 2
                            m11 = Convert.ToInt32(Rut.Substring(10, 1))
                            M = m1 + m2 + m3 + m4 + m5 + m6 + m7 + m8 + m9 + m10
                            ' Truncating M / 11 and subtracting mnumero * 11 gives M Mod 11 for
                            ' the non-negative M here. Results therefore agree with VERIF_PE:
                            ' "10000000006" passes in both.
                            mnumero = (Math.Truncate(M / 11))
                            m12 = 11 - (M - (mnumero * 11))
                            Dim mdig As Integer = 0
                            If m12 = 10 Then
                                mdig = 0
                            ElseIf m12 = 11 Then
                                mdig = 1
                            Else
                                mdig = m12
                            End If
                            If m11 = mdig Then
                                Return True
                            Else
                                MsgBox("Ruc no válido", vbOKOnly)
                                Return False
                            End If
                        Else
                            MsgBox("RUC debe ser de 11 dígitos", vbOKOnly)
                            Return False
                        End If
                    End If
                    ' Same algorithm as the Chilean person branch above, differing only in message
                    ' text. A rule change in one should be mirrored in the other.
                    If VELTEVIK_Pais = "chile" Then
                        Rut = Right("00000000" + RTrim(Rut), 10)
                        Dim Suma As Integer
                        Dim Vtor(8) As String
                        Dim Num As String
                        Dim Valor As String
                        Dim Dv As String
                        Dim Dv_Real As String

                        ' largo total 10 caracteres
                        ' Buscando el guion
                        Dim Pos As Integer = InStr(Rut, "-")
                        If Pos > 0 Then
                            ' Determinando los valores
                            Valor = Mid(Rut, 1, Pos - 1)
                            Dv = Mid(Rut, Pos + 1, 1)
                            Valor = Right("00000000" + Valor, 8)
                            ' llevando a 8 caracteres
                            ' relleno con ceros por la izquierda

                            Vtor(0) = 3
                            Vtor(1) = 2
                            Vtor(2) = 7
                            Vtor(3) = 6
                            Vtor(4) = 5
                            Vtor(5) = 4
                            Vtor(6) = 3
                            Vtor(7) = 2
                            ' recorriendo cada dígito multiplicando por 
                            ' la tabla
                            Suma = 0
                            Num = Valor
                            For i As Integer = 0 To 7
                                Suma = Suma + Val(Mid(Num, i + 1, 1)) * Vtor(i)
                            Next i

                            DIGITO = 11 - (Suma Mod 11)
                            Select Case DIGITO
                                Case 11
                                    Dv_Real = "0"
                                Case 10
                                    Dv_Real = "K"
                                Case Else
                                    Dv_Real = Trim(Str(DIGITO))
                            End Select
                            ' Si el dv calculado es diferente al ingresado 
                            ' se muestra un error
                            If Dv <> Dv_Real Or Suma = 0 Then

                                MsgBox("Rut empresa no válido.", vbOKOnly)
                                Return (False)
                            Else
                                Return (True)
                            End If
                        Else
                            'Si no hay guion, el rut no es válido
                            MsgBox("Rut empresa no válido.", vbOKOnly)
                            Return (False)
                        End If
                    End If
                    If VELTEVIK_Pais = "Guatemala" And Len(Rut) > 0 Then
                        ' Splits the trimmed input on hyphens: part 0 is the body and part 1 the
                        ' check digit. Input without a hyphen has no splitArray(1), which throws
                        ' into the Catch and yields False.
                        Dim splitArray() As String = Split(Rut.Trim(), "-")

                        Dim nitAux = splitArray(0)
                        Dim tam = nitAux.Length
                        Dim factor As Integer = 0
                        Dim verificador As Integer = 0
                        Dim mult As Integer = 2
                        For i As Integer = tam To 1 Step -1
                            ' Weights start at 2 on the rightmost body digit and grow by one to
                            ' the left. CDbl throws on a non-digit character.
                            factor = factor + CDbl(splitArray(0).Substring(i - 1, 1)) * mult
                            mult = mult + 1
                        Next
                        factor = factor Mod 11
                        factor = 11 - factor
                        ' The second Mod maps 11 to 0, so factor ends in 0..10. Example "12-4":
                        ' 2*2 + 1*3 = 7, 11 - 7 = 4, 4 Mod 11 = 4, which matches.
                        factor = factor Mod 11
                        If (factor = 11) Then factor = 0
                        If (IsNumeric(splitArray(1))) Then
                            If (factor = splitArray(1)) Then
                                Return True
                            Else
                                MsgBox("NIT inválido", vbOKOnly)
                                Return False
                            End If
                        Else
                            ' A remainder of 10 is written as "K", accepted in either case through
                            ' ToUpper.
                            If (splitArray(1).ToUpper() = "K") Then
                                If (factor = 10) Then
                                    Return True
                                Else
                                    MsgBox("NIT inválido", vbOKOnly)
                                    Return False
                                End If
                            Else
                                MsgBox("NIT inválido", vbOKOnly)
                            End If
                        End If

                    End If
                    If VELTEVIK_Pais = "Mexico" Then

                        Dim strSource As String
                        Dim strRegex As String
                        Dim myRegex As Regex

                        strSource = "0123456789ABCDEFGHIJKLMN&OPQRSTUVWXYZ Ñ"
                        ' Accepts 3 or 4 letters (including Ñ and &), a YYMMDD date with month
                        ' 01-12 and day 01-31, two letters or digits, and a final "A" or digit. A
                        ' space or hyphen may separate the groups. The input is uppercased before
                        ' matching.
                        strRegex = "^([A-ZÑ&]{3,4}) ?(?:- ?)?(\d{2}(?:0[1-9]|1[0-2])(?:0[1-9]|[12]\d|3[01])) ?(?:- ?)?([A-Z\d]{2})([A\d])$"
                        myRegex = New Regex(strRegex)
                        If myRegex.Match(Rut.ToUpper.Trim).Success Then
                            ' Removing separators leaves 12 or 13 characters, the last of which is
                            ' the check digit.
                            Rut = Rut.Trim().ToUpper().Replace(" ", "").Replace("-", "")
                            Dim strDigito As String
                            Dim strRfc8 As String
                            Dim datVerif As String
                            Dim intLen As Integer
                            Dim intMult As Integer
                            Dim datAux As String = "0123456789ABCDEFGHIJKLMN&OPQRSTUVWXYZ Ñ"
                            Dim strRfcBase As Integer
                            intLen = Rut.Length()
                            strDigito = Rut.Substring(intLen - 1, 1)
                            strRfc8 = Rut.Substring(0, intLen - 1)
                            intLen = strRfc8.Length
                            intMult = intLen + 1
                            ' A 12-character body starts the sum at 0. A shorter body starts it at
                            ' 481.
                            If (intLen = 12) Then
                                strRfcBase = 0
                            Else
                                strRfcBase = 481
                            End If
                            For i As Integer = 0 To intLen - 1
                                ' Each character's position in datAux is weighted from intLen + 1
                                ' down to 2. For example, digits count 0-9, "A" counts 10, "&"
                                ' counts 24 and "Ñ" counts 38. A 12-character body weights its
                                ' first character by 13 and its last by 2.
                                strRfcBase = strRfcBase + (datAux.IndexOf(strRfc8(i)) * (intMult - i))
                            Next
                            ' datVerif is a String. A result of 11 becomes "0", 10 becomes "A",
                            ' and other values become their digits.
                            datVerif = 11 - (strRfcBase Mod 11)
                            If (datVerif) = 11.0 Then
                                datVerif = 0
                            ElseIf (datVerif) = 10.0 Then
                                datVerif = "A"
                            End If
                            ' A mismatch here returns False without a message box, unlike the
                            ' other branches.
                            If (strDigito) = (datVerif) Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            MsgBox("Formato inválido", vbOKOnly)
                            Return False
                        End If
                    End If
                    If VELTEVIK_Pais = "Panama" Or VELTEVIK_Pais = "Panamá" Then
                        ' As with persons, Panamanian company numbers are accepted without any
                        ' check.
                        Return True
                    End If

            End Select
        Catch ex As Exception
            ' Shows only ex.Message. The function then ends without an explicit Return, so it
            ' yields False.
            MsgBox(ex.Message, vbExclamation)
        End Try
    End Function

#Region "Validar Usuario y Menu"
    '------------------------------------------------------------------------------------------------------
    Function Valida_Usuario(ByVal wopcion As String, ByVal wfuncion As Int32) As Boolean
        ' Looks up the permission row for the current client, user and menu option wopcion. Only
        ' the first returned row is used, and no row means False.
        Abre_Coneccion(True)
        Dim comm01 As New SqlCommand
        comm01.CommandText = "exec TORVEREX_admin_usuariosopciones_Consultar @cliente,@usuario,@opcion"
        comm01.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        comm01.Parameters.AddWithValue("@usuario", If(VELTEVIK_Usuario, ""))
        comm01.Parameters.AddWithValue("@opcion", If(wopcion, ""))
        ' CommandTimeout is in seconds, so this waits up to 15000 seconds.
        comm01.CommandTimeout() = 15000
        comm01.Connection = Conn
        Dim reader As SqlDataReader = Nothing
        Try
        reader = comm01.ExecuteReader()
        If reader.Read Then
            ' wfuncion 1 to 4 selects the Ver, Crear, Editar or Eliminar column. Any other value
            ' assigns nothing, so the result stays False.
            If wfuncion = 1 Then
                If System.DBNull.Value.Equals(reader("Ver")) Then
                    Valida_Usuario = False
                Else
                    ' A column equal to aEstadoAcceso(1) denies access, and any other non-null
                    ' value grants it.
                    If reader("Ver") = aEstadoAcceso(1) Then
                        Valida_Usuario = False
                    Else
                        Valida_Usuario = True
                    End If
                End If
            ElseIf wfuncion = 2 Then
                If System.DBNull.Value.Equals(reader("Crear")) Then
                    Valida_Usuario = False
                Else
                    If reader("Crear") = aEstadoAcceso(1) Then
                        Valida_Usuario = False
                    Else
                        Valida_Usuario = True
                    End If
                End If
            ElseIf wfuncion = 3 Then
                If System.DBNull.Value.Equals(reader("Editar")) Then
                    Valida_Usuario = False
                Else
                    If reader("Editar") = aEstadoAcceso(1) Then
                        Valida_Usuario = False
                    Else
                        Valida_Usuario = True
                    End If
                End If
            ElseIf wfuncion = 4 Then
                If System.DBNull.Value.Equals(reader("Eliminar")) Then
                    Valida_Usuario = False
                Else
                    If reader("Eliminar") = aEstadoAcceso(1) Then
                        Valida_Usuario = False
                    Else
                        Valida_Usuario = True
                    End If
                End If
            End If
        Else
            Valida_Usuario = False
        End If
        Finally
            ' Runs on success and on failure, closing the reader before the connection. There is
            ' no Catch, so query errors reach the caller.
            If reader IsNot Nothing Then reader.Close()
            Cierra_Coneccion()
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------
    Function validamenu2() As DataTable
        ' Loads every row of the client's module list into a DataTable. Any failure, including
        ' opening the connection inside the Try, returns Nothing, so callers must test for it.
        Dim reader As SqlDataReader
        Dim dt As DataTable
        Try
            Abre_Coneccion(False)

            Dim comm01 As New SqlCommand
            comm01.CommandText = "exec TORVEREX_admin_clientemodulos_Consultar2 @cliente"
            comm01.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
            comm01.CommandTimeout() = 15000
            comm01.Connection = Conn

            reader = comm01.ExecuteReader()
            dt = New DataTable
            dt.Load(reader)
        Catch ex As Exception
            dt = Nothing
        Finally
            Cierra_Coneccion()
        End Try
        Return dt
    End Function
    Function antiguo_Valida_Menu(ByVal wopcion As String) As Boolean
        ' Reads whether one module option is active for the current client. A missing row or a
        ' null Activo value gives False.
        Abre_Coneccion(False)
        Dim comm01 As New SqlCommand
        comm01.CommandText = "exec TORVEREX_admin_clientemodulos_Consultar @cliente,@opcion"
        comm01.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        comm01.Parameters.AddWithValue("@opcion", If(wopcion, ""))
        comm01.CommandTimeout() = 15000
        comm01.Connection = Conn
        Dim reader As SqlDataReader = Nothing
        Try
        reader = comm01.ExecuteReader()
        If reader.Read Then
            Dim wactivo As String = IIf(System.DBNull.Value.Equals(reader("Activo")) = True, "", reader("Activo"))
            ' Text comparison makes "SI" or "si" count as active too.
            If wactivo = "Si" Then antiguo_Valida_Menu = True Else antiguo_Valida_Menu = False
        Else
            antiguo_Valida_Menu = False
        End If
        Finally
            If reader IsNot Nothing Then reader.Close()
            Cierra_Coneccion()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same query as validamenu2 but returns a Hashtable that maps column 0 to column 1 as
    ''' strings. A null column becomes "" through ToString.
    ''' </summary>
    Function Valida_Menu() As Collections.Hashtable
        Dim h As New Collections.Hashtable
        Abre_Coneccion(False)
        Dim comm01 As New SqlCommand
        comm01.CommandText = "exec TORVEREX_admin_clientemodulos_Consultar2 @cliente"
        comm01.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        comm01.CommandTimeout() = 15000
        comm01.Connection = Conn
        Dim reader As SqlDataReader = Nothing
        Try
        reader = comm01.ExecuteReader()

        Do While reader.Read
            If reader.HasRows Then
                ' Hashtable.Add throws on a repeated column-0 value, and the exception leaves the
                ' function after Finally closes everything. Lookups in the returned table are
                ' case-sensitive, because Option Compare Text does not apply to Hashtable.
                h.Add(reader(0).ToString, reader(1).ToString)
            End If
        Loop
        Finally
            If reader IsNot Nothing Then reader.Close()
            Cierra_Coneccion()
        End Try
        Return h
    End Function

    Function Valida_Usuario_menu() As Collections.Hashtable
        ' Builds the current user's menu map from column 0 to column 1. Repeated keys are skipped,
        ' so the first row for a key wins.
        Dim h As New Collections.Hashtable
        Abre_Coneccion(True)
        Dim comm01 As New SqlCommand
        comm01.CommandText = "exec TORVEREX_admin_usuariosopciones_Consultar_menu @cliente,@usuario"
        comm01.Parameters.AddWithValue("@cliente", If(VELTEVIK_Cliente, ""))
        comm01.Parameters.AddWithValue("@usuario", If(VELTEVIK_Usuario, ""))
        comm01.CommandTimeout() = 15000
        comm01.Connection = Conn
        Dim reader As SqlDataReader = Nothing
        Try
        reader = comm01.ExecuteReader()

        Do While reader.Read
            If Not h.ContainsKey(reader(0).ToString) Then
                h.Add(reader(0).ToString, reader(1).ToString)
            End If
        Loop

        Finally
            If reader IsNot Nothing Then reader.Close()
            Cierra_Coneccion()
        End Try
        Return h
    End Function

    '------------------------------------------------------------------------------------------------------
#End Region

    'graba estados
    Sub Graba_Estados(ByVal wtdoc As String, ByVal wndoc As Int64, ByVal wtipo As String, ByVal west As String)
        ' Writes one status record for a document through a stored procedure with typed, sized
        ' parameters. It is called with the document type, number, status type and status.
        Try
            Abre_Coneccion(False)

            Dim comm01 As New SqlCommand("TORVEREX_mestados_Grabar", Conn)
            comm01.CommandType = CommandType.StoredProcedure

            Dim p1 As New SqlParameter("@cliente", SqlDbType.VarChar, 10)
            ' The client, company, user and date come from module-wide values rather than
            ' arguments.
            p1.Value = VELTEVIK_Cliente
            comm01.Parameters.Add(p1)

            Dim p2 As New SqlParameter("@empresa", SqlDbType.VarChar, 10)
            p2.Value = VELTEVIK_Empresa
            comm01.Parameters.Add(p2)

            Dim p3 As New SqlParameter("@tipodoc", SqlDbType.VarChar, 20)
            p3.Value = wtdoc
            comm01.Parameters.Add(p3)

            Dim p4 As New SqlParameter("@numero", SqlDbType.BigInt)
            p4.Value = wndoc
            comm01.Parameters.Add(p4)

            Dim p5 As New SqlParameter("@tipoestado", SqlDbType.VarChar, 20)
            p5.Value = wtipo
            comm01.Parameters.Add(p5)

            Dim p6 As New SqlParameter("@usuario", SqlDbType.VarChar, 20)
            p6.Value = VELTEVIK_Usuario
            comm01.Parameters.Add(p6)

            Dim p7 As New SqlParameter("@fecha", SqlDbType.VarChar, 10)
            ' The date is sent as a 10-character varchar taken from VELTEVIK_Fecha, not as a date
            ' type.
            p7.Value = VELTEVIK_Fecha
            comm01.Parameters.Add(p7)
            Dim p8 As New SqlParameter("@estado", SqlDbType.VarChar, 20)
            p8.Value = west
            comm01.Parameters.Add(p8)

            ' ExecuteReader is used only to run the procedure. No result is read.
            comm01.ExecuteReader()
        Catch ex As Exception
            ' ex.ToString shows the full exception text. The error is not rethrown, so the caller
            ' cannot tell that the write failed.
            MsgBox(ex.ToString)
        Finally
            Cierra_Coneccion()
        End Try
    End Sub

End Module
