''' <summary>
''' Progress window of the profits report (SETreportVENTASGANANCIAS).
''' </summary>
Public Class LoadGanancias

End Class
