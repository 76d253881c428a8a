''' <summary>
''' Fills an about dialog with the running assembly's metadata when it loads, and closes the dialog
''' when OK is clicked.
''' </summary>
Public NotInheritable Class FRM_Acerca

    Private Sub FRM_Acerca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Establece el título del formulario.
        Dim ApplicationTitle As String
        ' When the title attribute is empty, the assembly name is used instead, and any text after
        ' its last dot is dropped, so an assembly named Tools.Core is shown as Tools.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", ApplicationTitle)
        ' Inicializa todo el texto mostrado en el cuadro de diálogo acerca de.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
