' Stand-in for the masked text box of the MaskedBox library, built on Windows Forms' MaskedTextBox.
' Its Text holds the mask's literals and a "_" in each unfilled place, and the mask's "." stays a
' dot whatever the culture.
Public Class MaskedBox
    Inherits System.Windows.Forms.MaskedTextBox

    Public Sub New()
        Culture = System.Globalization.CultureInfo.InvariantCulture
    End Sub

    ' Mono's MaskedTextBox resets the text format with each new mask, so it is set after the mask.
    Public Shadows Property Mask() As String
        Get
            Return MyBase.Mask
        End Get
        Set(ByVal value As String)
            MyBase.Mask = value
            TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        End Set
    End Property

End Class
