<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Reporte
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CRV_Reporte = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.SuspendLayout()
        '
        'CRV_Reporte
        '
        Me.CRV_Reporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRV_Reporte.Location = New System.Drawing.Point(0, 0)
        Me.CRV_Reporte.Name = "CRV_Reporte"
        Me.CRV_Reporte.Size = New System.Drawing.Size(484, 162)
        Me.CRV_Reporte.TabIndex = 0
        '
        'Frm_Reporte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 162)
        Me.Controls.Add(Me.CRV_Reporte)
        Me.Name = "Frm_Reporte"
        Me.Text = "Certificado de CUIL"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CRV_Reporte As CrystalDecisions.Windows.Forms.CrystalReportViewer

End Class
