Imports FieldSoftware.PrinterCE_NetCF.PrinterCE_Base

Public Class CVelocidadPuertos

    Private mVelocidad As PORT_SPEED
    Private mDescripcion As String

    <CLSCompliant(False)> _
    Public Sub New(ByVal velocidad As PORT_SPEED, ByVal descrip As String)
        mVelocidad = velocidad
        mDescripcion = descrip
    End Sub

    Public Overrides Function ToString() As String
        Return mDescripcion
    End Function

    <CLSCompliant(False)> _
    Public ReadOnly Property Velocidad() As PORT_SPEED
        Get
            Return mVelocidad
        End Get
    End Property

    Public ReadOnly Property Descripcion() As String
        Get
            Return mDescripcion
        End Get
    End Property
End Class
