' Stand-in for the Crystal Reports runtime, a report renderer that is not rebuilt here: only the
' members that the program calls. A typed report names its parameters in the report's order and
' holds the values set; the viewer shows each parameter's name and value, in that order.
Namespace [Shared]

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

End Namespace

Namespace CrystalReports.Engine

    Public Class ReportClass
        Friend ReadOnly Names() As String
        Friend ReadOnly Values() As Object

        Protected Sub New(ByVal ParamArray parameterNames() As String)
            Names = parameterNames
            Values = New Object(parameterNames.Length - 1) {}
        End Sub

        ' An index that the report lacks fails.
        Public Sub SetParameterValue(ByVal index As Integer, ByVal value As Object)
            If TypeOf value Is [Shared].ParameterDiscreteValue Then value = value.Value
            Values(index) = value
        End Sub
    End Class

End Namespace

Namespace Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.Label
        Private source As CrystalReports.Engine.ReportClass

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim shown As String = ""
                For i As Integer = 0 To source.Names.Length - 1
                    shown &= source.Names(i) & ": " & source.Values(i) & System.Environment.NewLine
                Next
                Text = shown
            End Set
        End Property
    End Class

End Namespace
