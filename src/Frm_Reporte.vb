''' <summary>
''' Window whose CRV_Reporte viewer shows the printed certificate's parameters, one per line.
''' </summary>
Public Class Frm_Reporte

End Class
