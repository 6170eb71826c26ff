Imports FieldSoftware.PrinterCE_NetCF.PrinterCE_Base

Public Class CImpresoras

    Private mIden As PRINTER
    Private mDescripcion As String

    <CLSCompliant(False)> _
    Public Sub New(ByVal Iden As PRINTER, ByVal Descripcion As String)
        mIden = Iden
        mDescripcion = Descripcion
    End Sub

    Public Overrides Function ToString() As String
        Return mDescripcion
    End Function

    <CLSCompliant(False)> _
    Public ReadOnly Property Identificador() As PRINTER
        Get
            Return mIden
        End Get
    End Property

    Public ReadOnly Property Descripcion() As String
        Get
            Return mDescripcion
        End Get
    End Property
End Class
