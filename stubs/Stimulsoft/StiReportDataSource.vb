' Stand-in for Stimulsoft Reports' StiReportDataSource and StiEngineVersion (see StiReport.vb):
' what MainMenu's designer sets on its two reports, kept as given.

Namespace Report.Design

    Public Class StiReportDataSource

        Public Sub New(ByVal name As String, ByVal item As Object)
            Me.Name = name
            Me.Item = item
        End Sub

        Public Property Name As String
        Public Property Item As Object

    End Class

End Namespace

Namespace Report.Engine

    Public Enum StiEngineVersion
        EngineV2
    End Enum

End Namespace
