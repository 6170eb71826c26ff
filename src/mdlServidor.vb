''' <summary>
''' The calls to the company's server and its answers, which are XML:
''' &lt;respuesta estado="OK|ERROR" mensaje="" error="" version="" fichero=""&gt;
'''   &lt;documento nombre=""&gt;&lt;pagina numero=""&gt;text&lt;/pagina&gt;&lt;/documento&gt;
''' &lt;/respuesta&gt;
''' </summary>
Public Module mdlServidor

    Public RespEstado As String
    Public RespMensajeInfo As String
    Public RespMensajeError As String
    Public RespNuevaVersion As String
    Public RespFicheroActualizacion As String
    Public RespDocumentos As String()
    Private mRespuesta As XElement

    ''' <summary>
    ''' Sends the call, with the client's cliente and telefono, to the configured server and returns the
    ''' answer's text; "" when the server can't be reached, after telling the user.
    ''' </summary>
    Public Function RequestServer(ByVal accion As String, ByVal parametros As String) As String
        Dim mDireccion As String = ConfigGetAtributo("servidor") & accion & _
            "?cliente=" & Uri.EscapeDataString(ConfigGetAtributo("cliente")) & _
            "&telefono=" & Uri.EscapeDataString(ConfigGetAtributo("telefono"))
        If parametros <> "" Then mDireccion &= "&" & parametros
        Try
            Using mCliente As New WebClient()
                mCliente.Encoding = Text.Encoding.UTF8
                Return mCliente.DownloadString(mDireccion)
            End Using
        Catch ex As Exception
            MsgBox("No se ha podido conectar con el servidor: " & ex.Message, MsgBoxStyle.Exclamation)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads an answer into the Resp properties; False when it can't be read.
    ''' </summary>
    Public Function PrepararPropiedadesRespuesta(ByVal respuesta As String) As Boolean
        Try
            mRespuesta = XElement.Parse(respuesta)
        Catch ex As Xml.XmlException
            Return False
        End Try
        RespEstado = Atributo(mRespuesta, "estado")
        RespMensajeInfo = Atributo(mRespuesta, "mensaje")
        RespMensajeError = Atributo(mRespuesta, "error")
        RespNuevaVersion = Atributo(mRespuesta, "version")
        RespFicheroActualizacion = Atributo(mRespuesta, "fichero")
        RespDocumentos = mRespuesta.Elements("documento").Select(Function(d) Atributo(d, "nombre")).ToArray()
        Return True
    End Function

    Private Function Paginas(ByVal documento As String) As IEnumerable(Of XElement)
        Return mRespuesta.Elements("documento").First(Function(d) Atributo(d, "nombre") = documento).Elements("pagina")
    End Function

    Public Function RespPaginasDocumento(ByVal documento As String) As String()
        Return Paginas(documento).Select(Function(p) Atributo(p, "numero")).ToArray()
    End Function

    Public Function RespContenidoPagina(ByVal documento As String, ByVal pagina As String) As String
        Return Paginas(documento).First(Function(p) Atributo(p, "numero") = pagina).Value
    End Function

    Public Sub MostrarInfoServidor(ByVal mensaje As String)
        If mensaje <> "" Then MsgBox(mensaje, MsgBoxStyle.Information)
    End Sub

    Public Sub MostrarErrorServidor()
        MsgBox(RespMensajeError, MsgBoxStyle.Exclamation)
    End Sub

    Public Sub DownloadFileBinary(ByVal destino As String, ByVal direccion As String)
        Using mCliente As New WebClient()
            mCliente.DownloadFile(direccion, destino)
        End Using
    End Sub

End Module
