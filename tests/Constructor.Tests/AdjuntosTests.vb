Imports Constructor

' Attachments of the documents: Subir_Archivo, Bajar_Archivo and Borrar_Archivo (ModuloConstructor.NotasArchivos)
' through the FTP server on 127.0.0.1 that test.sh starts, under the client and company signed in.
Public Class AdjuntosTests

    <Fact>
    Public Sub Adjunto_SeSubeSeBajaYSeBorra()
        Iniciar()
        Dim origen As String = IO.Path.Combine(IO.Path.GetTempPath(), "adjunto-origen.txt")
        Dim destino As String = IO.Path.Combine(IO.Path.GetTempPath(), "adjuntos-bajados", "OC77 factura.txt")
        IO.File.WriteAllText(origen, "Orden de compra 77: señal")
        If IO.File.Exists(destino) Then IO.File.Delete(destino)

        Using d As New Dialogos
            Subir_Archivo("OC77 factura.txt", origen)
            Assert.True(Bajar_Archivo("OC77 factura.txt", destino), String.Join(" | ", d.Vistos))
            Assert.Equal("Orden de compra 77: señal", IO.File.ReadAllText(destino))

            Assert.True(Borrar_Archivo("OC77 factura.txt"))
            Assert.False(Bajar_Archivo("OC77 factura.txt", destino))
        End Using
    End Sub

End Class
