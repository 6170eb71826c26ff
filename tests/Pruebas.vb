Imports FieldSoftware.PrinterCE_NetCF.PrinterCE_Base

' The tests share the configuration file in the program's folder.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Pruebas

    Private ReadOnly mFichero As String = GetCurrentDirectory() & "Configuracion.xml"
    Private ReadOnly mPuertos As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        ' With no display the notices fail at once instead of waiting for a click.
        Environment.SetEnvironmentVariable("DISPLAY", Nothing)
        File.Delete(mFichero)
        CrearFicheroConfiguracion()
        Directory.CreateDirectory(mPuertos)
        Environment.SetEnvironmentVariable("PRINTERCE_DIR", mPuertos)
        ConfigSetAtributo("impresora") = PRINTER.Termica58mm.ToString()
        ConfigSetAtributo("puerto") = PORT.COM2.ToString()
        ConfigSetAtributo("velocidad") = "19200"
    End Sub

    ' Answers each request to a listener on loopback with responder; returns its base address.
    Private Function Servir(ByVal responder As Func(Of Uri, Byte())) As String
        Dim mLibre As New Sockets.TcpListener(IPAddress.Loopback, 0)
        mLibre.Start()
        Dim mDireccion As String = "http://127.0.0.1:" & CType(mLibre.LocalEndpoint, IPEndPoint).Port & "/"
        mLibre.Stop()
        Dim mOyente As New HttpListener()
        mOyente.Prefixes.Add(mDireccion)
        mOyente.Start()
        Threading.Tasks.Task.Run(Sub()
                                     Do
                                         Dim mContexto = mOyente.GetContext()
                                         Dim mDatos = responder(mContexto.Request.Url)
                                         mContexto.Response.OutputStream.Write(mDatos, 0, mDatos.Length)
                                         mContexto.Response.Close()
                                     Loop
                                 End Sub)
        Return mDireccion
    End Function

    <Fact>
    Public Sub ElPrimerArranqueCreaElFichero()
        File.Delete(mFichero)
        Assert.False(CrearFicheroConfiguracion())
        Assert.True(File.Exists(mFichero))
        Assert.True(CrearFicheroConfiguracion())
    End Sub

    <Fact>
    Public Sub UnValorGuardadoSeLeeDelFichero()
        ConfigSetAtributo("copias") = "3"
        Assert.Equal("3", XElement.Load(mFichero).Attribute("copias").Value)
        Assert.Equal("3", ConfigGetAtributo("copias"))
        Assert.Equal("", ConfigGetAtributo("cliente"))
    End Sub

    <Fact>
    Public Sub LaAyudaEstaEnLaCarpetaDelPrograma()
        Assert.True(File.Exists(GetCurrentDirectory() & "Ayuda.html"))
    End Sub

    <Fact>
    Public Sub LeeCadaTipoDeRespuesta()
        Assert.True(PrepararPropiedadesRespuesta("<respuesta estado='OK' mensaje='Hecho'><documento nombre='a.txt'><pagina numero='1'>uno</pagina><pagina numero='2'>dos</pagina></documento></respuesta>"))
        Assert.Equal("OK", RespEstado)
        Assert.Equal("Hecho", RespMensajeInfo)
        Assert.Equal({"a.txt"}, RespDocumentos)
        Assert.Equal({"1", "2"}, RespPaginasDocumento("a.txt"))
        Assert.Equal("dos", RespContenidoPagina("a.txt", "2"))

        Assert.True(PrepararPropiedadesRespuesta("<respuesta estado='ERROR' error='Sin listado' />"))
        Assert.Equal("ERROR", RespEstado)
        Assert.Equal("Sin listado", RespMensajeError)
        Assert.Empty(RespDocumentos)

        Assert.True(PrepararPropiedadesRespuesta("<respuesta estado='OK' version='2.0.0.0' fichero='PrintSmart_2.0.0.0.exe' />"))
        Assert.Equal("2.0.0.0", RespNuevaVersion)
        Assert.Equal("PrintSmart_2.0.0.0.exe", RespFicheroActualizacion)
    End Sub

    <Fact>
    Public Sub UnaRespuestaIlegibleNoSeLee()
        Assert.False(PrepararPropiedadesRespuesta(""))
        Assert.False(PrepararPropiedadesRespuesta("<respuesta estado='OK'"))
    End Sub

    <Fact>
    Public Sub ImprimirLlevaLaPaginaDelServidorAlPuerto()
        Dim mPeticiones As New List(Of String)
        ConfigSetAtributo("servidor") = Servir(Function(u)
                                                   mPeticiones.Add(u.PathAndQuery)
                                                   Return Text.Encoding.UTF8.GetBytes("<respuesta estado='OK'><documento nombre='a.txt'><pagina numero='2'>Página 2</pagina></documento></respuesta>")
                                               End Function)
        ConfigSetAtributo("cliente") = "C 1"
        ConfigSetAtributo("telefono") = "600"

        Assert.True(PrepararPropiedadesRespuesta(RequestServer("imprimir", "listado=a.txt&pag=2")))
        IniciarVista(RespContenidoPagina("a.txt", "2"), "a.txt")

        Assert.Equal({"/imprimir?cliente=C%201&telefono=600&listado=a.txt&pag=2"}, mPeticiones)
        Assert.False(CancelPrint)
        Assert.Equal("Página 2" & ControlChars.FormFeed, File.ReadAllText(Path.Combine(mPuertos, "COM2.txt")))
    End Sub

    <Fact>
    Public Sub UnPuertoQueFallaCancelaLaImpresion()
        Environment.SetEnvironmentVariable("PRINTERCE_DIR", Path.Combine(mPuertos, "no existe"))
        Record.Exception(Sub() IniciarVista("Página 1", "a.txt"))
        Assert.True(CancelPrint)
    End Sub

    <Fact>
    Public Sub DescargaLaActualizacion()
        Dim mBytes As Byte() = {0, 1, 2, 255, 13, 10}
        Dim mDestino As String = Path.Combine(mPuertos, "PrintSmart_2.0.0.0.exe")
        DownloadFileBinary(mDestino, Servir(Function(u) mBytes) & "PrintSmart_2.0.0.0.exe")
        Assert.Equal(mBytes, File.ReadAllBytes(mDestino))
    End Sub

End Class
