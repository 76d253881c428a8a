' Derives an Argentine CUIL from the DNI typed in and the sex chosen in the list box, and shows it
' both plain and with dashes. Choosing a sex runs the calculation. Only a successful calculation
' enables the print button, and any edit to the DNI disables it again, so a report can only be
' built from a CUIL computed after the last DNI change. Printing asks for a name and passes the
' DNI, the dashed CUIL and the name to a Crystal report shown in Frm_Reporte. Other handlers copy
' either CUIL form to the clipboard or open the about form, the help form and a web page.
Imports System.Runtime.InteropServices
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class Main

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As IntPtr
    Private Const SW_NORMAL As Integer = 1

    ''' <summary>
    ''' Recomputes on every sex change. Slots 1 and 2 of Operaciones hold the prefix, slots 3 to 10
    ''' the eight DNI digits and slot 11 the check digit. Index 0 of both arrays is unused.
    ''' </summary>
    Private Sub lbx_SEXO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbx_SEXO.SelectedIndexChanged
        Dim i As Integer
        Dim J As Integer
        Dim Resultado As String
        Dim NroTotal As Integer
        Dim Operaciones(11) As Integer
        Dim totalall As Integer
        Dim Valor_dni As String
        Dim factores(11) As Integer
        'Para las operaciones de cálculo que se requieren (Me servirá con el Resto)
        totalall = 0
        J = 0
        Resultado = ""
        factores(1) = 5
        factores(2) = 4
        factores(3) = 3
        factores(4) = 2
        factores(5) = 7
        factores(6) = 6
        factores(7) = 5
        factores(8) = 4
        factores(9) = 3
        factores(10) = 2
        ' Dots and underscores are stripped, so a masked entry such as 12.345.678 becomes 12345678
        ' before it is validated.
        Valor_dni = Replace(Tbx_Dni.Text, ".", "")
        Valor_dni = Replace(Valor_dni, "_", "")

        If IsNumeric(Valor_dni) Then
            NroTotal = Len(Valor_dni)
            If NroTotal > 8 Then
                MsgBox("Ha ingreso un valor que tiene más de 8 dígitos", MsgBoxStyle.Critical, "Back Office-ERROR")
            ElseIf NroTotal < 7 Then
                MsgBox("Ha ingreso un valor que tiene menos de 7 dígitos", MsgBoxStyle.Critical, "Back Office-ERROR")
            Else

                ' A seven-digit number gets a leading zero so that the digits always fill slots 3
                ' to 10.
                If NroTotal = 7 Then
                    Valor_dni = "0" & Valor_dni
                    NroTotal = 8
                End If
                For i = 1 To NroTotal
                    Operaciones(i + 2) = CInt(Mid(Valor_dni, i, 1))
                Next

                ' If neither item is selected, the prefix stays 0 and 0 from array initialisation.
                If lbx_SEXO.SelectedItem = "Masculino" Then
                    Operaciones(1) = 2 : Operaciones(2) = 0
                ElseIf lbx_SEXO.SelectedItem = "Femenino" Then
                    Operaciones(1) = 2 : Operaciones(2) = 7
                End If

                For i = 1 To 10
                    totalall += Operaciones(i) * factores(i)
                Next

                ' totalall Mod 11 is 0 to 10, so J is 1 to 11. Example: male 12345678 gives a
                ' weighted sum of 148, 148 Mod 11 = 5, J = 6, and the CUIL is 20-12345678-6.
                J = 11 - totalall Mod 11
                'Las reglas del CUIL se hacen aca
                If J = 10 Then
                    If lbx_SEXO.SelectedItem = "Masculino" Then
                        Operaciones(11) = 9

                    ElseIf lbx_SEXO.SelectedItem = "Femenino" Then
                        Operaciones(11) = 4

                    End If
                    Operaciones(1) = 2 : Operaciones(2) = 3
                ElseIf J = 11 Then
                    Operaciones(11) = 0
                Else
                    Operaciones(11) = J
                End If

                For i = 1 To 11
                    Resultado = Resultado & Operaciones(i)
                Next
                Tbx_Cuil.Text = Resultado
                ' Splits the 11 characters into 2 prefix digits, 8 DNI digits and 1 check digit.
                Tbx_Cuil2.Text = Microsoft.VisualBasic.Strings.Left(Resultado, 2) & "-" & Mid(Resultado, 3, 8) & "-" & Microsoft.VisualBasic.Strings.Right(Resultado, 1)
                Btn_Imprimir.Enabled = True

            End If
        Else
            MsgBox("Ha ingreso un valor incorrecto", MsgBoxStyle.Critical, "Back Office-ERROR")

        End If


    End Sub

    Private Sub Btn_Copiar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Copiar2.Click
        ' SelectAll comes first because Copy only copies the current selection.
        Tbx_Cuil2.SelectAll()
        Tbx_Cuil2.Copy()
    End Sub

    Private Sub Btn_Copiar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Copiar1.Click
        Tbx_Cuil.SelectAll()
        Tbx_Cuil.Copy()

    End Sub

    Private Sub Link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link.LinkClicked
        ' The shell opens the address with its default handler, and the return value is not
        ' checked.
        ShellExecute(IntPtr.Zero, "Open", "http://www.sitio.example", "", "", SW_NORMAL)
    End Sub

    Private Sub MTS_Acerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTS_Acerca.Click
        FRM_Acerca.Show()
    End Sub

    Private Sub MTS_Ayuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MTS_Ayuda.Click
        Frm_Ayuda.Show()

    End Sub

    Private Sub Btn_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Imprimir.Click
        Dim ApellidoNombre As String

        ApellidoNombre = InputBox("Ingrese el Apellido y Nombre Completo", "Complete los datos:")

        ' InputBox also returns an empty string when Cancel is pressed, so cancelling lands here
        ' too.
        If ApellidoNombre = "" Then
            MsgBox("No ha ingresado ningún dato", MsgBoxStyle.Critical, "Error en Datos")
        Else
            Dim Reporte As New Frm_Reporte()

            Dim Informe As New Impresion()
            ' With As New, each of the three variables gets its own instance.
            Dim cuil, dni, Apellido_nombre As New ParameterDiscreteValue 'Se utiliza para mandar tres parametros al crystal reporte

            cuil.Value = Tbx_Cuil2.Text
            dni.Value = "DU " & Tbx_Dni.Text.Replace(".", "").Replace("_", "")
            Apellido_nombre.Value = ApellidoNombre.ToUpper


            ' Parameters are set by position: 0 is the DNI, 1 is the dashed CUIL and 2 is the
            ' upper-cased name. Reordering the report's parameters changes where each value lands.
            Informe.SetParameterValue(0, dni)
            Informe.SetParameterValue(1, cuil)
            Informe.SetParameterValue(2, Apellido_nombre)



            Reporte.CRV_Reporte.ReportSource = Informe
            Reporte.Show()
        End If

    End Sub

    Private Sub Tbx_Dni_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tbx_Dni.TextChanged
        ' Any DNI edit blocks printing until a sex selection recomputes the CUIL.
        Btn_Imprimir.Enabled = False
    End Sub
End Class
