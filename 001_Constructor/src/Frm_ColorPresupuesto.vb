''' <summary>
''' Lets the user pick a colour for one budget detail row and saves it to obrapresupdet as the
''' colour's ARGB integer written as a string. Iniciar stores the row keys, preloads the picker,
''' shows the form modally and, once it closes, returns whether the update ran; Button1_Click does
''' the update on the shared Conn between Abre_Coneccion and Cierra_Coneccion.
''' </summary>
Public Class Frm_ColorPresupuesto
    Dim miIddet As Integer
    Dim miIdPpto As Integer
    ''' <summary>
    ''' Only a completed update sets this True, so closing the dialog any other way makes Iniciar
    ''' return False.
    ''' </summary>
    Dim retorno As Boolean = False
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Function Iniciar(ByVal iddet As Integer, ByVal idppto As Integer, ByVal color As System.Drawing.Color) As Boolean
        miIddet = iddet
        miIdPpto = idppto
        Me.UltraColorPicker1.Value = color
        Me.ShowDialog()
        Return retorno
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Call Abre_Coneccion(False)
            Dim micolor As System.Drawing.Color = Me.UltraColorPicker1.Value
            Dim Escritura As New SqlClient.SqlCommand("update obrapresupdet set  color=@color where idppto=@idppto and iddet=@iddet", Conn)
            Escritura.Parameters.AddWithValue("@color", CStr(micolor.ToArgb))
            Escritura.Parameters.AddWithValue("@idppto", miIdPpto)
            Escritura.Parameters.AddWithValue("@iddet", miIddet)
            Escritura.ExecuteNonQuery()
            retorno = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            retorno = False
        Finally
            Call Cierra_Coneccion()
        End Try
    End Sub
End Class
