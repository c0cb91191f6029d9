' Holds shared application state as public module fields: one SQL Server connection and three OLE
' DB connection objects, each built with New but not opened, plus values for connection settings,
' licensing, the session and permissions. Any code in the project can read or overwrite these
' fields, so a value set in one place is seen everywhere.
Option Explicit On
Module MODvariables
    Public ascendenteor As String
    'ER2-------------
    Public ERR2 As String
    'ER3---------------------------------
    Public ERR3 As String
    ''CONEXIONES-------------------
    Public BDEXP As New System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' The three OLE DB connections are separate objects, so each can keep its own connection
    ''' string and open state.
    ''' </summary>
    Public DBACCKEY As New System.Data.OleDb.OleDbConnection
    Public DBACC1 As New System.Data.OleDb.OleDbConnection
    Public DBACC As New System.Data.OleDb.OleDbConnection
    Public SERIAL As String
    Public SERIALMACHINE As String
    Public SERIALCHAR As String
    Public SERIALNUM As String
    Public CODLIB As String
    Public LASTSERIAL As String
    Public Dempresa As String
    Public Dsoft As String
    Public regkey As String
    Public trial As String
    ''' <summary>
    ''' Until assigned, datekey holds Date.MinValue and TESTKEY holds 0.
    ''' </summary>
    Public datekey As Date
    Public TESTKEY As Integer
    ' numero de version--------------------------
    Public VERSIONSYS As String
    ''PARA GUARDAR CONEXION A BDEXP
    Public conectstring As String
    Public conectstringacc As String
    Public TIPCON As String
    Public wp As String
    Public MAQUINA As String
    ''' <summary>
    ''' As a Double, idticket holds whole numbers exactly only up to 2^53.
    ''' </summary>
    Public idticket As Double
    Public idsucursal As String
    Public namesucursal As String
    Public DBfecha As Date
    Public loginfail As String
    Public bdexpfail As String
    Public idmaquina As String

    Public Usuario As String
    Public UsuarioName As String
    ''----------------------OPCIONES DEL SISTEMA------
    Public ShowEmpresa, ShowVentas, ShowProv, ShowArti, ShowReportes, ShowConfiguracion, ShowAyuda As String
    Public usuariolastmaquina As String

    '-----------Control de Ventas-------
    Public PVDP As String
    Public PVDG As String
    Public PVMAC As String
    Public PVMAM As String
    Public PVMAP As String
    Public PVCC As String
    Public PVApartadosCancelar As String
    Public PVVerListaVentas As String
End Module
