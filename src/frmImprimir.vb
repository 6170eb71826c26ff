''' <summary>
''' Prints the pages of the most recently listed document fetched from a server, and keeps a stored
''' copy count in step with a numeric field. The print button asks ObtenerPaginasUltimoListado for a
''' map of document to pages. It then requests each page with "imprimir" and passes the page content
''' to IniciarVista once per copy. The copy count comes from the "copias" attribute, which
''' NumericUpDown1 rewrites on every change. Load records whether configuration exists, and the
''' first Activated event uses that flag to prompt for setup once.
''' </summary>
Public Class frmImprimir

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmOpcionesAvanzadas.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim CopyCount = 0
        Dim iCopy = 0
        Dim mMensajeServidor As String
        Dim mPages As Dictionary(Of String, List(Of String))
        Dim mContenidoPag As String
        ' Nothing or an empty map here means there is nothing to print, which leads to the message
        ' in the Else branch.
        mPages = ObtenerPaginasUltimoListado()
        Dim mListadoPaginas As KeyValuePair(Of String, List(Of String))
        If mPages IsNot Nothing AndAlso mPages.Count > 0 Then
            For Each mListadoPaginas In mPages
                If mListadoPaginas.Value IsNot Nothing Then
                    For Each mPagina In mListadoPaginas.Value
                        Dim mResponse As String
                        ' Each page is fetched in its own request, with the document key and page
                        ' in the query text, for example listado=A&pag=3.
                        mResponse = RequestServer("imprimir", String.Format("listado={0}&pag={1}", mListadoPaginas.Key, mPagina))
                        ' A response that fails to prepare, or any state other than OK and ERROR,
                        ' skips the page without a message.
                        If PrepararPropiedadesRespuesta(mResponse) Then
                            Select Case RespEstado
                                Case "OK"
                                    Try
                                        ' CInt throws on empty or non-numeric text, so one copy is
                                        ' printed.
                                        CopyCount = CInt(ConfigGetAtributo("copias"))
                                    Catch
                                        CopyCount = 1
                                    End Try
                                    mMensajeServidor = RespMensajeInfo
                                    mContenidoPag = RespContenidoPagina(mListadoPaginas.Key, mPagina)
                                    ' A stored count of 0 or less makes this loop run zero times,
                                    ' so the page is not shown. A count of 3 calls IniciarVista
                                    ' three times with the same content.
                                    For iCopy = 1 To CopyCount
                                        IniciarVista(mContenidoPag, mListadoPaginas.Key)
                                        ' Exit Sub leaves the whole handler, so remaining copies,
                                        ' remaining pages and this page's server message are all
                                        ' skipped.
                                        If CancelPrint Then Exit Sub
                                    Next iCopy
                                    MostrarInfoServidor(mMensajeServidor)
                                Case "ERROR"
                                    MostrarErrorServidor()
                            End Select
                        End If
                    Next
                End If
            Next

        Else
            MsgBox("No ha seleccionado ningún documento o página para imprimir", MsgBoxStyle.Information)
        End If
    End Sub

    Private Function ObtenerPaginasUltimoListado() As Dictionary(Of String, List(Of String))
        ' Or evaluates all three lookups. If any of them is empty the options dialog opens
        ' modally, and the listing request below still runs afterwards.
        If (ConfigGetAtributo("cliente") = "") Or (ConfigGetAtributo("telefono") = "") Or (ConfigGetAtributo("servidor") = "") Then
            frmOpcionesAvanzadas.ShowDialog()
            If Debugger.IsAttached Then Debugger.Break()
        End If
        Dim mResponse As String
        mResponse = RequestServer("listarultimo", "")
        If PrepararPropiedadesRespuesta(mResponse) Then
            Select Case RespEstado
                Case "OK"
                    Dim mDocumentos As String() = RespDocumentos
                    ' UBound of at least 0 means there is at least one document. Only the first
                    ' document is used, so the returned map never holds more than one key.
                    If mDocumentos IsNot Nothing AndAlso UBound(mDocumentos) >= 0 Then
                        Dim mListadoAux As List(Of String)
                        mListadoAux = New List(Of String)
                        For Each mPagina In RespPaginasDocumento(mDocumentos(0))
                            mListadoAux.Add(mPagina)
                        Next
                        ' A document with no pages yields Nothing rather than an empty entry, and
                        ' the caller reports that as nothing selected.
                        If mListadoAux.Count > 0 Then
                            Dim mPages As New Dictionary(Of String, List(Of String))
                            mPages.Add(mDocumentos(0), mListadoAux)
                            Return mPages
                        End If
                    End If
                Case "ERROR"
                    MostrarErrorServidor()
            End Select
        End If
        ' Reached on ERROR, an unrecognised state, a failed preparation, no documents or no pages.
        Return Nothing
    End Function


    ''' <summary>
    ''' True means configuration was found. New sets it True so Activated stays quiet until Load
    ''' replaces it with the result of CrearFicheroConfiguracion.
    ''' </summary>
    Private mAplicacioConfigurada As Boolean
    Public Sub New()
        mAplicacioConfigurada = True
        InitializeComponent()
    End Sub

    Private Sub frmImprimir_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        If Not mAplicacioConfigurada Then
            ' Set before prompting, so later activations, including the one after the dialog
            ' closes, do not prompt again.
            mAplicacioConfigurada = True
            MsgBox("Debe configurar las opciones de la aplicación para su correcto funcionamiento.", MsgBoxStyle.Information)
            frmOpcionesAvanzadas.ShowDialog()
        End If
    End Sub

    Private Sub frmImprimir_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mAplicacioConfigurada = CrearFicheroConfiguracion()

        Try
            ' Val yields 0 for empty or non-numeric text, and the check below turns that into 1. A
            ' value outside the control's range makes the assignment throw, which the Catch turns
            ' into 1. Each assignment also fires ValueChanged, which writes the value back.
            NumericUpDown1.Value = Val(ConfigGetAtributo("copias"))
        Catch
            NumericUpDown1.Value = 1
        End Try
        If NumericUpDown1.Value = 0 Then NumericUpDown1.Value = 1
    End Sub


    Private Sub MenuConfiguracion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuConfiguracion.Click
        frmOpcionesAvanzadas.ShowDialog()
    End Sub

    Private Sub MenuSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuSalir.Click
        If MessageBox.Show("¿Esta seguro que desea cerrar ahora el módulo de impresión?", "Cerrar", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub MenuMostrarAyuda_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuMostrarAyuda.Click
        shell_execute("file://" & GetCurrentDirectory() & "Ayuda.html")
    End Sub

    Private Sub MenuAcercaDe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuAcercaDe.Click
        frmAcercaDe.ShowDialog()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Stored as text on every change; Button2_Click reads it back with CInt when printing.
        ConfigSetAtributo("copias") = CType(NumericUpDown1.Value, String)
    End Sub
End Class
