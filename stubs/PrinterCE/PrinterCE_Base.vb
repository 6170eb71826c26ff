' Stand-in for PrinterCE for the .NET Compact Framework (FieldSoftware), a commercial printing library
' for Windows CE that no package registry serves; it holds only what PrintSmart uses. The printer is a
' device: what it would receive, the text of each page followed by a form feed, is written in order to
' the file <port>.txt in the folder that the environment variable PRINTERCE_DIR names (the temporary
' folder when it is unset).
Namespace FieldSoftware.PrinterCE_NetCF

    Public Class PrinterCE_Base

        Public Enum PRINTER
            Generica
            Termica58mm
            Termica80mm
        End Enum

        Public Enum PORT
            COM1
            COM2
            IrDA
            Bluetooth
        End Enum

        Public Enum PORT_SPEED
            S9600 = 9600
            S19200 = 19200
            S57600 = 57600
            S115200 = 115200
        End Enum

        Private mPuerto As StreamWriter

        ' Opens the port; throws where it can't be opened, as a failed port does.
        Public Sub New(ByVal impresora As PRINTER, ByVal puerto As PORT, ByVal velocidad As PORT_SPEED)
            Dim carpeta As String = Environment.GetEnvironmentVariable("PRINTERCE_DIR")
            If String.IsNullOrEmpty(carpeta) Then carpeta = Path.GetTempPath()
            mPuerto = New StreamWriter(Path.Combine(carpeta, puerto.ToString() & ".txt"), True)
        End Sub

        Public Sub PrintPage(ByVal texto As String)
            mPuerto.Write(texto & ControlChars.FormFeed)
        End Sub

        Public Sub EndDoc()
            mPuerto.Close()
        End Sub

    End Class

End Namespace
