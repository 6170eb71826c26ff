Imports FieldSoftware.PrinterCE_NetCF.PrinterCE_Base

Public Class CPuertos

    Private mPuerto As PORT
    Private mDescripcion As String

    <CLSCompliant(False)> _
    Public Sub New(ByVal puerto As PORT, ByVal descrip As String)
        mPuerto = puerto
        mDescripcion = descrip
    End Sub

    Public Overrides Function ToString() As String
        Return mDescripcion
    End Function

    <CLSCompliant(False)> _
    Public ReadOnly Property Puerto() As PORT
        Get
            Return mPuerto
        End Get
    End Property

    Public ReadOnly Property Descripcion() As String
        Get
            Return mDescripcion
        End Get
    End Property

End Class
