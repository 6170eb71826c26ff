Imports System.IO

Public Class frmAcercaDe

    Private Sub frmAcercaDe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "versión " + GetAppVersion()
        Button1.Focus()
    End Sub

    Private Sub LinkLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel1.Click
        shell_execute("http://www.empresa.example")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'antes de cualquier comporbacion, validar que existen los parametros basicos de configuracion
        If ConfigGetAtributo("cliente") = "" Or ConfigGetAtributo("telefono") = "" Or ConfigGetAtributo("servidor") = "" Then
            frmOpcionesAvanzadas.ShowDialog()
        Else
            ComprobarActualitzaciones()
        End If
    End Sub

    Private Sub ComprobarActualitzaciones()
        Dim RespuestaMovil As String

        RespuestaMovil = RequestServer("infoactu", "arq=" + GetInstructionSet + "&plat=" + GetPlatformType + "&ver=" + GetAppVersion)

        If PrepararPropiedadesRespuesta(RespuestaMovil) = True Then
            'si la respuesta es ok, comparamos las versiones
            Select Case RespEstado
                Case "OK"
                    ' The box returned a Yes, so take some sort of action here
                    If MsgBox("Versión instalada: " & GetAppVersion() & ". Nueva versión: " & RespNuevaVersion & ". ¿Desea descargar e instalar ahora la nueva versión?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'Es una nueva versión, ha de actualizarse
                        Dim oldCursor As Cursor = Cursor.Current
                        Cursor.Current = Cursors.WaitCursor

                        'descargar el fichero y ejecutarlo
                        Try
                            Dim ficheroActualizacion As String = GetCurrentDirectory() & RespFicheroActualizacion

                            DownloadFileBinary(ficheroActualizacion, ConfigGetAtributo("servidor") + RespFicheroActualizacion)

                            If File.Exists(ficheroActualizacion) Then
                                shell_execute(ficheroActualizacion)
                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        Cursor.Current = oldCursor
                    End If
                Case "ERROR"
                    MsgBox("La versión instalada es la más actual.")
            End Select
        End If
    End Sub

End Class
