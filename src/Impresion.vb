''' <summary>
''' El informe tipado del certificado: sus parámetros en el orden en que Main los carga.
''' </summary>
Public Class Impresion
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New("DNI", "CUIL", "Apellido y Nombre")
    End Sub

End Class
