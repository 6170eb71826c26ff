' Stand-in for the company's server, which can't be had here: an HTTP server on 127.0.0.1 that
' computes PrintSmart's answers from a data folder. Use: mono Servidor.exe <port> <folder>
'   <folder>/<cliente>/...  the client's documents; the newest is the last listing, its pages are split
'                           at form-feed characters
'   <folder>/...            update files, whose names carry their version (PrintSmart_1.1.0.0.exe)
Module Servidor

    Private mCarpeta As String

    Sub Main(ByVal args As String())
        mCarpeta = Path.GetFullPath(args(1))
        Dim mOyente As New HttpListener()
        mOyente.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        mOyente.Start()
        Console.WriteLine("Servidor de pruebas en http://127.0.0.1:" & args(0) & "/ con " & mCarpeta)
        Do
            Dim mContexto As HttpListenerContext = mOyente.GetContext()
            Try
                Dim mDatos As Byte() = Responder(mContexto.Request.Url.AbsolutePath.Trim("/"c), mContexto.Request.QueryString)
                mContexto.Response.OutputStream.Write(mDatos, 0, mDatos.Length)
            Catch ex As Exception
                mContexto.Response.StatusCode = 404
            End Try
            mContexto.Response.Close()
        Loop
    End Sub

    Private Function Responder(ByVal accion As String, ByVal q As Specialized.NameValueCollection) As Byte()
        Dim mRespuesta As XElement
        Dim mDocumentos As New DirectoryInfo(Path.Combine(mCarpeta, q("cliente") & ""))
        Select Case accion
            Case "listarultimo"
                Dim mUltimo As FileInfo = If(mDocumentos.Exists, mDocumentos.GetFiles().OrderByDescending(Function(f) f.LastWriteTimeUtc).FirstOrDefault(), Nothing)
                If mUltimo Is Nothing Then
                    mRespuesta = Respuesta("ERROR", "El cliente " & q("cliente") & " no tiene ningún listado.")
                Else
                    mRespuesta = Respuesta("OK", "")
                    mRespuesta.Add(New XElement("documento", New XAttribute("nombre", mUltimo.Name),
                        Paginas(mUltimo.FullName).Select(Function(p, i) New XElement("pagina", New XAttribute("numero", i + 1)))))
                End If
            Case "imprimir"
                Dim mFichero As String = Path.Combine(mDocumentos.FullName, q("listado"))
                Dim mPaginas As String() = If(File.Exists(mFichero), Paginas(mFichero), {})
                Dim mPagina As Integer
                If Not Integer.TryParse(q("pag"), mPagina) OrElse mPagina < 1 OrElse mPagina > mPaginas.Length Then
                    mRespuesta = Respuesta("ERROR", "No existe la página " & q("pag") & " de " & q("listado") & ".")
                Else
                    mRespuesta = Respuesta("OK", "Impresa la página " & mPagina & " de " & q("listado") & ".")
                    mRespuesta.Add(New XElement("documento", New XAttribute("nombre", q("listado")),
                        New XElement("pagina", New XAttribute("numero", mPagina), mPaginas(mPagina - 1))))
                End If
            Case "infoactu"
                Dim mInstalada As New Version(q("ver"))
                Dim mNueva = (From f In Directory.GetFiles(mCarpeta)
                              Let v = Regex.Match(Path.GetFileName(f), "\d+(\.\d+)+")
                              Where v.Success AndAlso New Version(v.Value) > mInstalada
                              Order By New Version(v.Value) Descending
                              Select v.Value, Fichero = Path.GetFileName(f)).FirstOrDefault()
                If mNueva Is Nothing Then
                    mRespuesta = Respuesta("ERROR", "No hay ninguna versión más nueva que la " & q("ver") & ".")
                Else
                    mRespuesta = Respuesta("OK", "")
                    mRespuesta.SetAttributeValue("version", mNueva.Value)
                    mRespuesta.SetAttributeValue("fichero", mNueva.Fichero)
                End If
            Case Else
                ' The update download: the file's bytes.
                Return File.ReadAllBytes(Path.Combine(mCarpeta, accion))
        End Select
        Return Text.Encoding.UTF8.GetBytes(mRespuesta.ToString())
    End Function

    Private Function Respuesta(ByVal estado As String, ByVal mensaje As String) As XElement
        Return New XElement("respuesta", New XAttribute("estado", estado),
            New XAttribute(If(estado = "OK", "mensaje", "error"), mensaje))
    End Function

    Private Function Paginas(ByVal fichero As String) As String()
        Return File.ReadAllText(fichero).TrimEnd(ControlChars.FormFeed).Split(ControlChars.FormFeed)
    End Function

End Module
