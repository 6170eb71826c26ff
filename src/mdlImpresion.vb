Imports FieldSoftware.PrinterCE_NetCF.PrinterCE_Base

Public Module mdlImpresion

    ''' <summary>
    ''' True when the last IniciarVista was cancelled or failed.
    ''' </summary>
    Public CancelPrint As Boolean

    ''' <summary>
    ''' Prints a page of the listing on the printer, port and speed stored in the configuration.
    ''' </summary>
    Public Sub IniciarVista(ByVal contenido As String, ByVal listado As String)
        CancelPrint = False
        Try
            Dim mImpresora As New FieldSoftware.PrinterCE_NetCF.PrinterCE_Base( _
                [Enum].Parse(GetType(PRINTER), ConfigGetAtributo("impresora")), _
                [Enum].Parse(GetType(PORT), ConfigGetAtributo("puerto")), _
                [Enum].Parse(GetType(PORT_SPEED), ConfigGetAtributo("velocidad")))
            mImpresora.PrintPage(contenido)
            mImpresora.EndDoc()
        Catch ex As Exception
            CancelPrint = True
            MsgBox("No se ha podido imprimir " & listado & ": " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Module
