''' <summary>
''' The e-invoice states kept in t_ventasDetalle.FacturadaCFID and shared with the stamping console
''' (Timbrado\TimbradoCFDI.exe): the console stamps the invoices at 1 and cancels those at 4.
''' </summary>
Public Enum EstatusCFID
    QUITADA = 0
    POR_TIMBRAR = 1
    TIMBRADAS = 2
    ERROR_TIMBRADO = 3
    CANCELADAS = 4
    CANCELADA_SAT = 5
    ERROR_CANCELACION = 6
End Enum
