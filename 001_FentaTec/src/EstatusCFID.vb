''' <summary>
''' The e-invoice states kept in t_ventasDetalle.FacturadaCFID and shared with the stamping console
''' (Timbrado\TimbradoCFDI.exe): the console cancels the invoices at CANCELADAS.
''' </summary>
Public Enum EstatusCFID
    CANCELADAS = 4
End Enum
