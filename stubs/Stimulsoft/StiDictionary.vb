' Stand-in for Stimulsoft Reports' report dictionary (see StiReport.vb). The stand-in lists the
' registered data as it is, so there is nothing to synchronize or import.

Namespace Report.Dictionary

    Public Class StiDictionary

        Public Sub Synchronize()
        End Sub

        Public Sub ImportXMLSchema(ByVal data As DataSet)
        End Sub

    End Class

End Namespace
