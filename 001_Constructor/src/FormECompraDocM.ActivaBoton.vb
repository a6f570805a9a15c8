' Tracks the selected document-type radio button by setting the new-record button's caption and
' the shared wDesde value, mostly from aClaseDoc entries, and checks whether the header in
' TxtIdCabeza has detail rows in compdocdetalle, using the shared Conn opened by Abre_Coneccion
' and closed by Cierra_Coneccion.
Imports System.Data.SqlClient

Partial Public Class FormECompraDocM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the radio buttons in a fixed order and acts on the first checked one; with none
    ''' checked, the button and wDesde keep their previous state.
    ''' </summary>
    Private Sub activa_boton()
        If RadioButtonOC.Checked Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(0)
            wDesde = aClaseDoc(0)
        ElseIf RadioButtonGD.Checked Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(1)
            wDesde = aClaseDoc(1)
        ElseIf RadioButtonCPU.Checked Then
            ButtonRecNueva.Enabled = True
            ' This option uses a fixed caption and the key "NCValor" instead of an aClaseDoc
            ' entry.
            ButtonRecNueva.Text = "Para NC x Valor"
            wDesde = "NCValor"
        ElseIf RadioButtonEP.Checked Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(2)
            wDesde = aClaseDoc(2)
        ElseIf RadioButtonAEP.Checked Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(4)
            wDesde = aClaseDoc(4)
        ElseIf RadioButtonREP.Checked Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(5)
            wDesde = aClaseDoc(5)
        ElseIf RadioButtonMaq.Checked Then
            ButtonRecNueva.Enabled = True
            ButtonRecNueva.Text = aClaseDoc(6)
            wDesde = aClaseDoc(6)
        End If
    End Sub


    ''' <summary>
    ''' Returns True as soon as one detail row exists for the header id, so an empty header returns
    ''' False.
    ''' </summary>
    Private Function chequea_recursos()
        Abre_Coneccion(False)
        Dim Consulta As New SqlClient.SqlCommand
        Consulta.CommandText = "select idrec from compdocdetalle where idcabeza=@idcabeza"
        Consulta.Parameters.AddWithValue("@idcabeza", TxtIdCabeza.Text)
        Consulta.Connection = Conn

        Dim Lec_Recursos As SqlDataReader
        Lec_Recursos = Consulta.ExecuteReader
        Try
            If Lec_Recursos.Read = True Then
                Return True
            Else
                Return False
            End If
        Finally
            Lec_Recursos.Close()
            Cierra_Coneccion()
        End Try

    End Function

End Class
