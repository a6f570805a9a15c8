' Stand-in for SQL Server (the payroll rules): the `formula`, `valoresmes`, `calcula`, `cuotas` and `nomina`
' forms of a regla line. A variable of Modelo de Cálculo > Variables (RemVaraibles, per month) carries
' its formula over other variables' aliases (DetFormula) and the aliases it names (CamposFormula); the
' month's values of each employee file (RemFicha) are RemVariablesValor rows by IdFicha and NAlias
' (Ingreso Valores del Mes); Proceso Cálculo works the formulas out per file and keeps each value and
' the file's liquidación (RemLiquidacion); the payment list and the bank file read the month's value of
' the variable the user picks (the net pay) per file, with its bank; Cargar Préstamos puts the month's
' instalment of each loan under its variable (`cuotas`).
Imports System.Globalization

Partial Public Class Interprete

    ' formula <Table> <FormulaCol> <NamesCol>: saves as a save verb does (TORVEREX_RemVaraibles_Grabar),
    ' and sets NamesCol to the names the formula reads, in order, separated by ", ".
    Private Sub GrabaFormula(ByVal nombre As String, ByVal t As Tabla, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Renombra(t, args)
        Dim clave As String = Nothing
        Dim fila = Graba(t, args, clave)
        t.AgregaColumna(cabeza(3), "nvarchar")
        fila(cabeza(3)) = String.Join(", ", NombresFormula(Convert.ToString(Campo(fila, cabeza(2)))))
        Dim hecho As Conjunto = Resultado(nombre, t, New List(Of Dictionary(Of String, Object)) From {fila}, clave)
        hecho.Comando = CmdInsert
        resp.Conjuntos.Add(hecho)
        SalidasDeGrabacion(t, args, fila, clave)
    End Sub

    ' valoresmes: TORVEREX_RemVariablesValor_Buscar @Cliente, @Empresa, @Apellido1, @Apellido2, @Obra (the
    ' result centre), @Mes, @Ano, @IdGrilla, @Nomina, @Orden (apellido1 or NFicha). One row per employee
    ' file of the month and centre: the ten columns FormEVariablesValor pins (IdFicha, Nficha, Rut,
    ' Apellido1, Apellido2, Nombres, Cargo1, CResultado, Estado, FIngreso), then one column per variable
    ' of the grid (RemGrillasDet, in its Orden) named by the variable's alias, which the screen sends back
    ' to TORVEREX_remVariablesValor_Grabar as @alias, holding the file's saved value (0 when none), then
    ' the two it hides: IndLicencia (Si when the grid holds the country's licence-days alias, MPais
    ' Alias_Licencias) and NomAliasLicencia (that alias). The payroll name (@Nomina) is in no file.
    Private Sub ValoresMes(ByVal nombre As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim dato = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim cliente As Object = dato("Cliente"), empresa As Object = dato("Empresa")
        Dim ano As Object = dato("Ano"), mes As Object = dato("Mes")
        Dim variables = VariablesDelMes(cliente, empresa, ano, mes)
        Dim detalle = Almacen.ObtenTabla(BaseDatos, "RemGrillasDet").Filas.Where(Function(g) Valores.Iguales(Campo(g, "IdGrilla"), dato("IdGrilla"), "bigint") AndAlso
            Valores.Iguales(Campo(g, "Empresa"), empresa, "nvarchar")).OrderBy(Function(g) ANumero(Campo(g, "Orden"))).ToList()
        Dim alias_ As New List(Of String)
        For Each g In detalle
            Dim v = variables.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "CodVar"), Campo(g, "CodVar"), "nvarchar"))
            Dim n As String = Convert.ToString(Campo(If(v, g), If(v Is Nothing, "CodVar", "NAlias"))).Trim()
            If n <> "" AndAlso Not alias_.Contains(n, StringComparer.OrdinalIgnoreCase) Then alias_.Add(n)
        Next
        Dim licencia As String = AliasLicencias(cliente, empresa)
        Dim fijas() As String = {"IdFicha", "Nficha", "Rut", "Apellido1", "Apellido2", "Nombres", "Cargo1", "CResultado", "Estado", "FIngreso"}
        Dim fichas As Tabla = Almacen.ObtenTabla(BaseDatos, "RemFicha")
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        For Each n In fijas
            c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = If(n = "IdFicha", "bigint", If(n = "FIngreso", "datetime", "nvarchar"))})
        Next
        For Each n In alias_
            c.Columnas.Add(New Columna With {.Nombre = n, .Tipo = "money"})
        Next
        c.Columnas.Add(New Columna With {.Nombre = "IndLicencia"})
        c.Columnas.Add(New Columna With {.Nombre = "NomAliasLicencia"})
        Dim orden As String = If(String.Equals(Convert.ToString(dato("Orden")).Trim(), "NFicha", StringComparison.OrdinalIgnoreCase), "NFicha", "Apellido1")
        For Each f In FichasDelMes(cliente, empresa, ano, mes, dato("Obra"), 0).
            Where(Function(x) Contiene(Campo(x, "Apellido1"), dato("Apellido1")) AndAlso Contiene(Campo(x, "Apellido2"), dato("Apellido2"))).
            OrderBy(Function(x) Campo(x, orden), Comparer(Of Object).Create(AddressOf Compara))
            Dim guardados = ValoresDeFicha(f, ano, mes)
            Dim fila As New List(Of Object)
            For Each n In fijas
                fila.Add(Campo(f, n))
            Next
            For Each n In alias_
                fila.Add(If(guardados.ContainsKey(n), guardados(n), 0D))
            Next
            fila.Add(If(licencia <> "" AndAlso alias_.Contains(licencia, StringComparer.OrdinalIgnoreCase), "Si", "No"))
            fila.Add(licencia)
            c.Filas.Add(fila.ToArray())
        Next
        resp.Conjuntos.Add(c)
    End Sub

    ' calcula: TORVEREX_remvaraibles_calcular @Cliente, @Empresa, @CResultado, @ano, @mes, @Nomina,
    ' @IdFichaP (0: every file of the month and centre, else that file). Per file, each variable of the
    ' month with a formula is worked out from the others (their own formulas first, in the order they
    ' depend on each other) and saved as the file's value of the month (RemVariablesValor, with its
    ' CodVar, as Revisión Cálculo joins it); a variable without a formula is the file's saved value,
    ' else the variable's own Valor; a name that is no variable, the month's constant of that alias
    ' (Constantes del mes, RemVaraiable). What a formula names that is neither, and a function, count
    ' 0; so do a formula that can't be read and one that depends on itself. Then the
    ' file's liquidación (RemLiquidacion) is rebuilt: the variables RemConfigLiquidacion sets up for the
    ' month (Seccion, Orden), else every variable of the month, each with the file's value.
    Private Sub Calcula(ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim dato = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim cliente As Object = dato("Cliente"), empresa As Object = dato("Empresa")
        Dim ano As Object = dato("Ano"), mes As Object = dato("Mes")
        Dim variables = VariablesDelMes(cliente, empresa, ano, mes)
        Dim liquidacion As Tabla = Almacen.ObtenTabla(BaseDatos, "RemLiquidacion")
        liquidacion.AgregaColumna("IdFicha", "bigint")
        Dim config = Almacen.ObtenTabla(BaseDatos, "RemConfigLiquidacion").Filas.Where(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso
            Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Ano"), ano, "int") AndAlso Valores.Iguales(Campo(x, "Mes"), mes, "int")).
            OrderBy(Function(x) ANumero(Campo(x, "Orden"))).ToList()
        ' The month's constants (Parámetros del Mes > Constantes del mes), by alias.
        Dim constantes As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each k In Almacen.ObtenTabla(BaseDatos, "RemVaraiable").Filas.Where(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso
            Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Ano"), ano, "int") AndAlso Valores.Iguales(Campo(x, "Mes"), mes, "int"))
            If Convert.ToString(Campo(k, "NAlias")).Trim() <> "" Then constantes(Convert.ToString(Campo(k, "NAlias")).Trim()) = Campo(k, "Valor")
        Next
        Dim fichas = FichasDelMes(cliente, empresa, ano, mes, dato("CResultado"), dato("IdFichaP"))
        For Each f In fichas
            Dim resultado = ResuelveFicha(variables, ValoresDeFicha(f, ano, mes), constantes)
            For Each v In variables.Where(Function(x) Convert.ToString(Campo(x, "DetFormula")).Trim() <> "")
                Dim nAlias As String = Convert.ToString(Campo(v, "NAlias")).Trim()
                GuardaValor(f, nAlias, Campo(v, "CodVar"), ano, mes, resultado(nAlias))
            Next
            liquidacion.Filas.RemoveAll(Function(x) Valores.Iguales(Campo(x, "IdFicha"), Campo(f, "IdFicha"), "bigint") AndAlso
                Valores.Iguales(Campo(x, "Ano"), ano, "int") AndAlso Valores.Iguales(Campo(x, "Mes"), mes, "int"))
            Dim lineas = If(config.Count > 0, config.Select(Function(x) New With {.CodVar = Campo(x, "CodVar"), .Seccion = Campo(x, "Seccion")}).ToList(),
                variables.Select(Function(x) New With {.CodVar = Campo(x, "CodVar"), .Seccion = CObj(Nothing)}).ToList())
            For Each l In lineas
                Dim codigo As Object = l.CodVar
                Dim v = variables.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "CodVar"), codigo, "nvarchar"))
                If v Is Nothing Then Continue For
                Dim nueva = liquidacion.NuevaFila()
                nueva("Cliente") = Campo(f, "Cliente")
                nueva("Empresa") = Campo(f, "Empresa")
                nueva("Ano") = Valores.Convierte(ano, "int")
                nueva("Mes") = Valores.Convierte(mes, "int")
                nueva("IdFicha") = Campo(f, "IdFicha")
                nueva("CResultado") = Campo(f, "CResultado")
                nueva("Rut") = Campo(f, "Rut")
                nueva("Nombre") = NombreDeFicha(f)
                nueva("CodVar") = Campo(v, "CodVar")
                nueva("NombreVar") = Campo(v, "Nombre")
                nueva("Seccion") = l.Seccion
                nueva("Valor") = Valores.Convierte(resultado(Convert.ToString(Campo(v, "NAlias")).Trim()), liquidacion.TipoDe("Valor"))
                liquidacion.Filas.Add(nueva)
            Next
        Next
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec, .Cuenta = fichas.Count})
    End Sub

    ' The file's value of the month of a variable (RemVariablesValor by IdFicha, alias and month, with
    ' the variable's CodVar and the file's company), as Ingreso Valores del Mes saves it.
    Private Sub GuardaValor(ByVal f As Dictionary(Of String, Object), ByVal nAlias As String, ByVal codVar As Object, ByVal ano As Object, ByVal mes As Object, ByVal valor As Decimal)
        Dim valoresT As Tabla = Almacen.ObtenTabla(BaseDatos, "RemVariablesValor")
        For Each n In {"IdFicha", "Ano", "Mes", "Valor", "NAlias", "CodVar", "Cliente", "Empresa"}
            valoresT.AgregaColumna(n, If(n = "IdFicha", "bigint", If(n = "Ano" OrElse n = "Mes", "int", If(n = "Valor", "money", "nvarchar"))))
        Next
        Dim guardado = valoresT.Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "IdFicha"), Campo(f, "IdFicha"), "bigint") AndAlso
            Valores.Iguales(Campo(x, "NAlias"), nAlias, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Ano"), ano, "int") AndAlso Valores.Iguales(Campo(x, "Mes"), mes, "int"))
        If guardado Is Nothing Then
            guardado = valoresT.NuevaFila()
            valoresT.Filas.Add(guardado)
        End If
        guardado("IdFicha") = Valores.Convierte(Campo(f, "IdFicha"), "bigint")
        guardado("NAlias") = nAlias
        guardado("Ano") = Valores.Convierte(ano, "int")
        guardado("Mes") = Valores.Convierte(mes, "int")
        guardado("CodVar") = codVar
        guardado("Cliente") = Campo(f, "Cliente")
        guardado("Empresa") = Campo(f, "Empresa")
        guardado("Valor") = Valores.Convierte(valor, valoresT.TipoDe("Valor"))
    End Sub

    ' cuotas <Loans>: TORVEREX_remPrestamos_CargarCuota @Cliente, @Empresa, @mes, @ano (Ingreso Valores del
    ' Mes > Cargar Préstamos). A loan of the company (RemPrestamos, saved by the file's Préstamos: its
    ' NFicha and centre, first month Mes/Ano, NCuota instalments, MontoTotal and the variable CODVAR) that
    ' covers the month gives MontoTotal / NCuota as the month's value of its variable (by the variable's
    ' alias, else its code) for the file of that number and centre in the month; the loans of one file
    ' and variable add up, and the value is set, so loading twice loads the same.
    Private Sub CargaCuotas(ByVal t As Tabla, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim dato = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim cliente As Object = dato("Cliente"), empresa As Object = dato("Empresa")
        Dim ano As Object = dato("Ano"), mes As Object = dato("Mes")
        Dim actual As Decimal = ANumero(ano) * 12D + ANumero(mes)
        Dim variables = VariablesDelMes(cliente, empresa, ano, mes)
        Dim cuotas As New Dictionary(Of Tuple(Of Object, String), Decimal)
        Dim fichaDe As New Dictionary(Of Object, Dictionary(Of String, Object))
        For Each p In t.Filas.Where(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar"))
            Dim n As Decimal = ANumero(Campo(p, "NCuota")), cuota As Decimal = actual - (ANumero(Campo(p, "Ano")) * 12D + ANumero(Campo(p, "Mes")))
            If n <= 0D OrElse cuota < 0D OrElse cuota >= n Then Continue For
            Dim f = FichasDelMes(cliente, empresa, ano, mes, Campo(p, "CResultado"), 0).FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "NFicha"), Campo(p, "NFicha"), "nvarchar"))
            If f Is Nothing Then Continue For
            fichaDe(Campo(f, "IdFicha")) = f
            Dim k = Tuple.Create(Campo(f, "IdFicha"), Convert.ToString(Campo(p, "CodVar")).Trim())
            cuotas(k) = If(cuotas.ContainsKey(k), cuotas(k), 0D) + ANumero(Campo(p, "MontoTotal")) / n
        Next
        For Each c In cuotas
            Dim v = variables.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "CodVar"), c.Key.Item2, "nvarchar"))
            GuardaValor(fichaDe(c.Key.Item1), If(v Is Nothing, c.Key.Item2, Convert.ToString(Campo(v, "NAlias")).Trim()), c.Key.Item2, ano, mes, c.Value)
        Next
        resp.Conjuntos.Add(New Conjunto With {.Comando = CmdExec, .Cuenta = cuotas.Count})
    End Sub

    ' nomina <Files> [archivo]: the month's payment list (Rpt_Informe_RemNominaBBVA_NomBanco @Cliente, @Empresa,
    ' @Ano, @Mes, @CodVar, @Resultado, @Banco, @FechaPago, mode, @Nomina): per employee file of the month
    ' (of the centre and bank, when given) its bank and account and Valor, the file's value of the
    ' variable @CodVar (the net pay the user picks). With archivo, the rows of the bank file
    ' (Rpt_Informe_RemNominaBCH, FormERemListadoPago.GeneraNominaPagoBchile2): the files with a value
    ' to pay (not those Finiquitado unless @Finiquitados is Si), with the company's RUT and name, the
    ' worker's RUT, name and address (of the person's branch the file names, its Provincia as the
    ' city), the bank's code (the Bancos table, MGlosas1, by the file's bank name), the account and the
    ' value in whole pesos, and the total of the file.
    Private Sub Nomina(ByVal nombre As String, ByVal cabeza() As String, ByVal args As List(Of Argumento), ByVal resp As Respuesta)
        Dim dato = Function(n As String) If(Arg(args, n) Is Nothing, Nothing, Arg(args, n).Valor)
        Dim cliente As Object = dato("Cliente"), empresa As Object = dato("Empresa")
        Dim ano As Object = dato("Ano"), mes As Object = dato("Mes")
        Dim archivo As Boolean = cabeza.Length > 2 AndAlso cabeza(2).ToLowerInvariant() = "archivo"
        Dim variable = VariablesDelMes(cliente, empresa, ano, mes).FirstOrDefault(Function(x) Not Valores.Vacio("CodVar", dato("CodVar")) AndAlso Valores.Iguales(Campo(x, "CodVar"), dato("CodVar"), "nvarchar"))
        Dim fichas = FichasDelMes(cliente, empresa, ano, mes, dato("CResultado"), 0).
            Where(Function(f) Valores.Vacio("Banco", dato("Banco")) OrElse Valores.Iguales(Campo(f, "Banco"), dato("Banco"), "nvarchar")).
            OrderBy(Function(f) Campo(f, "Apellido1"), Comparer(Of Object).Create(AddressOf Compara)).ToList()
        Dim valorDe = Function(f As Dictionary(Of String, Object)) As Decimal
                          If variable Is Nothing Then Return 0D
                          Dim vs = ValoresDeFicha(f, ano, mes)
                          Dim n As String = Convert.ToString(Campo(variable, "NAlias")).Trim()
                          Return If(vs.ContainsKey(n), ANumero(vs(n)), 0D)
                      End Function
        Dim c As New Conjunto With {.Comando = CmdSelect, .Columnas = New List(Of Columna)}
        If Not archivo Then
            For Each n In {"IdFicha bigint", "NFicha", "Rut", "Nombre", "CResultado", "Banco", "NCuenta", "Formapagorem", "Valor money"}
                c.Columnas.Add(New Columna With {.Nombre = n.Split(" "c)(0), .Tipo = If(n.Contains(" "), n.Split(" "c)(1), "nvarchar")})
            Next
            For Each f In fichas
                c.Filas.Add(New Object() {Campo(f, "IdFicha"), Campo(f, "NFicha"), Campo(f, "Rut"), NombreDeFicha(f), Campo(f, "CResultado"), Campo(f, "Banco"), Campo(f, "NCuenta"), Campo(f, "Formapagorem"), valorDe(f)})
            Next
            resp.Conjuntos.Add(c)
            Return
        End If
        Dim conFiniquitados As Boolean = String.Equals(Convert.ToString(dato("Finiquitados")).Trim(), "Si", StringComparison.OrdinalIgnoreCase)
        Dim pagos = fichas.Where(Function(f) conFiniquitados OrElse Not String.Equals(Convert.ToString(Campo(f, "Estado")).Trim(), "Finiquitado", StringComparison.OrdinalIgnoreCase)).
            Select(Function(f) New With {.Ficha = f, .Valor = CLng(Decimal.Round(valorDe(f), 0, MidpointRounding.AwayFromZero))}).Where(Function(p) p.Valor > 0).ToList()
        Dim emp = Almacen.ObtenTabla(BaseDatos, "mempresas").Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar"))
        Dim dte = Almacen.ObtenTabla(BaseDatos, "mempresasDTE").Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar"))
        Dim rutEmpresa As String = Convert.ToString(If(emp IsNot Nothing AndAlso Not Valores.Vacio("Rut", Campo(emp, "Rut")), Campo(emp, "Rut"), If(dte Is Nothing, Nothing, Campo(dte, "Rut"))))
        Dim razon As Object = If(emp Is Nothing, Nothing, If(Valores.Vacio("RazonSocial", Campo(emp, "RazonSocial")), Campo(emp, "Nombre"), Campo(emp, "RazonSocial")))
        Dim bancos = Almacen.ObtenTabla(BaseDatos, "MGlosas1").Filas.Where(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar")).ToList()
        Dim sucursales As Tabla = Almacen.ObtenTabla(BaseDatos, "mpersucursales")
        For Each n In {"rutEmpresa", "dvEmpresa", "razonsocial", "REG01_SumaTotal bigint", "CodBanco", "rutTrabajador", "dvTrabajador", "nombreBenef", "Direccion", "Comuna", "Ciudad", "numCuenta", "oficinaDestino", "valor bigint", "numeroMensaje", "tipoDocumento", "numDocumento", "signo", "corImpresion", "IdFicha bigint"}
            c.Columnas.Add(New Columna With {.Nombre = n.Split(" "c)(0), .Tipo = If(n.Contains(" "), n.Split(" "c)(1), "nvarchar")})
        Next
        Dim total As Long = pagos.Sum(Function(p) p.Valor)
        For Each p In pagos
            Dim f = p.Ficha
            Dim banco = bancos.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "Nombre"), Campo(f, "Banco"), "nvarchar"))
            Dim suc = sucursales.Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "IdPer"), Campo(f, "IdPer"), "bigint") AndAlso
                Valores.Iguales(Campo(x, "Sucursal"), Campo(f, "IdSucursal"), "bigint") AndAlso Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar"))
            Dim lugar = Function(col As String, otra As String) If(Not Valores.Vacio(col, Campo(f, col)), Campo(f, col), If(suc Is Nothing, Nothing, Campo(suc, otra)))
            c.Filas.Add(New Object() {RutSinDigito(rutEmpresa)(0), RutSinDigito(rutEmpresa)(1), razon, total, If(banco Is Nothing, Nothing, Campo(banco, "Codigo")),
                RutSinDigito(Convert.ToString(Campo(f, "Rut")))(0), RutSinDigito(Convert.ToString(Campo(f, "Rut")))(1), NombreDeFicha(f),
                lugar("Direccion", "Direccion"), lugar("Comuna", "Comuna"), lugar("Ciudad", "Provincia"), Campo(f, "NCuenta"), Nothing, p.Valor,
                Nothing, Nothing, Nothing, Nothing, Nothing, Campo(f, "IdFicha")})
        Next
        resp.Conjuntos.Add(c)
    End Sub

    ' The month's variables of the company.
    Private Function VariablesDelMes(ByVal cliente As Object, ByVal empresa As Object, ByVal ano As Object, ByVal mes As Object) As List(Of Dictionary(Of String, Object))
        Return Almacen.ObtenTabla(BaseDatos, "RemVaraibles").Filas.Where(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso
            Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Ano"), ano, "int") AndAlso Valores.Iguales(Campo(x, "Mes"), mes, "int")).ToList()
    End Function

    ' The month's employee files of the company, of the centre when one is given, of one file when
    ' its IdFicha is given.
    Private Function FichasDelMes(ByVal cliente As Object, ByVal empresa As Object, ByVal ano As Object, ByVal mes As Object, ByVal centro As Object, ByVal idFicha As Object) As List(Of Dictionary(Of String, Object))
        Return Almacen.ObtenTabla(BaseDatos, "RemFicha").Filas.Where(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso
            Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Ano"), ano, "int") AndAlso Valores.Iguales(Campo(x, "Mes"), mes, "int") AndAlso
            (Valores.Vacio("CResultado", centro) OrElse Valores.Iguales(Campo(x, "CResultado"), centro, "nvarchar")) AndAlso
            (Valores.Vacio("IdFicha", idFicha) OrElse Valores.Iguales(Campo(x, "IdFicha"), idFicha, "bigint"))).ToList()
    End Function

    ' The file's saved values of the month, by alias.
    Private Function ValoresDeFicha(ByVal ficha As Dictionary(Of String, Object), ByVal ano As Object, ByVal mes As Object) As Dictionary(Of String, Object)
        Dim r As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each v In Almacen.ObtenTabla(BaseDatos, "RemVariablesValor").Filas
            If Valores.Iguales(Campo(v, "IdFicha"), Campo(ficha, "IdFicha"), "bigint") AndAlso Valores.Iguales(Campo(v, "Ano"), ano, "int") AndAlso
               Valores.Iguales(Campo(v, "Mes"), mes, "int") AndAlso Campo(v, "NAlias") IsNot Nothing Then r(Convert.ToString(Campo(v, "NAlias")).Trim()) = Campo(v, "Valor")
        Next
        Return r
    End Function

    ' Every variable's value for one file, by alias: formulas worked out in the order they depend on
    ' each other (a formula that reaches itself counts 0), the others the file's value, else their own;
    ' a name that is no variable, the month's constant of that alias.
    Private Function ResuelveFicha(ByVal variables As List(Of Dictionary(Of String, Object)), ByVal guardados As Dictionary(Of String, Object), ByVal constantes As Dictionary(Of String, Object)) As Dictionary(Of String, Decimal)
        Dim porAlias As New Dictionary(Of String, Dictionary(Of String, Object))(StringComparer.OrdinalIgnoreCase)
        For Each v In variables
            Dim n As String = Convert.ToString(Campo(v, "NAlias")).Trim()
            If n <> "" AndAlso Not porAlias.ContainsKey(n) Then porAlias(n) = v
        Next
        Dim hechos As New Dictionary(Of String, Decimal)(StringComparer.OrdinalIgnoreCase)
        Dim enCurso As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Dim valor As Func(Of String, Decimal) = Nothing
        valor = Function(n As String) As Decimal
                    If hechos.ContainsKey(n) Then Return hechos(n)
                    If enCurso.Contains(n) Then Return 0D
                    Dim v As Dictionary(Of String, Object) = Nothing
                    Dim r As Decimal = 0D
                    If porAlias.TryGetValue(n, v) AndAlso Convert.ToString(Campo(v, "DetFormula")).Trim() <> "" Then
                        enCurso.Add(n)
                        r = EvaluaFormula(Convert.ToString(Campo(v, "DetFormula")), valor)
                        enCurso.Remove(n)
                    ElseIf guardados.ContainsKey(n) Then
                        r = ANumero(guardados(n))
                    ElseIf v IsNot Nothing Then
                        r = ANumero(Campo(v, "Valor"))
                    ElseIf constantes.ContainsKey(n) Then
                        r = ANumero(constantes(n))
                    End If
                    hechos(n) = r
                    Return r
                End Function
        For Each n In porAlias.Keys
            valor(n)
        Next
        Return hechos
    End Function

    ' The names (aliases) a formula reads: words that are not numbers nor a function's name.
    Private Function NombresFormula(ByVal texto As String) As List(Of String)
        Dim t = TokensFormula(texto)
        Dim r As New List(Of String)
        For k As Integer = 0 To t.Count - 1
            If (Char.IsLetter(t(k)(0)) OrElse t(k)(0) = "_"c) AndAlso Not (k + 1 < t.Count AndAlso t(k + 1) = "(") AndAlso
               Not r.Contains(t(k), StringComparer.OrdinalIgnoreCase) Then r.Add(t(k))
        Next
        Return r
    End Function

    Private Function TokensFormula(ByVal texto As String) As List(Of String)
        Dim r As New List(Of String)
        Dim i As Integer = 0
        While i < texto.Length
            Dim ch As Char = texto(i)
            If Char.IsWhiteSpace(ch) Then
                i += 1
            ElseIf Char.IsLetterOrDigit(ch) OrElse ch = "_"c OrElse ch = "."c Then
                Dim j As Integer = i
                While j < texto.Length AndAlso (Char.IsLetterOrDigit(texto(j)) OrElse texto(j) = "_"c OrElse texto(j) = "."c)
                    j += 1
                End While
                r.Add(texto.Substring(i, j - i))
                i = j
            Else
                r.Add(ch.ToString())
                i += 1
            End If
        End While
        Return r
    End Function

    ' Arithmetic of a formula: + - * / and parentheses over numbers and names (valor gives a name's
    ' value); a function counts 0, an unknown sign or a division by 0 makes the formula count 0.
    Private Function EvaluaFormula(ByVal texto As String, ByVal valor As Func(Of String, Decimal)) As Decimal
        Dim t = TokensFormula(texto)
        Dim i As Integer = 0
        Dim suma As Func(Of Decimal) = Nothing, producto As Func(Of Decimal) = Nothing, factor As Func(Of Decimal) = Nothing
        factor = Function() As Decimal
                     If i >= t.Count Then Throw New FormatException()
                     Dim w As String = t(i)
                     i += 1
                     If w = "-" Then Return -factor()
                     If w = "+" Then Return factor()
                     If w = "(" Then
                         Dim r As Decimal = suma()
                         If i >= t.Count OrElse t(i) <> ")" Then Throw New FormatException()
                         i += 1
                         Return r
                     End If
                     Dim d As Decimal
                     If Char.IsDigit(w(0)) OrElse w(0) = "."c Then
                         If Not Decimal.TryParse(w, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Throw New FormatException()
                         Return d
                     End If
                     If Not (Char.IsLetter(w(0)) OrElse w(0) = "_"c) Then Throw New FormatException()
                     If i < t.Count AndAlso t(i) = "(" Then
                         ' A function: not read, it counts 0.
                         Dim nivel As Integer = 0
                         Do
                             If t(i) = "(" Then nivel += 1
                             If t(i) = ")" Then nivel -= 1
                             i += 1
                         Loop While nivel > 0 AndAlso i < t.Count
                         If nivel > 0 Then Throw New FormatException()
                         Return 0D
                     End If
                     Return valor(w)
                 End Function
        producto = Function() As Decimal
                       Dim r As Decimal = factor()
                       While i < t.Count AndAlso (t(i) = "*" OrElse t(i) = "/")
                           Dim op As String = t(i)
                           i += 1
                           Dim b As Decimal = factor()
                           If op = "/" AndAlso b = 0D Then Throw New DivideByZeroException()
                           r = If(op = "*", r * b, r / b)
                       End While
                       Return r
                   End Function
        suma = Function() As Decimal
                   Dim r As Decimal = producto()
                   While i < t.Count AndAlso (t(i) = "+" OrElse t(i) = "-")
                       Dim op As String = t(i)
                       i += 1
                       Dim b As Decimal = producto()
                       r = If(op = "+", r + b, r - b)
                   End While
                   Return r
               End Function
        Try
            If t.Count = 0 Then Return 0D
            Dim total As Decimal = suma()
            Return If(i = t.Count, total, 0D)
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is DivideByZeroException OrElse TypeOf ex Is OverflowException
            Return 0D
        End Try
    End Function

    ' The country's licence-days alias (MPais Alias_Licencias of the company's Pais).
    Private Function AliasLicencias(ByVal cliente As Object, ByVal empresa As Object) As String
        Dim op = Almacen.ObtenTabla(BaseDatos, "opciones").Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "Cliente"), cliente, "nvarchar") AndAlso Valores.Iguales(Campo(x, "Empresa"), empresa, "nvarchar"))
        If op Is Nothing Then Return ""
        Dim pais = Almacen.ObtenTabla(BaseDatos, "MPais").Filas.FirstOrDefault(Function(x) Valores.Iguales(Campo(x, "Pais"), Campo(op, "Pais"), "nvarchar"))
        Return If(pais Is Nothing, "", Convert.ToString(Campo(pais, "Alias_Licencias")).Trim())
    End Function

    ' The file's name as a list shows it: its Nombre, else its names and surnames.
    Private Function NombreDeFicha(ByVal f As Dictionary(Of String, Object)) As String
        Dim n As String = Convert.ToString(Campo(f, "Nombre")).Trim()
        If n <> "" Then Return n
        Return String.Join(" ", {"Nombres", "Apellido1", "Apellido2"}.Select(Function(c) Convert.ToString(Campo(f, c)).Trim()).Where(Function(x) x <> ""))
    End Function

    ' A RUT as its number (without dots) and its check digit: "76.000.000-0" gives 76000000 and 0.
    Private Function RutSinDigito(ByVal rut As String) As String()
        Dim r As String = If(rut, "").Replace(".", "").Trim()
        Dim guion As Integer = r.LastIndexOf("-"c)
        If guion < 0 Then Return New String() {r, ""}
        Return New String() {r.Substring(0, guion), r.Substring(guion + 1)}
    End Function

    ' Free text a screen offers: empty matches every value, else by containment ignoring case.
    Private Function Contiene(ByVal guardado As Object, ByVal dado As Object) As Boolean
        Dim d As String = Convert.ToString(dado).Trim()
        Return d = "" OrElse Convert.ToString(guardado).IndexOf(d, StringComparison.OrdinalIgnoreCase) >= 0
    End Function
End Class
