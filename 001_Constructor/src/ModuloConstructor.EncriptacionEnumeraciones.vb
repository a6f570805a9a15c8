' Reads one named column from the budget-decimals stored procedure, provides a reversible text
' encoding built from a key string and a separator, and declares integer enumerations for
' nationality, country and identifier type. Encriptar writes, for each character, the character
' codes of its code point's decimal digits in reverse order. DesEncriptar undoes those steps
' backwards, so both sides must use the same key and separator.
Option Compare Text

Imports System.Data.SqlClient

Partial Module ModuloConstructor


    ''' <summary>
    ''' Returns column var from the first row. It returns "" when var is empty, when no row comes
    ''' back or when the value is NULL. Finally closes the reader before Cierra_Coneccion.
    ''' </summary>
    Function Lee_DecimalesPpto(ByVal var As String) As String
        Abre_Coneccion(False)
        Dim Comando As New SqlCommand
        Comando.CommandText = "EXEC TORVEREX_DecimalesPpto_Buscar @Cliente, @Empresa"
        Comando.Parameters.AddWithValue("@Cliente", If(VELTEVIK_Cliente, ""))
        Comando.Parameters.AddWithValue("@Empresa", If(VELTEVIK_Empresa, ""))
        Comando.CommandTimeout = 15000
        Comando.Connection = Conn
        Dim Rec As SqlDataReader = Nothing

        Dim Salir As String = ""

        Try
        Rec = Comando.ExecuteReader()
        If Rec.Read Then
            If var <> "" Then
                Salir = IIf(DBNull.Value.Equals(Rec.Item(var)) = True, "", Rec.Item(var))
            Else
                Salir = ""
            End If
        Else
            Salir = ""
        End If

        Finally
        If Rec IsNot Nothing Then Rec.Close()
        Cierra_Coneccion()
        End Try

        Lee_DecimalesPpto = Salir
    End Function

    Public Class Encriptacion
        Private miLlave As String
        Private miSeparador As String

        Public Sub New(ByVal Llave As String, ByVal Separador As Char)
            miLlave = Llave
            miSeparador = CStr(Separador)
        End Sub

        ''' <summary>
        ''' With key "K" and separator ";", "A" has code 65, which reversed is "56". Those digits
        ''' have codes 53 and 54, so the result is "K53;54;K". The key also starts the output and
        ''' follows each character.
        ''' </summary>
        Public Function Encriptar(ByVal Value As String) As String
            Dim Resultado As String = miLlave
            For Each Caracter As Char In Value.ToCharArray()
                Dim Codigo As Integer = AscW(Caracter)
                Dim Invertido As String = ""
                For Each Digito As Char In Codigo.ToString().ToCharArray()
                    Dim Letra As String = CStr(Digito)
                    Invertido = Letra & Invertido
                Next
                For Each Digito As Char In Invertido.ToCharArray()
                    Dim Letra As String = CStr(Digito)
                    Resultado = Resultado & CStr(AscW(Letra)) & miSeparador
                Next
                Resultado &= miLlave
            Next
            Return Resultado
        End Function

        Public Function DesEncriptar(ByVal value As String) As String
            Dim Resultado As String = ""
            Dim Partes As New ArrayList
            Dim Numero As String = ""
            ' Each key becomes the mark ´, so one Split separates characters, and the key must not
            ' occur inside the digit and separator text. For "K53;54;K" the part is "53;54;".
            ' Prepending ChrW(53) and then ChrW(54) rebuilds "65", and ChrW(65) gives "A".
            value = value.Replace(miLlave, "´")
            For Each Parte As String In value.Split("´"c)
                If Parte <> "" Then
                    Partes.Add(Parte)
                End If
            Next
            For Each Elemento As String In Partes
                Numero = ""
                For Each Digito As String In Elemento.Split(CChar(miSeparador))
                    If Digito <> "" Then
                        Numero = ChrW(CInt(Digito)) & Numero
                    End If
                Next
                Resultado &= ChrW(CInt(Numero))
            Next
            Return Resultado
        End Function
    End Class

    Public Enum VELTEVIK_Nacionalidad As Integer
        Chileno = 0
        Peruano = 1
        Mexicano = 2
        Guatemalteco = 3
        Panameño = 4
    End Enum

    ''' <summary>
    ''' Guatemala is 2 here but Guatemalteco is 3 in VELTEVIK_Nacionalidad, so the two enums cannot
    ''' be converted through their numbers.
    ''' </summary>
    Public Enum VELTEVIK_Paises As Integer
        Chile = 0
        Peru = 1
        Guatemala = 2
        Mexico = 3
    End Enum

    Public Enum VELTEVIK_TipoIdentificador As Integer
        Persona = 0
        Empresa = 1
    End Enum

End Module
