<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of the main window, driven through its controls as a user drives them, and the rules
''' that the CUIL rests on.
''' </summary>
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test drives its own main window. Parallel
    ''' runs are disabled because every test shares Application.OpenForms and the clipboard.
    ''' </summary>
    Private ReadOnly Ventana As New CUIL.Main()

    Public Sub New()
        ' Showing the window puts it in Application.OpenForms and lets modal boxes opened from its
        ' handlers run.
        Ventana.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first because disposing one removes it from OpenForms.
        ' Disposing the About, Help and report windows here lets the next test's Single() lookups
        ' find exactly one.
        For Each abierta As Form In Application.OpenForms.Cast(Of Form)().ToList()
            abierta.Dispose()
        Next
    End Sub

    Private Sub Calcular(ByVal dni As String, ByVal sexo As String)
        ' The DNI is set first and the sex is selected after it, in the order a user fills them
        ' in.
        Ventana.Tbx_Dni.Text = dni
        Ventana.lbx_SEXO.SelectedItem = sexo
    End Sub

    ' Runs an action that may open modal boxes and answers each one from a timer on this thread, so
    ' that no run hangs: an InputBox gets the reply typed in, a MsgBox is accepted. Returns the
    ' messages of the MsgBoxes shown.
    Private Shared Function Respondiendo(ByVal respuesta As String, ByVal accion As Action) As List(Of String)
        Dim mensajes As New List(Of String)
        Using reloj As New Timer With {.Interval = 50}
            AddHandler reloj.Tick,
                Sub()
                    ' Ticks run on this thread inside the modal box's own message loop. Exit For
                    ' answers one box per tick, so boxes that stack are answered on later ticks.
                    For Each caja As Form In Application.OpenForms
                        If caja.Modal Then
                            ' Mono's MessageBox keeps its text in this field.
                            Dim texto = caja.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            ' Only the MsgBox has the field, so a modal form without it is taken
                            ' as the InputBox, and its one TextBox gets the reply.
                            If texto Is Nothing Then
                                caja.Controls.OfType(Of TextBox)().Single().Text = respuesta
                            Else
                                mensajes.Add(texto.GetValue(caja))
                            End If
                            ' The accept button closes the box, and the code that opened it goes
                            ' on.
                            caja.AcceptButton.PerformClick()
                            Exit For
                        End If
                    Next
                End Sub
            reloj.Start()
            accion()
        End Using
        ' The list is empty when no MsgBox was shown.
        Return mensajes
    End Function

    <Fact>
    Public Sub ComputesTheCuilAndEnablesPrintingUntilTheDniChanges()
        Assert.False(Ventana.Btn_Imprimir.Enabled)
        Calcular("12345678", "Masculino")

        ' Check digit for 20-12345678: the digits 2,0,1,2,3,4,5,6,7,8 take weights
        ' 5,4,3,2,7,6,5,4,3,2 and sum to 148. 148 mod 11 = 5, and 11 - 5 = 6.
        Assert.Equal("20123456786", Ventana.Tbx_Cuil.Text)
        Assert.Equal("20-12345678-6", Ventana.Tbx_Cuil2.Text)
        Assert.True(Ventana.Btn_Imprimir.Enabled)

        Ventana.Tbx_Dni.Text = "12345679"
        Assert.False(Ventana.Btn_Imprimir.Enabled)
    End Sub

    <Theory>
    <InlineData("12345678", "Femenino", "27-12345678-0")>
    <InlineData("12345693", "Masculino", "23-12345693-9")>
    <InlineData("12345687", "Femenino", "23-12345687-4")>
    <InlineData("1234567", "Masculino", "20-01234567-5")>
    Public Sub FollowsThePrefixAndCheckDigitRules(ByVal dni As String, ByVal sexo As String, ByVal cuil As String)
        Calcular(dni, sexo)

        Assert.Equal(cuil, Ventana.Tbx_Cuil2.Text)
        Assert.Equal(cuil.Replace("-", ""), Ventana.Tbx_Cuil.Text)
    End Sub

    <Theory>
    <InlineData("123456", "Ha ingreso un valor que tiene menos de 7 dígitos")>
    <InlineData("", "Ha ingreso un valor incorrecto")>
    Public Sub RejectsAShortOrEmptyDniAndComputesNothing(ByVal dni As String, ByVal mensaje As String)
        Dim mensajes = Respondiendo("", Sub() Calcular(dni, "Masculino"))

        ' The message text is compared exactly as the window writes it.
        Assert.Equal({mensaje}, mensajes)
        Assert.Equal("", Ventana.Tbx_Cuil.Text)
        Assert.False(Ventana.Btn_Imprimir.Enabled)
    End Sub

    <Fact>
    Public Sub CopiesEachFormOfTheCuil()
        Calcular("12345678", "Masculino")

        Ventana.Btn_Copiar1.PerformClick()
        Assert.Equal("20123456786", Clipboard.GetText())
        Ventana.Btn_Copiar2.PerformClick()
        Assert.Equal("20-12345678-6", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblyInfoAndOkClosesIt()
        Ventana.MTS_Acerca.PerformClick()
        Dim acerca = Application.OpenForms.OfType(Of CUIL.FRM_Acerca)().Single()

        Assert.True(acerca.Visible)
        Assert.Equal("About Generador de Cuil / T", acerca.Text)
        Assert.Equal("Generador de Cuil / T", acerca.LabelProductName.Text)
        Assert.Equal("Version 1.0.0.0", acerca.LabelVersion.Text)
        Assert.StartsWith("Versión Libre: Este sistema es de uso gratuito y libre.", acerca.TextBoxDescription.Text)

        acerca.OKButton.PerformClick()
        Assert.False(acerca.Visible)
    End Sub

    <Fact>
    Public Sub HelpOpensWithItsImage()
        Ventana.MTS_Ayuda.PerformClick()
        Dim ayuda = Application.OpenForms.OfType(Of CUIL.Frm_Ayuda)().Single()

        Assert.True(ayuda.Visible)
        Assert.NotNull(ayuda.PictureBox1.Image)
    End Sub

    ' A 7-digit DNI leaves the mask's last place unfilled, and the certificate shows none of it.
    <Theory>
    <InlineData("12345678", "DU 12345678", "20-12345678-6")>
    <InlineData("1234567", "DU 1234567", "20-01234567-5")>
    Public Sub PrintsTheCertificateWithTheNameInCapitals(ByVal dni As String, ByVal documento As String, ByVal cuil As String)
        Calcular(dni, "Masculino")

        ' The InputBox is answered in mixed case, and the report must show the name in upper case.
        Dim mensajes = Respondiendo("Perez Juan", Sub() Ventana.Btn_Imprimir.PerformClick())

        Assert.Empty(mensajes)
        Dim reporte = Application.OpenForms.OfType(Of CUIL.Frm_Reporte)().Single()
        ' The viewer lists the report's parameters in the order DNI, CUIL, name.
        Assert.Equal("DNI: " & documento & Environment.NewLine &
                     "CUIL: " & cuil & Environment.NewLine &
                     "Apellido y Nombre: PEREZ JUAN" & Environment.NewLine, reporte.CRV_Reporte.Text)
    End Sub

    <Fact>
    Public Sub PrintingWithNoNameShowsItsErrorAndNoReport()
        Calcular("12345678", "Masculino")

        Dim mensajes = Respondiendo("", Sub() Ventana.Btn_Imprimir.PerformClick())

        Assert.Equal({"No ha ingresado ningún dato"}, mensajes)
        Assert.Empty(Application.OpenForms.OfType(Of CUIL.Frm_Reporte)())
    End Sub

    <Fact>
    Public Sub TheLinkOpensTheSiteWithTheDesktopsOpener()
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(carpeta)
        Dim abierto = IO.Path.Combine(carpeta, "abierto")
        Dim opener = IO.Path.Combine(carpeta, "xdg-open")
        ' The fake opener writes its arguments and its resolved working directory to a temporary
        ' file, then renames it. The test therefore never reads a half-written result.
        IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$@"" ""$(pwd -P)"" > """ & abierto & ".tmp"" && mv """ & abierto & ".tmp"" """ & abierto & """" & vbLf)
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first in PATH makes the link's launch find this opener before the
        ' system's.
        Environment.SetEnvironmentVariable("PATH", carpeta & IO.Path.PathSeparator & path)
        Try
            ' OnLinkClicked is protected, so reflection calls it to raise LinkClicked as a real
            ' click would.
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(Ventana.Link, {New LinkLabelLinkClickedEventArgs(Ventana.Link.Links(0))})

            Dim espera = Stopwatch.StartNew()
            ' The opener runs as a separate process, so the result is polled for up to ten
            ' seconds.
            While Not IO.File.Exists(abierto) AndAlso espera.Elapsed.TotalSeconds < 10
                Threading.Thread.Sleep(50)
            End While
            Assert.Equal("http://www.sitio.example " & Environment.CurrentDirectory & vbLf, IO.File.ReadAllText(abierto))
        Finally
            ' PATH is restored and the folder deleted even when the assertion fails.
            Environment.SetEnvironmentVariable("PATH", path)
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

End Class
