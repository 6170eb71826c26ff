''' <summary>
''' The configuration file: one XML element whose attributes are the settings.
''' </summary>
Public Module mdlConfiguracion

    Private Function FicheroConfiguracion() As String
        Return GetCurrentDirectory() & "Configuracion.xml"
    End Function

    ''' <summary>
    ''' Creates the configuration file when it is missing. Returns False when it had to be created.
    ''' </summary>
    Public Function CrearFicheroConfiguracion() As Boolean
        If File.Exists(FicheroConfiguracion()) Then Return True
        File.WriteAllText(FicheroConfiguracion(), "<configuracion />")
        Return False
    End Function

    Public Function ConfigGetAtributo(ByVal nombre As String) As String
        Return Atributo(XElement.Load(FicheroConfiguracion()), nombre)
    End Function

    ''' <summary>
    ''' An attribute's value, "" where it is not set.
    ''' </summary>
    Friend Function Atributo(ByVal elemento As XElement, ByVal nombre As String) As String
        Return If(elemento.Attribute(nombre)?.Value, "")
    End Function

    Public WriteOnly Property ConfigSetAtributo(ByVal nombre As String) As String
        Set(ByVal value As String)
            Dim mConfiguracion As XElement = XElement.Load(FicheroConfiguracion())
            mConfiguracion.SetAttributeValue(nombre, value)
            mConfiguracion.Save(FicheroConfiguracion())
        End Set
    End Property

End Module
