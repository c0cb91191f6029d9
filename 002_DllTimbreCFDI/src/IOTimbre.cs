using System;
using System.Collections.Generic;
using System.Linq;
using System.Security.Cryptography.X509Certificates;
using DllTimbreCFDI.Version32;
using System.Xml;
using System.Web.Services.Protocols;
using System.Xml.Serialization;
using System.Globalization;
using System.IO;
using System.Xml.Schema;
using DllTimbreCFDI.SynoNorTimbrado;
using SynoNor.Comun.Metodos.Comun;
using DllTimbreCFDI.Clases;
using Microsoft.Reporting.WebForms;
using System.Security.Permissions;
using System.Data;
using SynoNor.Comun.Utilidades;
using System.Drawing;
using System.Drawing.Imaging;
using ThoughtWorks.QRCode.Codec;


namespace DllTimbreCFDI
{
    /// <summary>
    /// One instance carries one comprobante plus its certificate, last results and log settings,
    /// and each public call changes these fields with no locking. Results of the last stamping
    /// (TfdXml, TfdObjeto, AcuseRecepcion, CadenaOriginalTFD, MensajeError) stay on the instance
    /// until a later call overwrites them.
    /// </summary>
    public class IOTimbre : IIOTimbre
    {
        #region Atributos

        /// <summary>
        /// Variable de tipo privado, el objeto de comprobante.
        /// </summary>
        Comprobante32 comprobante;
        /// <summary>
        /// Variable de tipo privado, el identificador del integrador.
        /// </summary>
        Guid id_Integrador;
        /// <summary>
        /// Variable de tipo privados, Identificador del cliente (puede ser null).
        /// </summary>
        Guid? id_Cliente;
        /// <summary>
        /// Bandera que indica si el XML fue cargado desde un archivo.
        /// </summary>
        bool cargadoDesdeArchivo;
        /// <summary>
        /// Variable que contiene la cadena en base al objeto aplicado.
        /// </summary>
        string _xmlfinal;
        /// <summary>
        /// Variable que contiene la informacion de el dataset.
        /// </summary>
        dsComprobante ds;
        /// <summary>
        /// Variable que contiene la ruta de el archivo .KEY del CSD.
        /// </summary>
        string satRutaArchivoKey;
        /// <summary>
        /// Variable que contiene la ruta de el achivo .CER del CSD.
        /// </summary>
        string satRutaSatArchivoCer;
        /// <summary>
        /// Variable que contiene la contraseña de el CSD.
        /// </summary>
        string satContrasena;
        /// <summary>
        /// Variable que controla si el nombre de el archivo XML va ser establecido mediante la nomenclatura en el parametro de configuración.
        /// </summary>
        bool nomenclaturaAplicarFormato;
        /// <summary>
        /// Variable que almacena el ultimo mensaje de error.
        /// </summary>
        string mensajeError;
        /// <summary>
        /// Variable que contiene la cadena original.
        /// </summary>
        string cadenaOriginal = string.Empty;
        /// <summary>
        /// Variable que contiene la cadena original de el timbre fiscal digital.
        /// </summary>
        string cadenaOriginalTFD = string.Empty;
        /// <summary>
        /// Ruta de el directorio de los archivos rdlc, seran copiados en el directorio CFDI de la aplicacion.
        /// </summary>
        string rutaArchivosRDLC;

        #region Parametros de Configuración.

        /// <summary>
        /// Indica si el XML se generara en modo de prodcción si es falso lo generara en modo de prueba.
        /// </summary>
        bool modoProduccion;
        /// <summary>
        /// Variable que contiene el usuario del Servicio Web de timbrado.
        /// </summary>
        string wsUsuario;
        /// <summary>
        /// Variable que contiene la contraseña del Servicio Web de timbrado.
        /// </summary>
        string wsContraseña;
        /// <summary>
        /// Variable que indica si se genera un reporte PDF.
        /// </summary>
        bool bitGenerarPDF;
        /// <summary>
        /// Indica si el XML se valida antes de enviarlo.
        /// </summary>
        bool bitValidaAntesDeEnviar;
        /// <summary>
        /// Indica si el archivo fuente al ser procesado con exito debe ser eliminado.
        /// </summary>
        bool bitEliminarFuenteProcesoCorrecto;
        /// <summary>
        /// Indica si se genera el archivo log fisico.
        /// </summary>
        bool bitGenerarLogEnArchivo;
        /// <summary>
        /// Indica si se genera el evento.
        /// </summary>
        bool bitGenerarLogEvento;
        /// <summary>
        /// Almacena la ruta de el archivo log fisico.
        /// </summary>
        string rutaArchivoLogFisico = "";
        /// <summary>
        /// Nomenclatura para generar el archivo log de texto.
        /// </summary>
        string nomenclaturaArchivoLogFisico = "Log_yyyy-MM-dd.txt";
        /// <summary>
        /// Variable que contiene el certificado .
        /// </summary>
        X509Certificate2 certificado;
        /// <summary>
        /// Variable que almacena la ruta de la gereacion de el archivo XML.
        /// </summary>
        string rutaGeneracionArchivoXml;
        /// <summary>
        /// Variable que almacena la ruta de la gereacion el PDF.
        /// </summary>
        string rutaGeneracionArchivoPdf;
        /// <summary>
        /// Variable que almacena el nombre de el archivo XML.
        /// </summary>
        string nombreArchivoXML;
        /// <summary>
        /// Variable que almacena la nemenclatura que tendra el nombre de el archivo XML.
        /// </summary>
        string nomenclaturaGeneracionArchivoXml;
        /// <summary>
        /// Variable que almacena la nemenclatura que tendra el nombre de el archivo PDF.
        /// </summary>
        string nomenclaturaGeneracionArchivoPdf;
        /// <summary>
        /// Variable que guarda el codigo de barras de la copia impresa.
        /// </summary>
        byte[] codigoBarrasBidimencional;
        /// <summary>
        /// Nomenclatura de el archivo generado con el stamp.
        /// </summary>
        string nomenclaturaArchivoXMLGenerado = "#_yyyy-MM-dd.xml";
        /// <summary>
        /// Variable que almacena la ruta en donde se almacenara el archivo
        /// </summary>
        List<string> rutasDestino = new List<string>();
        /// <summary>
        /// Variable que almacena el color de el CBB.
        /// </summary>
        Color colorCbb = Color.Black;

        #endregion

        #region Campos de retorno

        /// <summary>
        /// Variable que contiene el TFD en formato de texto.
        /// </summary>
        string tfdXml;
        /// <summary>
        /// Objeto de tipo TimbreFiscalDigital con información del TFD generado.
        /// </summary>
        TimbreFiscalDigital tfdObjeto;
        /// <summary>
        /// Variable donde se almacena el acuse de recepción.
        /// </summary>
        string acuseRecepcion;
        /// <summary>
        /// Variable que guarda la lista de UUID a cancelar.
        /// </summary>
        string[] uuids_a_cancelar;

        #endregion

        #endregion

        #region Constructores

        /// <summary>
        /// Constructor de la clase IOTimbre.
        /// </summary>
        public IOTimbre()
        {
            // The default log folder is the application base directory; comprobante stays null
            // here and is created on first use by VerificaInstanciaComprobante or one of the other
            // VerificaInstancia* helpers.
            this.RutaArchivoLogFisico = AppDomain.CurrentDomain.BaseDirectory;
            // GeneraStreamPDF appends a trailing backslash and "CFDI.rdlc" to this folder, so the
            // report template is expected at <base>\CFDI\CFDI.rdlc unless RutaArchivosRDLC is
            // changed.
            this.RutaArchivosRDLC = AppDomain.CurrentDomain.BaseDirectory + "CFDI";
        }
        /// <summary>
        /// Contructor sobrecargado de la clase IOTimbre.
        /// </summary>
        /// <param name="version">Versión del comprobante.</param>
        public IOTimbre(string version)
        {
            // The comprobante is created first so that the version can be assigned to it; this
            // overload does not set RutaArchivoLogFisico, which keeps its field initializer value
            // of an empty string.
            this.VerificaInstanciaComprobante();

            // Any value other than exactly "3.0" or "3.2" ends up as "3.2": null, "", "3.3" or
            // "3.20" all become "3.2", while "3.0" is kept.
            if (string.IsNullOrEmpty(version))
            {
                version = "3.2";
            }
            else if ("3.0" != version && "3.2" != version)
            {
                version = "3.2";
            }

            // The version chosen here later decides which base XSD ValidaEstructuraXMLAntesEnviar
            // adds and which complemento namespace lists it requests.
            this.comprobante.version = version;

            // Same RDLC folder as the default constructor, so both constructors look for the
            // report template in the same place.
            this.RutaArchivosRDLC = AppDomain.CurrentDomain.BaseDirectory + "CFDI";
        }

        #endregion

        #region Propiedades

        /// <summary>
        /// Indica si se creara el nombre de el archivo XML mediante la nomenclatura estabelcida el parametro nombreArchivoXML;
        /// </summary>
        public bool NomenclaturaAplicarFormato
        {
            // When true, EnviarXML expands yyyy, MM, dd and # in NomenclaturaArchivoXMLGenerado
            // before using it as the output file name; when false the pattern is used literally.
            // It has no effect for comprobantes loaded from a file, which keep their original file
            // name.
            get { return this.nomenclaturaAplicarFormato; }
            set { this.nomenclaturaAplicarFormato = value; }
        }
        /// <summary>
        /// Obtiene el codigo de barras bidimencional.
        /// </summary>
        public byte[] CodigoBarrasBidimencional
        {
            // GenerarDsComprobante fills this with the BMP bytes of the QR image it draws, so it
            // is only meaningful after that method has run.
            get { return codigoBarrasBidimencional; }
            set { this.codigoBarrasBidimencional = value; }
        }

        #region Parámetros requeridos para el timbrado.

        /// <summary>
        /// Indica el id que indica la aplicación que consume el servicio , proporcionado por el PAC.
        /// </summary>
        public Guid Id_Integrador
        {
            // EnviarXML and both Cancelar overloads reject Guid.Empty before contacting the
            // service; the reference overload of EnviarXML does not send this id in production
            // mode.
            get { return id_Integrador; }
            set { id_Integrador = value; }
        }
        /// <summary>
        /// Indica el Id del cliente que timbra , dato opcional se otorga en caso de requerirse informacion de segmentacion por medio de los metodos.
        /// </summary>
        public Guid? Id_Cliente
        {
            // Passed unchanged to the web service calls; null is accepted and forwarded as null.
            get { return id_Cliente; }
            set { id_Cliente = value; }
        }
        /// <summary>
        /// Obtiene o establece el comprobante.
        /// </summary>
        public Comprobante32 Comprobante
        {
            // Assigning a new object replaces every value applied so far, including the
            // BitXsltLocal and RutaArchivoXslt settings that are stored on the comprobante itself
            // rather than on this class.
            get { return comprobante; }
            set { comprobante = value; }
        }
        /// <summary>
        /// Ruta de archivo .key del CSD
        /// </summary>
        public string SatRutaArchivoKey
        {
            // Read by CargaCertificado, which fails and logs an error when no file exists at this
            // path.
            get { return this.satRutaArchivoKey; }
            set { this.satRutaArchivoKey = value; }
        }
        /// <summary>
        /// Ruta de archivo .cer del CSD.
        /// </summary>
        public string SatRutaSatArchivoCer
        {
            // Read by CargaCertificado together with the .key file; both files are combined into a
            // PFX before the certificate is loaded.
            get { return this.satRutaSatArchivoCer; }
            set { this.satRutaSatArchivoCer = value; }
        }
        /// <summary>
        /// Contraseña del CSD.
        /// </summary>
        public string SatContrasena
        {
            // Used three ways: to open the private key while building the PFX, as the PFX password
            // when loading it, and again when exporting it in ConvierteCertificadoBase64; an empty
            // value makes CargaCertificado fail.
            get { return this.satContrasena; }
            set { this.satContrasena = value; }
        }
        /// <summary>
        /// Indica si el xslt se obtendra de el servidor de el SAT o si se usara de manera local.
        /// </summary>
        public bool BitXsltLocal
        {
            get
            {
                // Reading the flag creates a comprobante when none exists, so even a read has the
                // side effect of instantiating one.
                this.VerificaInstanciaComprobante();

                return this.comprobante.BitXsltLocal;
            }
            set
            {
                // The value is stored on the comprobante, so loading another XML or assigning
                // Comprobante replaces it along with the document.
                this.VerificaInstanciaComprobante();

                this.comprobante.BitXsltLocal = value;
            }
        }
        /// <summary>
        /// Ruta en donde se encuentran los archivos xslt y xsd locales.
        /// </summary>
        public string RutaArchivoXslt
        {
            get
            {
                // Reading the path also creates the comprobante if it is missing, as with
                // BitXsltLocal.
                this.VerificaInstanciaComprobante();

                return this.comprobante.RutaArchivosXsdXslt;
            }
            set
            {
                this.VerificaInstanciaComprobante();

                // The value must be non-null, since the following EndsWith call runs on it
                // unconditionally.
                this.comprobante.RutaArchivosXsdXslt = value;

                // Later code concatenates relative parts such as
                // "sat\archivos\cfdi\3.2\cfdv32.xsd" directly onto this value, so a folder like
                // "C:\xsd" is stored as "C:\xsd\".
                if (!this.comprobante.RutaArchivosXsdXslt.EndsWith(@"\"))
                {
                    this.comprobante.RutaArchivosXsdXslt += @"\";
                }

            }
        }

        #endregion

        /// <summary>
        /// Indica si el timbrado se realizara en modo de producción, en caso de la propiedad sea igual a false el timbrado se realizara en modo de prueba.
        /// </summary>
        public bool ModoProduccion
        {
            // In EnviarXML() true calls ObtenerTFD and false calls ObtenerTFDPrueba; in
            // EnviarXML(string) true calls obtenerCFDIconReferencia and false still calls
            // ObtenerTFDPrueba.
            get { return this.modoProduccion; }
            set { this.modoProduccion = value; }
        }
        /// <summary>
        /// Indica el usuario del Web Service que se utilizara en el método ObtenerTFD(....)
        /// </summary>
        public string WsUsuario
        {
            // A null value is reported as an empty string, so the IsNullOrEmpty checks in
            // EnviarXML and Cancelar treat unset and empty the same way.
            get { return (wsUsuario ?? string.Empty); }
            set { this.wsUsuario = value; }
        }
        /// <summary>
        /// Indica la contraseña del Web Service que se utilizara en el método ObtenerTFD(....).
        /// </summary>
        public string WsContraseña
        {
            // Coalesced to an empty string for the same reason as WsUsuario.
            get { return (wsContraseña ?? string.Empty); }
            set { this.wsContraseña = value; }
        }

        /// <summary>
        /// Indica si antes de enviar el XML se valida con el estandar del SAT.
        /// </summary>
        public bool BitValidaAntesDeEnviar
        {
            // When true, both EnviarXML overloads run ValidaEstructuraXMLAntesEnviar after sealing
            // and stop with false if validation fails.
            get { return this.bitValidaAntesDeEnviar; }
            set { this.bitValidaAntesDeEnviar = value; }
        }
        /// <summary>
        /// Indica si se genera el archivo PDF.
        /// </summary>
        public bool BitGenerarPDF
        {
            // Only consulted after a successful stamping; the PDF is written next to each XML copy
            // in every RutasDestino folder.
            get { return this.bitGenerarPDF; }
            set { this.bitGenerarPDF = value; }
        }
        /// <summary>
        /// Nomenclatura para generar el archivo log de texto.
        /// </summary>
        public string NomenclaturaArchivoLogFisico
        {
            // Only the tokens yyyy, MM and dd are replaced, with unpadded numbers, so a month of 3
            // gives "3" and not "03".
            get { return this.nomenclaturaArchivoLogFisico; }
            set { this.nomenclaturaArchivoLogFisico = value; }
        }
        /// <summary>
        /// ruta en donde se guardara el archivo log de texto.
        /// </summary>
        public string RutaArchivoLogFisico
        {
            // guardarArchivoLogFisico appends a trailing backslash to this property and creates
            // the folder if it does not exist.
            get { return this.rutaArchivoLogFisico; }
            set { rutaArchivoLogFisico = value; }
        }
        /// <summary>
        /// Indica si se genera el archivo log fisico.
        /// </summary>
        public bool BitGenerarLogEnArchivo
        {
            // GuardaLog writes to the text file only while this is true; the OnLog event is raised
            // regardless.
            get { return this.bitGenerarLogEnArchivo; }
            set { this.bitGenerarLogEnArchivo = value; }
        }
        /// <summary>
        /// Indica si el archivo fuente al ser procesado con exito debe ser eliminado.
        /// </summary>
        public bool BitEliminarFuenteProcesoCorrecto
        {
            // Deletion only happens for comprobantes loaded from a file, after the XML copies were
            // written, and only when no destination resolves to the source file itself.
            get { return this.bitEliminarFuenteProcesoCorrecto; }
            set { this.bitEliminarFuenteProcesoCorrecto = value; }
        }
        /// <summary>
        /// Indica el nombre de el archivo XML (este campo es util cuando el XML se carga desde un archivo).
        /// </summary>
        public string NombreArchivoXML
        {
            // CargarDesdeArchivoXML stores the full input path here; EnviarXML uses
            // Path.GetFileName of it for every output copy and, for comprobantes not loaded from a
            // file, overwrites it with the generated name.
            get { return this.nombreArchivoXML; }
            set { this.nombreArchivoXML = value; }
        }

        /// <summary>
        /// Nomenclatura de el archivo XML de respuesta.
        /// </summary>
        public string NomenclaturaArchivoXMLGenerado
        {
            // The default "#_yyyy-MM-dd.xml" becomes "<UUID in upper case>_<year>-<two-digit
            // month>-<two-digit day>.xml" when NomenclaturaAplicarFormato is true; unlike the log
            // name, the date parts here are zero-padded.
            get { return this.nomenclaturaArchivoXMLGenerado; }
            set { this.nomenclaturaArchivoXMLGenerado = value; }
        }
        /// <summary>
        /// Lista de rutas en donde se guardara el archivo de salida.
        /// </summary>
        public List<string> RutasDestino
        {
            // Each entry is turned into a full path, so relative entries resolve against the
            // current directory; a null list or an empty one makes EnviarXML log an error instead
            // of writing the XML.
            get { return this.rutasDestino; }
            set { this.rutasDestino = value; }
        }

        /// <summary>
        /// Contiene el color de el CBB.
        /// </summary>
        public Color ColorCbb
        {
            // Applied as the foreground color of the QR code drawn in GenerarDsComprobante.
            get { return this.colorCbb; }
            set { this.colorCbb = value; }
        }

        /// <summary>
        /// Campo que retorna la cadena original.
        /// </summary>
        public string CadenaOriginal
        {
            // Set by AplicarSelloComprobante from the signing helper; it is the cadena original of
            // the comprobante, not of the TFD.
            get { return cadenaOriginal; }
            set { cadenaOriginal = value; }
        }
        /// <summary>
        /// Campo que retorna la cadena original de el timbre fiscal digital.
        /// </summary>
        public string CadenaOriginalTFD
        {
            // Filled in EnviarXML from the TFD XML through an XSLT, and copied by
            // GenerarDsComprobante into the report's CadenaOriginal column.
            get { return cadenaOriginalTFD; }
            set { cadenaOriginalTFD = value; }
        }

        /// <summary>
        /// Propiedad que indica la ruta física en donde se encuentran los archivos reportes rdlc.
        /// </summary>
        public string RutaArchivosRDLC
        {
            // GeneraStreamPDF appends a trailing backslash to this property before adding
            // "CFDI.rdlc".
            get { return this.rutaArchivosRDLC; }
            set { this.rutaArchivosRDLC = value; }
        }

        /// <summary>
        /// Lista de UUID que se cancelaran.
        /// </summary>
        public string[] UUIDs_A_Cancelar
        {
            // Only readable inside the class; Cancelar(rfc, PFX, PasswordPFX) converts each string
            // with new Guid, so every entry must be in a Guid format.
            private get { return this.uuids_a_cancelar; }
            set { this.uuids_a_cancelar = value; }
        }

        #endregion

        #region Campos de retorno

        /// <summary>
        /// Contiene el TFD XML generado por el PAC y retornado por medio de EnviarTFD().
        /// </summary>
        public string TfdXml
        {
            // Assigned only when the PAC response deserializes into a TimbreFiscalDigital; there
            // is no setter.
            get { return this.tfdXml; }
        }
        /// <summary>
        /// Contiene el código XML del comprobante generado por medio del método aplicarComprobante.
        /// </summary>
        public string XMLComprobante
        {
            // Holds the last string produced by Comprobante_A_Xml; a failed serialization leaves
            // the previous value in place.
            get { return _xmlfinal; }
        }
        /// <summary>
        /// Acuse de recepción que genera el pac ante la recepcion de el CFDI.
        /// </summary>
        public string AcuseRecepcion
        {
            // Set from the acuse together with TfdXml when stamping succeeds.
            get { return this.acuseRecepcion; }
            set { this.acuseRecepcion = value; }
        }

        /// <summary>
        /// Objeto de tipo TFD que contiene la información de el timbre digital fiscal.
        /// </summary>
        public TimbreFiscalDigital TfdObjeto
        {
            // Set when the PAC's TFD XML deserializes; EnviarXML uses its UUID for the log message
            // and for the "#" token of the output file name.
            get { return this.tfdObjeto; }
            set { this.tfdObjeto = value; }
        }

        /// <summary>
        /// Campo que almacena la descripción de el ultimo error generado.
        /// </summary>
        public string MensajeError
        {
            // Written by the web service wrappers on failure and never cleared at the start of a
            // call, so it can still hold an error from an earlier operation.
            get { return mensajeError; }
            set { mensajeError = value; }
        }

        #endregion

        #region Eventos

        /// <summary>
        /// Evento de log.
        /// </summary>
        public event IOLogEventHandler OnLog;
        /// <summary>
        /// Evento que nos notifica que el TFD ha sido enviado al PAC Correctamente, aqui le preguntamos al tercero si deseea guardar el TFD.
        /// </summary>
        public event IOTFDEnviadoPACEventHandler OnEnviadoPAC;

        #endregion

        #region Metodos Privados

        /// <summary>
        /// Obtenemos el importe con letr de una cantidad numerica
        /// </summary>
        /// <param name="numero">Número origen.</param>
        /// <returns>Importe con letra.</returns>
        private String ImporteLetra(double numero)
        {
            // Turns an amount into the printed "importe con letra": the integer part goes through
            // GeneraImporteLetra.convertirLetras and the cents are rebuilt from the digits after
            // the '.' in numero.ToString().
            try
            {
                string letra = string.Empty;
                GeneraImporteLetra importeL = new GeneraImporteLetra();

                // Zero is answered with a fixed text before any parsing.
                if (numero == 0)
                {
                    return "Cero Pesos 00/100 M.N.";
                }

                double resultado = 0;
                int entero;
                bool siCero = false;
                string[] valores = new string[2];

                string ceros = "";
                // The amount is split on '.', so the fraction is only seen when the current
                // culture formats doubles with a dot as decimal separator.
                valores = numero.ToString().Split('.');
                // The integer part is converted with Convert.ToInt32, so an amount above
                // int.MaxValue throws an OverflowException that leaves the method through the
                // catch below.
                entero = Convert.ToInt32(valores[0].ToString());
                letra = importeL.convertirLetras(entero);

                //Validamos si tiene decimales  
                if (valores.Length == 2)
                {
                    // With two or more fraction digits the whole fraction is kept as a number and
                    // one "0" is added to ceros per digit: ".25" gives 25 and "00", ".05" gives 5
                    // and "00", ".125" gives 125 and "000".
                    if (valores[1].Length >= 2)
                    {
                        bool siCeros = false;
                        resultado = Convert.ToDouble(valores[1].Substring(0, valores[1].Length));
                        for (int i = 1; i <= valores[1].Length; i++)
                        {
                            siCeros = true;
                            ceros += "0";
                        }
                        if (!siCeros)
                            ceros = "00";
                    }
                    else
                    {
                        // A single fraction digit marks siCero, so that ".5" is printed as 50
                        // cents further down; ceros gets one "0".
                        siCero = true;
                        bool siCeros = false;
                        resultado = Convert.ToDouble(valores[1].ToString());
                        for (int i = 1; i <= resultado.ToString().Length; i++)
                        {
                            siCeros = true;
                            ceros += "0";
                        }
                        if (!siCeros)
                            ceros = "00";
                    }
                }

                // With no fraction the cents are zero and later print as "00".
                if (valores.Length == 1)
                    resultado = 0;

                //los valores menores q 10 se añadira un 0 

                if (resultado < 10)
                {
                    // Values under 10 need padding: a two-digit fraction such as ".05" prints
                    // "05/100", while a single digit such as ".5" prints "50/100".
                    if (!siCero)
                        letra += " Pesos 0" + resultado.ToString().Trim() + "/100 M.N.";
                    else
                        letra += " Pesos " + resultado.ToString().Trim() + "0" + "/100 M.N.";
                }
                else
                {
                    // Values of 10 or more print with "/1" plus ceros: ".25" gives "25/100" and
                    // ".125" gives "125/1000".
                    letra += " Pesos " + resultado.ToString().Trim() + "/1" + ceros + " M.N.";
                }
                return letra;
            }
            catch (Exception ex)
            {
                // The exception is passed on; GenerarDsComprobante, the only caller, has no catch
                // of its own, so it reaches whoever called that method.
                throw ex;
            }
        }
        /// <summary>
        /// Mpetodo que convierte un string en un enumerador.
        /// </summary>
        /// <param name="tipoDeComprobante">Cadena origen.</param>
        /// <returns>Enumerador generado.</returns>
        private ComprobanteTipoDeComprobante ObtieneTipoDeComprobante(string tipoDeComprobante)
        {
            // Case-insensitive Enum.Parse; any text that does not parse falls back to ingreso
            // without an error, so a typo silently yields an ingreso comprobante.
            ComprobanteTipoDeComprobante result = ComprobanteTipoDeComprobante.ingreso;
            try
            {
                result = (ComprobanteTipoDeComprobante)Enum.Parse(typeof(ComprobanteTipoDeComprobante), tipoDeComprobante, true);
            }
            catch { }
            return result;
        }
        /// <summary>
        /// Método que convierte un string en en enumerador.
        /// </summary>
        /// <param name="impuesto">Cadena origen.</param>
        /// <returns>Enumerador generado.</returns>
        private ComprobanteImpuestosRetencionImpuesto ObtenerImpuestroRetenido(string impuesto)
        {
            // Same parsing rule for retained taxes; unparseable text becomes IVA.
            ComprobanteImpuestosRetencionImpuesto result = ComprobanteImpuestosRetencionImpuesto.IVA;
            try
            {
                result = (ComprobanteImpuestosRetencionImpuesto)Enum.Parse(typeof(ComprobanteImpuestosRetencionImpuesto), impuesto, true);
            }
            catch { }
            return result;
        }
        /// <summary>
        /// Método que convierte un string en en enumerador.
        /// </summary>
        /// <param name="impuesto">Cadena origen.</param>
        /// <returns>Enumerador generado.</returns>
        private ComprobanteImpuestosTrasladoImpuesto ObtenerImpuestroTrasladado(string impuesto)
        {
            // Same parsing rule for transferred taxes; unparseable text becomes IVA.
            ComprobanteImpuestosTrasladoImpuesto result = ComprobanteImpuestosTrasladoImpuesto.IVA;
            try
            {
                result = (ComprobanteImpuestosTrasladoImpuesto)Enum.Parse(typeof(ComprobanteImpuestosTrasladoImpuesto), impuesto, true);
            }
            catch { }
            return result;
        }
        /// <summary>
        /// Método que hace la suma de impuestos.
        /// </summary>
        private void calculaImpuestos()
        {
            // Both helpers make sure Impuestos exists with non-null arrays, so the following null
            // checks pass after either AplicarImpuestos* call.
            this.VerificaInstanciaImpuestosRetenidos();
            this.VerificaInstanciaImpuestosTrasladados();

            if (comprobante.Impuestos != null)
            {
                //Calculo de impuestos retenidos.
                if (null != comprobante.Impuestos.Retenciones)
                {
                    // Totals are only written when there is at least one entry; with an empty
                    // array the total and its Specified flag stay as they were, and the
                    // XmlSerializer only writes an optional value when its Specified flag is true.
                    if (0 < comprobante.Impuestos.Retenciones.Count())
                    {
                        // The total is recomputed from the whole array on every call, so
                        // retentions of 100.00 and 50.50 give 150.50 no matter how many times the
                        // method runs.
                        comprobante.Impuestos.totalImpuestosRetenidos = comprobante.Impuestos.Retenciones.Sum(p => p.importe);
                        comprobante.Impuestos.totalImpuestosRetenidosSpecified = true;
                    }
                }
                //Calculo de Impuestos Trasladados
                if (null != comprobante.Impuestos.Traslados)
                {
                    if (0 < comprobante.Impuestos.Traslados.Count())
                    {
                        // Same summing rule for transfers: two traslados of 16.00 and 8.00 give
                        // 24.00.
                        comprobante.Impuestos.totalImpuestosTrasladados = comprobante.Impuestos.Traslados.Sum(p => p.importe);
                        comprobante.Impuestos.totalImpuestosTrasladadosSpecified = true;
                    }
                }
            }
        }
        /// <summary>
        /// Inserta el TFD en el nodo complemento del comprobante
        /// </summary>
        /// <param name="xmlTFD"></param>
        private void insertaTFDAlComprobante(string xmlTFD)
        {
            // The TFD returned by the PAC is parsed into its own document so its root element can
            // be placed among the complemento elements; with XmlResolver null, no external
            // resources are fetched while loading.
            XmlDocument xmlTFDoc = new XmlDocument();
            xmlTFDoc.XmlResolver = null;
            xmlTFDoc.LoadXml(xmlTFD);

            List<XmlElement> complementos = new List<XmlElement>();
            // The TFD goes first in the list, ahead of any complemento the comprobante already
            // had.
            complementos.Add(xmlTFDoc.DocumentElement);

            if (comprobante.Complemento == null)
            {
                // Created when the comprobante had no Complemento node, so the assignment below
                // always has a target.
                comprobante.Complemento = new ComprobanteComplemento();
            }

            //Agregamos el TFD al comprobante.
            if (this.comprobante.Complemento != null && this.comprobante.Complemento.Any != null && 0 < this.comprobante.Complemento.Any.Length)
            {
                // Existing complementos follow the TFD, so [donatarias] becomes [TFD, donatarias].
                complementos.AddRange(this.comprobante.Complemento.Any);
            }

            // The combined array replaces Any; a later Comprobante_A_Xml call serializes the TFD
            // into the output.
            this.comprobante.Complemento.Any = complementos.ToArray();
        }
        /// <summary>
        /// Carga el certificado.
        /// </summary>
        /// <returns></returns>
        private bool CargaCertificado()
        {
            // Builds an X509Certificate2 with its private key from the .cer and .key files plus
            // SatContrasena and keeps it in certificado; it returns true only when certificado
            // ends up non-null.
            GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, "Proceso de carga del certificado iniciado...");

            // The early returns for missing files or an empty password leave any previously loaded
            // certificado in place, so TieneCargadoCertificado can still report true afterwards.
            if (!File.Exists(this.SatRutaSatArchivoCer))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("El archivo .cer no existe: {0}",this.SatRutaSatArchivoCer));
                return false;
            }

            if (!File.Exists(this.SatRutaArchivoKey))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("El archivo .key no existe: {0}", this.SatRutaArchivoKey));
                return false;
            }

            if (string.IsNullOrEmpty(this.SatContrasena))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "La contraseña del certificado es vacia.");
                return false;
            }

            // Read errors here are not caught; since both EnviarXML overloads and Cancelar call
            // this before entering their try blocks, such an exception reaches their caller.
            byte[] CERbytes = File.ReadAllBytes(this.SatRutaSatArchivoCer);
            byte[] KEYbytes = File.ReadAllBytes(this.SatRutaArchivoKey);

            if (CERbytes != null && KEYbytes != null)
            {
                byte[] pfxB = null;

                // Cleared before the attempt, so a failure from this point on leaves no
                // certificate from an earlier load.
                certificado = null;
                try
                {
                    //Convertimos los bytes de el archivo CER y KEY en un pfx.
                    pfxB = MakeCert.generatePFX(CERbytes, KEYbytes, this.SatContrasena, "");

                    // A null or empty PFX is logged as bad data and certificado stays null, so the
                    // method returns false.
                    if (pfxB != null && 0 < pfxB.Length)
                    {

                        //Cargamos el certificado de PFX.
                        X509Certificate2 cert = new X509Certificate2(pfxB, this.SatContrasena, X509KeyStorageFlags.Exportable | X509KeyStorageFlags.PersistKeySet);


                        // Exportable is set when loading so that ConvierteCertificadoBase64 can
                        // export the key again as PFX for cancellations.
                        certificado = cert;
                        GuardaLog(Enumerators.EnumEstatusProceso.MetodoCompletado, string.Format("Certificado cargado correctamenteo", ""));
                    }
                    else
                    {
                        GuardaLog(Enumerators.EnumEstatusProceso.Error, "Error al cargar el certificado: Datos incorrectos");
                    }
                }

                catch (Exception ex)
                {
                    // Any failure while building or loading the PFX, such as a wrong password,
                    // ends here and makes the method return false.
                    certificado = null;
                    GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("Error al cargar el certificado: {0}", ex.Message));
                }
            }

            return null != certificado;
        }
        /// <summary>
        /// Aplica el sello de el comprobante.
        /// </summary>
        /// <returns></returns>
        private bool AplicarSelloComprobante()
        {
            // Signs the comprobante with the loaded certificate and writes sello, noCertificado
            // and the base64 certificate into it. Because the sello covers the comprobante's
            // current contents, it must run after every Aplicar* call and before the XML is
            // serialized and sent.
            bool result = false;
            // CargaCertificado must have succeeded first; EnviarXML enforces this through the
            // short-circuit in its check.
            if (certificado == null)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El objeto certificado es null, debe cargar el certificado antes de llamar a este metodo.");
                return false;
            }
            SelloCryptoManager _selloCryptoManager = new SelloCryptoManager();
            try
            {
                // When SellaComprobante returns false without throwing, the method returns false
                // without writing a log entry.
                if (_selloCryptoManager.SellaComprobante(certificado, comprobante))
                {
                    this.comprobante.sello = _selloCryptoManager.SelloCFD;
                    this.comprobante.noCertificado = _selloCryptoManager.NoCertificado;
                    this.comprobante.certificado = _selloCryptoManager.CertifidadoBase64;
                    // The cadena original computed during signing is kept in CadenaOriginal for
                    // callers.
                    this.CadenaOriginal = _selloCryptoManager.CadenaOriginal;

                    result = true;
                    GuardaLog(Enumerators.EnumEstatusProceso.MetodoCompletado, string.Format("Sello aplicado correctamente.", ""));
                }
            }
            catch (Exception ex)
            {

                // Signing exceptions are turned into a log entry and a false result.
                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("Error al generar el sello del comprobante: {0}", ex.Message));
            }

            return result;
        }
        /// <summary>
        /// Guarda el log.
        /// </summary>
        /// <param name="estatus"></param>
        /// <param name="mensaje"></param>
        private void GuardaLog(Enumerators.EnumEstatusProceso estatus, string mensaje)
        {
            // Every log message goes first to the OnLog subscribers and then, if
            // BitGenerarLogEnArchivo is set, to the text file.
            if (this.OnLog != null)
                this.OnLog(this, estatus, mensaje);

            if (this.BitGenerarLogEnArchivo)
                this.guardarArchivoLogFisico(estatus, mensaje);
        }
        /// <summary>
        /// Guardar el archivo log fisico.
        /// </summary>
        /// <param name="estatus">Estatus de mensaje.</param>
        /// <param name="error">Mensaje.</param>
        private void guardarArchivoLogFisico(Enumerators.EnumEstatusProceso estatus, string error)
        {
            try
            {
                // The file name is derived from NomenclaturaArchivoLogFisico with unpadded date
                // parts, so the default "Log_yyyy-MM-dd.txt" produces a separate file per day, for
                // example "Log_<year>-3-5.txt".
                string NombreArchivo_ = NomenclaturaArchivoLogFisico.Replace("yyyy", DateTime.Now.Year.ToString());
                NombreArchivo_ = NombreArchivo_.Replace("MM", DateTime.Now.Month.ToString());
                NombreArchivo_ = NombreArchivo_.Replace("dd", DateTime.Now.Day.ToString());

                // The trailing backslash is appended to the property itself, so the change
                // persists for later calls.
                if (!this.RutaArchivoLogFisico.EndsWith(@"\"))
                {
                    this.RutaArchivoLogFisico += @"\";
                }

                if (!Directory.Exists(this.RutaArchivoLogFisico))
                {
                    // The folder is created on demand, so a missing log folder does not stop
                    // logging.
                    Directory.CreateDirectory(this.RutaArchivoLogFisico);
                }

                string _rutaTotalDeArchivoFisico_ = this.RutaArchivoLogFisico + NombreArchivo_;
                FileStream F = null;
                // An existing daily file is appended to; otherwise a new one is created.
                if (File.Exists(_rutaTotalDeArchivoFisico_))
                {
                    F = File.Open(_rutaTotalDeArchivoFisico_, FileMode.Append);
                }
                else
                {
                    F = File.Open(_rutaTotalDeArchivoFisico_, FileMode.CreateNew);
                }
                StreamWriter Stw = new StreamWriter(F);

                // Each line is "dd/MM/yyyy hh:mm:ss", a tab, the status name, a tab and the
                // message; hh is the 12-hour clock and no AM/PM marker is written.
                Stw.WriteLine(string.Format("{0:dd}/{0:MM}/{0:yyyy} {0:hh}:{0:mm}:{0:ss}\t{1}\t{2}", DateTime.Now, estatus.ToString(), error));

                // Closing the writer also closes the FileStream it wraps.
                Stw.Close();
                Stw = null;
            }
            catch (Exception ex)
            {
                // Write failures are only reported through OnLog, not through GuardaLog, which
                // would call this method again.
                if (this.OnLog != null)
                    this.OnLog(this, Enumerators.EnumEstatusProceso.Error, "Error al escribir el archivo log: " + ex.Message);
            }
        }
        /// <summary>
        /// Método que genera el stream PDF.
        /// </summary>
        /// <returns>PDF</returns>
        private byte[] GeneraStreamPDF()
        {
            // Renders CFDI.rdlc to PDF bytes from this.ds, which must be set beforehand; EnviarXML
            // assigns it from GenerarDsComprobante just before calling. It returns null and logs a
            // warning when the template is missing or rendering fails.
            byte[] bytesReporte = null;

            // The trailing backslash is appended to the property itself, as with the log folder.
            if (!this.RutaArchivosRDLC.EndsWith(@"\"))
            {
                this.RutaArchivosRDLC += @"\";
            }

            string rutaReporte = this.RutaArchivosRDLC + "CFDI.rdlc";

            if (File.Exists(rutaReporte))
            {
                try
                {
                    // External images are enabled for the template, and subreports request their
                    // data through LocalReport_SubreportProcessing, which reads the same ds.
                    Microsoft.Reporting.WebForms.ReportViewer visor = new Microsoft.Reporting.WebForms.ReportViewer();
                    visor.LocalReport.EnableExternalImages = true;
                    visor.LocalReport.ReportPath = rutaReporte;
                    visor.LocalReport.SubreportProcessing += new SubreportProcessingEventHandler(LocalReport_SubreportProcessing);

                    // The report runs with a permission set holding unrestricted file I/O and
                    // execution permission, applied through SetBasePermissionsForSandboxAppDomain.
                    PermissionSet permissions = new PermissionSet(PermissionState.None);
                    FileIOPermission fileIOPermission = new FileIOPermission(PermissionState.Unrestricted);
                    permissions.AddPermission(fileIOPermission);
                    SecurityPermission executionPermission = new SecurityPermission(SecurityPermissionFlag.Execution);
                    permissions.AddPermission(executionPermission);
                    visor.LocalReport.SetBasePermissionsForSandboxAppDomain(permissions);

                    // The data source names must match the names the RDLC template declares:
                    // tblCFDI, tblConceptos and tblComplementoDonatarias.
                    ReportDataSource RDS1 = new ReportDataSource();
                    RDS1.Name = "tblCFDI";
                    RDS1.Value = ds.tblCFDI;
                    visor.LocalReport.DataSources.Add(RDS1);

                    RDS1 = new ReportDataSource();
                    RDS1.Name = "tblConceptos";
                    RDS1.Value = ds.tblConceptos;
                    visor.LocalReport.DataSources.Add(RDS1);


                    RDS1 = new ReportDataSource();
                    RDS1.Name = "tblComplementoDonatarias";
                    RDS1.Value = ds.tblComplementoDonatarias;
                    visor.LocalReport.DataSources.Add(RDS1);

                    // The first tblCFDI row must exist; GenerarDsComprobante always adds exactly
                    // one, and its UUID becomes the report display name.
                    visor.LocalReport.DisplayName = string.Format("{0}", ds.tblCFDI[0].UUID.ToString());

                    string mimeType;
                    string encoding;
                    string fileNameExtension;
                    string extension = "PDF";

                    string[] streams;
                    Warning[] warnings;

                    // Letter-size pages of 8.5 by 11 inches with half-inch margins on every side.
                    string deviceInfo = @"<DeviceInfo>" +
                        "  <HTMLFragment>True</HTMLFragment>" +
                          "  <OutputFormat>PDF</OutputFormat>" +
                          "  <PageWidth>8.5in</PageWidth>" +
                          "  <PageHeight>11in</PageHeight>" +
                          "  <MarginTop>0.5in</MarginTop>" +
                          "  <MarginLeft>0.5in</MarginLeft>" +
                          "  <MarginRight>0.5in</MarginRight>" +
                          "  <MarginBottom>0.5in</MarginBottom>" +
                        "</DeviceInfo>";
                    // PDF is the only format rendered; mime type, encoding, streams and warnings
                    // are returned by Render but not used afterwards.
                    bytesReporte = visor.LocalReport.Render(extension, deviceInfo, out mimeType, out encoding, out fileNameExtension, out streams, out warnings);
                }
                catch (Exception ex)
                {
                    // A rendering failure only produces a warning, so EnviarXML still returns true
                    // without a PDF.
                    GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, string.Format("Ocurrio un error al intentar generar el PDF: {0}", ex.Message));
                }

            }
            else
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, string.Format("El archivo de reporte {0} no existe, el Pdf NO se generó.", rutaReporte));
            }

            return bytesReporte;
        }
        /// <summary>
        /// Método que valida contra el estandár del SAT algun error de estructura.
        /// </summary>
        /// <param name="sender">objeto fuente.</param>
        /// <param name="e">Estructura de evento de validación.</param>
        void configValidadorXml_ValidationEventHandler(object sender, System.Xml.Schema.ValidationEventArgs e)
        {
            // Because ReportValidationWarnings is set, warnings reach this handler as well as
            // errors, and every one becomes an exception that stops the reading loop in
            // ValidaEstructuraXMLAntesEnviar. The local mensajeError hides the field of the same
            // name, so MensajeError is not updated.
            string mensajeError = string.Format("El xml es invalido: \"{0}\" en la linea: {1}", e.Message, e.Exception.LineNumber);
            throw new Exception(mensajeError);
        }
        /// <summary>
        /// Metodo que valida el XML antes de enviarlo.
        /// </summary>
        /// <returns></returns>
        private bool ValidaEstructuraXMLAntesEnviar()
        {
            // Validates the sealed comprobante against the SAT schemas for its version plus the
            // schema of every complemento it contains, and rejects a comprobante that already
            // carries a TFD; it returns true only if the whole document can be read without a
            // validation event.
            this.VerificaInstanciaComprobante();

            bool result = false;

            GuardaLog(Enumerators.EnumEstatusProceso.ProcesoIniciado, string.Format("Verificación de XML Iniciado...", ""));
            // Serializing here also nulls empty tax arrays and updates XMLComprobante, so the text
            // being validated is what the send will produce.
            string xmlComprobante = Comprobante_A_Xml();

            // Both lists map element names to namespace and schema location for the version,
            // taking BitXsltLocal and the local folder into account; complemento elements are
            // looked up in them below.
            List<ComplementoNameSpace> listaComplementos = Utiles.obtenerListaComplementoNamespace(comprobante.version, comprobante.BitXsltLocal, comprobante.RutaArchivosXsdXslt);
            List<ComplementoNameSpace> listaComplementosConcepto = Utiles.obtenerListaComplementoConceptoNamespace(comprobante.version, comprobante.BitXsltLocal, comprobante.RutaArchivosXsdXslt);


            // Schemas are added to these settings step by step; the validating reader is only
            // created after every required schema has been registered.
            XmlReaderSettings configValidadorXml = new XmlReaderSettings();
            configValidadorXml.ValidationEventHandler += new ValidationEventHandler(configValidadorXml_ValidationEventHandler);
            configValidadorXml.ValidationType = ValidationType.Schema;
            configValidadorXml.ValidationFlags = System.Xml.Schema.XmlSchemaValidationFlags.ProcessInlineSchema |
                                                System.Xml.Schema.XmlSchemaValidationFlags.ReportValidationWarnings |
                                                System.Xml.Schema.XmlSchemaValidationFlags.ProcessIdentityConstraints;

            try
            {
                try
                {
                    // Only "3.0" and "3.2" register a base schema; a loaded comprobante with
                    // another version is checked against complemento schemas only.
                    switch (comprobante.version)
                    {
                        case "3.0":
                            {
                                // Local mode reads the 3.0 XSD from under RutaArchivosXsdXslt;
                                // otherwise the schema is loaded from the SAT site.
                                if (comprobante.BitXsltLocal)
                                {
                                    XmlTextReader rSchema = new XmlTextReader(this.comprobante.RutaArchivosXsdXslt + @"sat\archivos\cfdi\3.0\cfdv3.xsd");
                                    configValidadorXml.Schemas.Add("http://www.sat.gob.mx/cfd/3", rSchema);
                                }
                                else
                                {
                                    configValidadorXml.Schemas.Add("http://www.sat.gob.mx/cfd/3", "http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv3.xsd");
                                }
                            }
                            break;
                        case "3.2":
                            {
                                // Local mode registers the 3.2 XSD by its path under
                                // RutaArchivosXsdXslt; otherwise it is loaded from the SAT site.
                                if (comprobante.BitXsltLocal)
                                {
                                    XmlTextReader rSchema = new XmlTextReader(this.comprobante.RutaArchivosXsdXslt + @"sat\archivos\cfdi\3.2\cfdv32.xsd");
                                    configValidadorXml.Schemas.Add("http://www.sat.gob.mx/cfd/3", this.comprobante.RutaArchivosXsdXslt + @"sat/archivos/cfdi/3.2/cfdv32.xsd");
                                }
                                else
                                {
                                    configValidadorXml.Schemas.Add("http://www.sat.gob.mx/cfd/3", "http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv32.xsd");
                                }
                            }
                            break;
                    }
                }
                catch (Exception)
                {
                    // A failure to add the base schema is only logged, and validation continues
                    // with whatever schemas were added.
                    GuardaLog(Enumerators.EnumEstatusProceso.ProcesoIniciado, string.Format("Configuration local XSD incorrecta...", ""));
                }

                // The XML is read back into the 3.0 class only to inspect its Complemento and
                // Conceptos; the schema check itself runs on the XML string.
                DllTimbreCFDI.Version30.Comprobante30 comprobanteObj = Serializador.DeSerializa<DllTimbreCFDI.Version30.Comprobante30>(xmlComprobante);
                if (comprobanteObj.Complemento != null && comprobanteObj.Complemento.Any != null && 0 < comprobanteObj.Complemento.Any.Length)
                {
                    // The name is compared in lower case with its prefix, so only an element
                    // written as "tfd:TimbreFiscalDigital" in any letter case is detected.
                    System.Xml.XmlElement complementoXml = comprobanteObj.Complemento.Any.FirstOrDefault(p => p.Name.ToLower() == "tfd:timbrefiscaldigital");
                    if (null != complementoXml)
                    {
                        // Error 307 is thrown here and caught by the outer catch, which logs it
                        // and makes the method return false.
                        throw ManejadorExcepciones.ThrowException(307, "El CFDI contiene un timbre fiscal digital previo.", "", ManejadorExcepciones.EnumErrorDesde.Cliente);
                    }
                    else
                    {
                        //Matamos dos pajaros de un tiro ya invocamos la validación de complementos.
                        foreach (var complemento in comprobanteObj.Complemento.Any)
                        {

                            // Each complemento element is matched by node name, ignoring case,
                            // against the version's list.
                            var temp = from p in listaComplementos
                                       where p.NodoElemento.ToLower() == complemento.Name.ToLower()
                                       select p;

                            var complementoEncontrado = temp.FirstOrDefault();
                            if (null != complementoEncontrado)
                            {
                                // Schemas are registered once per namespace, so two complementos
                                // of the same kind add one schema.
                                if (!configValidadorXml.Schemas.Contains(complementoEncontrado.NameSpaceElemento))
                                {
                                    configValidadorXml.Schemas.Add(complementoEncontrado.NameSpaceElemento, complementoEncontrado.Ruta);
                                }
                            }
                            else
                            {
                                // An element with no entry in the list stops validation with an
                                // exception, so the method returns false.
                                throw new Exception("El XML contiene un timbre previo.");
                            }

                        }
                    }
                }

                // Concept-level complementos can carry their own namespaces, so their schemas are
                // collected the same way.
                if (comprobanteObj.Conceptos != null && 0 < comprobanteObj.Conceptos.Count())
                {
                    comprobanteObj.Conceptos.ToList().ForEach(
                        concepto =>
                        {
                            if (null != concepto.Items && 0 < concepto.Items.Count())
                            {
                                concepto.Items.ToList().ForEach(
                                    complemento =>
                                    {
                                        // Types are compared by name because the object comes from
                                        // the 3.0 classes; it is serialized and read back as the
                                        // 3.2 complemento class to reach its Any elements.
                                        if (typeof(DllTimbreCFDI.Version30.ComprobanteConceptoComplementoConcepto).Name == complemento.GetType().Name)
                                        {
                                            //Serializamos el complemento y posteriormente lo deserializamos a 3.2.
                                            string xmlComplemento = Serializador.Serializa(complemento);
                                            ComprobanteConceptoComplementoConcepto complConcepto = Serializador.DeSerializa<ComprobanteConceptoComplementoConcepto>(xmlComplemento);
                                            if (null != complConcepto && null != complConcepto.Any && 0 < complConcepto.Any.Count())
                                            {
                                                foreach (var elementoComplemento in complConcepto.Any)
                                                {
                                                    // Lookup by element name, ignoring case, in the
                                                    // concept complemento list for the version.
                                                    ComplementoNameSpace temp = listaComplementosConcepto.FirstOrDefault(p => p.NodoElemento.ToLower() == elementoComplemento.Name.ToLower());
                                                    if (temp != null)
                                                    {
                                                        if (!configValidadorXml.Schemas.Contains(temp.NameSpaceElemento))
                                                        {
                                                            configValidadorXml.Schemas.Add(temp.NameSpaceElemento, temp.Ruta);
                                                        }
                                                    }
                                                    else
                                                    {
                                                        // An unknown concept complemento raises error 301,
                                                        // which ends in the outer catch and a false result.
                                                        throw ManejadorExcepciones.ThrowException(301, "La estructura del XML es incorrecta.",
                                                            string.Format("El complemento concepto {0} no existe en los complementos definidos por el SAT para la version {1}", 
                                                            elementoComplemento.Name,comprobante.version),
                                                            ManejadorExcepciones.EnumErrorDesde.Cliente);
                                                    }

                                                }
                                            }
                                        }
                                    }
                                    );
                            }
                        }
                        );
                }

                // The reader is built from the same XML text that was inspected above, with every
                // collected schema in the settings.
                StringReader sr = new StringReader(xmlComprobante);
                XmlReader validar = XmlReader.Create(sr, configValidadorXml);

                // The empty loop just drains the reader; schema validation happens inside each
                // Read, and any event throws through the handler.
                do
                {
                }
                while (validar.Read());
                // Reached only when the whole document was read without a validation event.
                result = true;
                GuardaLog(Enumerators.EnumEstatusProceso.MetodoCompletado, string.Format("Validacion de XML completado con exito:", ""));
            }
            catch (Exception ex)
            {
                // Every failure, whether a schema event, a 301 or 307 error or a schema loading
                // problem, ends here as a logged error and a false result.
                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("La estructura del XML es incorrecta: {0}", ex.Message));
            }

            return result;
        }
        /// <summary>
        /// Método que le agrega las tablas secundarias a el DS.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        void LocalReport_SubreportProcessing(object sender, SubreportProcessingEventArgs e)
        {
            // Called by the report engine for each subreport instance; e.ReportPath selects which
            // child rows of ds to supply, and every subreport also receives tblCFDI. Paths not
            // listed get no data sources.
            switch (e.ReportPath)
            {
                case "Partes":
                    {
                        // The first parameter must hold a Guid string matching the IdConcepto that
                        // GenerarDsComprobante created; any other text makes new Guid throw.
                        List<dsComprobante.tblPartesRow> partes = this.ds.tblPartes.Where(p => p.IdConcepto == new Guid(e.Parameters[0].Values[0])).ToList();
                        e.DataSources.Add(new ReportDataSource("tblPartes", partes));
                        e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    }
                    break;

                case "Predial":
                    {
                        // Predial account rows filtered by the concept's IdConcepto.
                        List<dsComprobante.tblCuentaPredialRow> predial = this.ds.tblCuentaPredial.Where(p => p.IdConcepto == new Guid(e.Parameters[0].Values[0])).ToList();
                        e.DataSources.Add(new ReportDataSource("tblCuentaPredial", predial));
                        e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    }
                    break;

                case "Aduanas":
                    {
                        // Customs rows filtered by the concept's IdConcepto.
                        List<dsComprobante.tblAduanasRow> aduanas = this.ds.tblAduanas.Where(p => p.IdConcepto == new Guid(e.Parameters[0].Values[0])).ToList();
                        e.DataSources.Add(new ReportDataSource("tblAduanas", aduanas));
                        e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    }
                    break;

                case "PartesAduanas":
                    {
                        // Filtered by IdParte instead of IdConcepto, because customs data of a
                        // parte hangs off the parte row.
                        List<dsComprobante.tblPartesAduanasRow> partesAduanas = this.ds.tblPartesAduanas.Where(p => p.IdParte == new Guid(e.Parameters[0].Values[0])).ToList();
                        e.DataSources.Add(new ReportDataSource("tblPartesAduanas", partesAduanas));
                        e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    }
                    break;
                case "Impuestos":
                    {
                        // The tax summary is not filtered; every tblImpuestos row goes to the
                        // subreport.
                        e.DataSources.Add(new ReportDataSource("tblImpuestos", ds.tblImpuestos.Rows));
                        e.DataSources.Add(new ReportDataSource("tblCFDI", ds.tblCFDI.Rows));
                    }
                    break;
            }
        }
        /// <summary>
        /// Convierte el certificado en un base 64.
        /// </summary>
        /// <returns>Base 64.</returns>
        private string ConvierteCertificadoBase64()
        {
            // Exports the loaded certificate with its private key as PFX, protected by
            // SatContrasena, and returns it in base64 for the cancellation service; it returns an
            // empty string when no certificate is loaded or the export fails.
            string result = string.Empty;
            if (this.certificado != null)
            {
                byte[] bytesPFX = null;
                try
                {
                    // Export of the key works because CargaCertificado loaded the PFX with the
                    // Exportable flag.
                    bytesPFX = certificado.Export(X509ContentType.Pfx, this.SatContrasena);
                    result = Convert.ToBase64String(bytesPFX);
                }
                catch (Exception)
                {
                    GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, "No se pudo extraer el base64 del certificado seleccionado.");
                }
            }
            return result;
        }
        /// <summary>
        /// Verifica que exista la instancia de el comprobante.
        /// </summary>
        private void VerificaInstanciaComprobante()
        {
            // Lazily creates an empty comprobante and sets version "3.2"; the other
            // VerificaInstancia* helpers create one without assigning a version.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.version = "3.2";
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de el emisor.
        /// </summary>
        private void VerificaInstanciaEmisor()
        {
            // Each helper in this group builds only the missing part of the chain comprobante,
            // node and child; when the comprobante itself is created, the early return skips the
            // checks below because the new chain is already complete.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Emisor = new ComprobanteEmisor();
                return;
            }

            // An existing comprobante without an emisor gets an empty one, and all other data is
            // kept.
            if (this.comprobante.Emisor == null)
            {
                this.comprobante.Emisor = new ComprobanteEmisor();
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de el domicilio fiscal de el emisor.
        /// </summary>
        private void VerificaInstanciaEmisorDomicilioFiscal()
        {
            // Creates comprobante, Emisor and DomicilioFiscal as needed so that
            // AplicarEmisorDomicilioFiscal can assign fields directly.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Emisor = new ComprobanteEmisor();
                this.comprobante.Emisor.DomicilioFiscal = new t_UbicacionFiscal();
                return;
            }

            if (this.comprobante.Emisor == null)
            {
                this.comprobante.Emisor = new ComprobanteEmisor();
                this.comprobante.Emisor.DomicilioFiscal = new t_UbicacionFiscal();
                return;
            }

            // Reached only when both comprobante and Emisor already existed.
            if (this.comprobante.Emisor.DomicilioFiscal == null)
            {
                this.comprobante.Emisor.DomicilioFiscal = new t_UbicacionFiscal();
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de el lugar de expedición de el emisor.
        /// </summary>
        private void VerificaInstanciaEmisorExpedidoEn()
        {
            // Same chain for Emisor.ExpedidoEn, used by AplicarEmisorExpedidoEn.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Emisor = new ComprobanteEmisor();
                this.comprobante.Emisor.ExpedidoEn = new t_Ubicacion();
                return;
            }

            if (this.comprobante.Emisor == null)
            {
                this.comprobante.Emisor = new ComprobanteEmisor();
                this.comprobante.Emisor.ExpedidoEn = new t_Ubicacion();
                return;
            }

            if (this.comprobante.Emisor.ExpedidoEn == null)
            {
                this.comprobante.Emisor.ExpedidoEn = new t_Ubicacion();
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de el regimen fiscal de el emisor.
        /// </summary>
        private void VerificaInstanciaEmisorRegimenFiscal()
        {
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Emisor = new ComprobanteEmisor();
                this.comprobante.Emisor.ExpedidoEn = new t_Ubicacion();
                return;
            }

            // An existing comprobante without an emisor gets a new Emisor with an empty
            // RegimenFiscal array.
            if (this.comprobante.Emisor == null)
            {
                this.comprobante.Emisor = new ComprobanteEmisor();
                this.comprobante.Emisor.RegimenFiscal = new ComprobanteEmisorRegimenFiscal[0];
                return;
            }

            // An empty array rather than null lets AplicarEmisorRegimenFiscal call ToList on it.
            if (this.comprobante.Emisor.RegimenFiscal == null)
            {
                this.comprobante.Emisor.RegimenFiscal = new ComprobanteEmisorRegimenFiscal[0];
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de el receptor.
        /// </summary>
        private void VerificaInstanciaReceptor()
        {
            // Creates Receptor as needed so that AplicarReceptor can assign fields directly.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Receptor = new ComprobanteReceptor();
                return;
            }

            if (this.comprobante.Receptor == null)
            {
                this.comprobante.Receptor = new ComprobanteReceptor();
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de el domicilio de el receptor.
        /// </summary>
        private void VerificaInstanciaReceptorDomicilio()
        {
            // Creates Receptor and Receptor.Domicilio as needed for AplicarReceptorDomicilio.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Receptor = new ComprobanteReceptor();
                this.comprobante.Receptor.Domicilio = new t_Ubicacion();
                return;
            }

            if (this.comprobante.Receptor == null)
            {
                this.comprobante.Receptor = new ComprobanteReceptor();
                this.comprobante.Receptor.Domicilio = new t_Ubicacion();
                return;
            }

            if (this.comprobante.Receptor.Domicilio == null)
            {
                this.comprobante.Receptor.Domicilio = new t_Ubicacion();
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de los conceptos.
        /// </summary>
        private void VerificaInstanciaConceptos()
        {
            // Conceptos becomes an empty array rather than null, so AplicarConcepto can append to
            // it with ToList.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Conceptos = new ComprobanteConcepto[0];
                return;
            }

            if (this.comprobante.Conceptos == null)
            {
                this.comprobante.Conceptos = new ComprobanteConcepto[0];
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de los impuestos retenidos.
        /// </summary>
        private void VerificaInstanciaImpuestosRetenidos()
        {
            // Creates Impuestos with an empty Retenciones array; Comprobante_A_Xml turns empty
            // arrays back into null before serializing.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Impuestos = new ComprobanteImpuestos();
                this.comprobante.Impuestos.Retenciones = new ComprobanteImpuestosRetencion[0];
                return;
            }

            if (this.comprobante.Impuestos == null)
            {
                this.comprobante.Impuestos = new ComprobanteImpuestos();
                this.comprobante.Impuestos.Retenciones = new ComprobanteImpuestosRetencion[0];
                return;
            }

            if (this.comprobante.Impuestos.Retenciones == null)
            {
                this.comprobante.Impuestos.Retenciones = new ComprobanteImpuestosRetencion[0];
            }
        }
        /// <summary>
        /// Verifica que exista la instancia de los impuestos trasladados.
        /// </summary>
        private void VerificaInstanciaImpuestosTrasladados()
        {
            // Creates Impuestos with an empty Traslados array, under the same rule as retentions.
            if (this.comprobante == null)
            {
                this.comprobante = new Comprobante32();
                this.comprobante.Impuestos = new ComprobanteImpuestos();
                this.comprobante.Impuestos.Traslados = new ComprobanteImpuestosTraslado[0];
                return;
            }

            if (this.comprobante.Impuestos == null)
            {
                this.comprobante.Impuestos = new ComprobanteImpuestos();
                this.comprobante.Impuestos.Traslados = new ComprobanteImpuestosTraslado[0];
                return;
            }

            if (this.comprobante.Impuestos.Traslados == null)
            {
                this.comprobante.Impuestos.Traslados = new ComprobanteImpuestosTraslado[0];
            }
        }

        #endregion

        #region Metodos Interfaz

        /// <summary>
        /// Aplica los datos de el emisor aunque los datos son obligatorios se permite el dato NULL que no es aplicado.
        /// </summary>
        /// <param name="razonSocial">Razón social de el emisor.</param>
        /// <param name="rfc">RFC de el emisor.</param>
        public void AplicarEmisor(string razonSocial, string rfc)
        {
            // Both values are assigned as given, including null or empty, so this call can clear a
            // name or RFC set earlier.
            this.VerificaInstanciaEmisor();

            this.comprobante.Emisor.nombre = razonSocial;
            this.comprobante.Emisor.rfc = rfc;
        }
        /// <summary>
        /// Aplica los datos de comprobante.
        /// </summary>
        /// <param name="numCtaPago">Numero de cuenta de el comprobante, en caso de no requirirse pasar Null o vacio.</param>
        /// <param name="lugarExpedicion">Lugar de expedición del comprabante.</param>
        /// <param name="metodoPago">Método de pago por el cual se hacer el pago.</param>
        /// <param name="tipoComprobante">Tipo de comprobante.</param>
        /// <param name="moneda">Moneda del comprobante.</param>
        /// <param name="formaPago">Forma de pago.</param>
        /// <param name="fecha">Fecha de el documento.</param>
        /// <param name="serie">Serie del documento.</param>
        /// <param name="folio">Folio del documento.</param>
        /// <param name="total">Total.</param>
        /// <param name="subtotal">Subtotal.</param>
        /// <param name="descuento">Descuento.</param>
        /// <param name="TipoDeCambio">Tipo de cambio.</param>
        public void AplicarComprobante(string numCtaPago, string lugarExpedicion, string metodoPago, string tipoComprobante, string moneda, string formaPago, DateTime fecha, string serie, string folio, decimal total, decimal subtotal, decimal descuento, string TipoDeCambio)
        {
            // Text parameters that are null or empty are skipped and keep any earlier value, while
            // fecha, total, subtotal and descuento are assigned on every call.
            this.VerificaInstanciaComprobante();

            if (!string.IsNullOrEmpty(numCtaPago))
            {
                this.comprobante.NumCtaPago = numCtaPago;
            }

            if (!string.IsNullOrEmpty(lugarExpedicion))
            {
                this.comprobante.LugarExpedicion = lugarExpedicion;

            }

            if (!string.IsNullOrEmpty(metodoPago))
            {
                this.comprobante.metodoDePago = metodoPago;
            }
            if (!string.IsNullOrEmpty(tipoComprobante))
            {
                // The type goes through the parser that falls back to ingreso for unknown text.
                this.comprobante.tipoDeComprobante = ObtieneTipoDeComprobante(tipoComprobante);
            }

            if (!string.IsNullOrEmpty(moneda))
            {
                this.comprobante.Moneda = moneda;
            }

            if (!string.IsNullOrEmpty(formaPago))
            {
                this.comprobante.formaDePago = formaPago;
            }

            // The date is stored exactly as passed; no rounding or time zone conversion happens
            // here.
            this.comprobante.fecha = fecha;

            if (!string.IsNullOrEmpty(serie))
            {
                this.comprobante.serie = serie;
            }

            if (!string.IsNullOrEmpty(folio))
            {
                this.comprobante.folio = folio;
            }

            // Totals are stored as given; nothing here checks them against the concepts or taxes.
            this.comprobante.total = total;
            this.comprobante.subTotal = subtotal;
            this.comprobante.descuento = descuento;

            // descuentoSpecified is only ever set to true here, so applying 10 and later 0 leaves
            // descuento at 0 with the flag still true.
            if (0 < descuento)
            {
                this.comprobante.descuentoSpecified = true;
            }

            // The exchange rate is kept as text, exactly as the caller formatted it.
            if (!string.IsNullOrEmpty(TipoDeCambio))
            {
                this.comprobante.TipoCambio = TipoDeCambio;
            }
        }
        /// <summary>
        /// Aplica los datos del domicilio fiscal aunque los datos son obligatorios se permite el dato NULL que no es aplicado.
        /// </summary>
        /// <param name="codigoPostal">Código postal de el domicilio.</param>
        /// <param name="pais">País de el domicilio.</param>
        /// <param name="estado">Estado de el domicilio.</param>
        /// <param name="municipio">Municipio de el domicilio.</param>
        /// <param name="colonia">Colonia de el domicilio.</param>
        /// <param name="noInterior">Número interior de el domicilio.</param>
        /// <param name="noExterior">Número exterior de el domicilio.</param>
        /// <param name="calle">Calle de el domicilio.</param>
        /// <param name="localidad">Localidad de un domicilio</param>
        /// <param name="referencia">Referencia de domicilio</param>
        public void AplicarEmisorDomicilioFiscal(string codigoPostal, string pais, string estado, string municipio, string colonia, string noInterior, string noExterior, string calle, string localidad, string referencia)
        {
            // Each part is applied only when it is non-empty, so passing null keeps an earlier
            // value and a field cannot be cleared through this method.
            this.VerificaInstanciaEmisorDomicilioFiscal();

            if (!string.IsNullOrEmpty(codigoPostal))
            {
                this.comprobante.Emisor.DomicilioFiscal.codigoPostal = codigoPostal;
            }
            if (!string.IsNullOrEmpty(pais))
            {
                this.comprobante.Emisor.DomicilioFiscal.pais = pais;
            }
            if (!string.IsNullOrEmpty(estado))
            {
                this.comprobante.Emisor.DomicilioFiscal.estado = estado;
            }
            if (!string.IsNullOrEmpty(municipio))
            {
                this.comprobante.Emisor.DomicilioFiscal.municipio = municipio;
            }

            if (!string.IsNullOrEmpty(colonia))
            {
                this.comprobante.Emisor.DomicilioFiscal.colonia = colonia;
            }

            if (!string.IsNullOrEmpty(noInterior))
            {
                this.comprobante.Emisor.DomicilioFiscal.noInterior = noInterior;
            }

            if (!string.IsNullOrEmpty(noExterior))
            {
                this.comprobante.Emisor.DomicilioFiscal.noExterior = noExterior;
            }

            if (!string.IsNullOrEmpty(calle))
            {
                this.comprobante.Emisor.DomicilioFiscal.calle = calle;
            }

            if (!string.IsNullOrEmpty(localidad))
            {
                this.comprobante.Emisor.DomicilioFiscal.localidad = localidad;
            }

            if (!string.IsNullOrEmpty(referencia))
            {
                this.comprobante.Emisor.DomicilioFiscal.referencia = referencia;
            }

        }
        /// <summary>
        /// Aplica los datos de expedido en aunque los datos son obligatorios se permite el dato NULL que no es aplicado.
        /// </summary>
        /// <param name="codigoPostal">Código postal de el lugar de expedición.</param>
        /// <param name="pais">País de el lugar de expedición.</param>
        /// <param name="estado">Estado de el lugar de expedición.</param>
        /// <param name="municipio">Municipio de el lugar de expedición.</param>
        /// <param name="colonia">Colonia de el lugar de expedición.</param>
        /// <param name="noInterior">Número interior de el lugar de expedición.</param>
        /// <param name="noExterior">Número exterior de el lugar de expedición.</param>
        /// <param name="calle">Calle de el lugar de expedición.</param>
        /// <param name="localidad">Localidad de el lugar de expedición.</param>
        /// <param name="referencia">Referencia de el lugar de expedición.</param>
        public void AplicarEmisorExpedidoEn(string codigoPostal, string pais, string estado, string municipio, string colonia, string noInterior, string noExterior, string calle, string localidad, string referencia)
        {
            // Same rule as the fiscal address: only non-empty values overwrite the expedition
            // address fields.
            this.VerificaInstanciaEmisorExpedidoEn();

            if (!string.IsNullOrEmpty(codigoPostal))
            {
                this.comprobante.Emisor.ExpedidoEn.codigoPostal = codigoPostal;
            }
            if (!string.IsNullOrEmpty(pais))
            {
                this.comprobante.Emisor.ExpedidoEn.pais = pais;
            }
            if (!string.IsNullOrEmpty(estado))
            {
                this.comprobante.Emisor.ExpedidoEn.estado = estado;
            }
            if (!string.IsNullOrEmpty(municipio))
            {
                this.comprobante.Emisor.ExpedidoEn.municipio = municipio;
            }

            if (!string.IsNullOrEmpty(colonia))
            {
                this.comprobante.Emisor.ExpedidoEn.colonia = colonia;
            }

            if (!string.IsNullOrEmpty(noInterior))
            {
                this.comprobante.Emisor.ExpedidoEn.noInterior = noInterior;
            }

            if (!string.IsNullOrEmpty(noExterior))
            {
                this.comprobante.Emisor.ExpedidoEn.noExterior = noExterior;
            }

            if (!string.IsNullOrEmpty(calle))
            {
                this.comprobante.Emisor.ExpedidoEn.calle = calle;
            }

            if (!string.IsNullOrEmpty(localidad))
            {
                this.comprobante.Emisor.ExpedidoEn.localidad = localidad;
            }

            if (!string.IsNullOrEmpty(referencia))
            {
                this.comprobante.Emisor.ExpedidoEn.referencia = referencia;
            }
        }

        /// <summary>
        /// Aplica el regimen fiscal.
        /// </summary>
        /// <param name="nombreRegimen">Nombre de el regimen.</param>
        public void AplicarEmisorRegimenFiscal(string nombreRegimen)
        {
            // Appends one regimen entry per call; repeated calls with the same name add
            // duplicates, and an empty name adds nothing.
            this.VerificaInstanciaEmisorRegimenFiscal();

            if (!string.IsNullOrEmpty(nombreRegimen))
            {
                // Guards the ToList call below in case the array is still null at this point.
                if (null == this.comprobante.Emisor.RegimenFiscal)
                {
                    this.comprobante.Emisor.RegimenFiscal = new ComprobanteEmisorRegimenFiscal[0];
                }
                // The array is copied to a list, extended and written back, because arrays cannot
                // grow in place.
                var temp = this.comprobante.Emisor.RegimenFiscal.ToList();
                ComprobanteEmisorRegimenFiscal RegimenFiscal_ = new ComprobanteEmisorRegimenFiscal();
                RegimenFiscal_.Regimen = nombreRegimen;

                temp.Add(RegimenFiscal_);

                this.comprobante.Emisor.RegimenFiscal = temp.ToArray();
            }
        }
        /// <summary>
        /// Aplica los datos de recepción aunque los datos de el receptor son obligatorios se permite el dato NULL que no es aplicado.
        /// </summary>
        /// <param name="razonSocial">Laz¿razón social de el receptor.</param>
        /// <param name="rfc">RFC de el receptor.</param>
        public void AplicarReceptor(string razonSocial, string rfc)
        {
            // Only non-empty name and RFC are applied; GenerarDsComprobante later needs a non-null
            // rfc to build the QR text.
            this.VerificaInstanciaReceptor();

            if (!string.IsNullOrEmpty(razonSocial))
            {
                this.comprobante.Receptor.nombre = razonSocial;
            }

            if (!string.IsNullOrEmpty(rfc))
            {
                this.comprobante.Receptor.rfc = rfc;
            }
        }
        /// <summary>
        /// Aplica los datos de el domicilio de el receptor aunque los datos de el domicilio del receptor son obligatorios se permite el dato NULL que no es aplicado.
        /// </summary>
        /// <param name="codigoPostal">Código postal de el receptor.</param>
        /// <param name="pais">País de el receptor.</param>
        /// <param name="estado">Estado de el receptor.</param>
        /// <param name="municipio">Municipio de el receptor.</param>
        /// <param name="colonia">Colonia de el receptor.</param>
        /// <param name="noInterior">Número interior de el receptor.</param>
        /// <param name="noExterior">Número exterior de el receptor.</param>
        /// <param name="calle">Laz¿calle de el receptor.</param>
        /// <param name="localidad">Localidad de el receptor.</param>
        public void AplicarReceptorDomicilio(string codigoPostal, string pais, string estado, string municipio, string colonia, string noInterior, string noExterior, string calle, string localidad, string referencia)
        {
            // Only non-empty values overwrite the receptor address fields, as with the emisor
            // address.
            this.VerificaInstanciaReceptorDomicilio();
            if (!string.IsNullOrEmpty(codigoPostal))
            {
                this.comprobante.Receptor.Domicilio.codigoPostal = codigoPostal;
            }
            if (!string.IsNullOrEmpty(pais))
            {
                this.comprobante.Receptor.Domicilio.pais = pais;
            }
            if (!string.IsNullOrEmpty(estado))
            {
                this.comprobante.Receptor.Domicilio.estado = estado;
            }
            if (!string.IsNullOrEmpty(municipio))
            {
                this.comprobante.Receptor.Domicilio.municipio = municipio;
            }

            if (!string.IsNullOrEmpty(colonia))
            {
                this.comprobante.Receptor.Domicilio.colonia = colonia;
            }

            if (!string.IsNullOrEmpty(noInterior))
            {
                this.comprobante.Receptor.Domicilio.noInterior = noInterior;
            }

            if (!string.IsNullOrEmpty(noExterior))
            {
                this.comprobante.Receptor.Domicilio.noExterior = noExterior;
            }

            if (!string.IsNullOrEmpty(calle))
            {
                this.comprobante.Receptor.Domicilio.calle = calle;
            }

            if (!string.IsNullOrEmpty(localidad))
            {
                this.comprobante.Receptor.Domicilio.localidad = localidad;
            }

            if (!string.IsNullOrEmpty(referencia))
            {
                this.comprobante.Receptor.Domicilio.referencia = referencia;
            }
        }
        /// <summary>
        /// Aplica un concepto de la venta.
        /// </summary>
        /// <param name="noIdentificacion">Número de identificación</param>
        /// <param name="importe">Importe</param>
        /// <param name="valorunitario">Valor unitario</param>
        /// <param name="descripcion">Descripción</param>
        /// <param name="unidad">Unidad.</param>
        /// <param name="cantidad">Cantidad.</param>
        public void AplicarConcepto(string noIdentificacion, decimal? importe, decimal? valorunitario, string descripcion, string unidad, decimal? cantidad)
        {
            // Every call appends a new concept, even when every argument is null.
            VerificaInstanciaConceptos();

            ComprobanteConcepto nuevoConcepto = new ComprobanteConcepto();

            if (!string.IsNullOrEmpty(noIdentificacion))
            {
                nuevoConcepto.noIdentificacion = noIdentificacion;
            }

            // importe is stored as passed; it is not derived from cantidad times valorunitario.
            if (importe.HasValue)
            {
                nuevoConcepto.importe = importe.Value;
            }

            if (valorunitario.HasValue)
            {
                nuevoConcepto.valorUnitario = valorunitario.Value;
            }

            if (!string.IsNullOrEmpty(descripcion))
            {
                nuevoConcepto.descripcion = descripcion;
            }

            if (!string.IsNullOrEmpty(unidad))
            {
                nuevoConcepto.unidad = unidad;
            }

            if (cantidad.HasValue)
            {
                nuevoConcepto.cantidad = cantidad.Value;
            }

            // New concepts go to the end of the array, so their positions match the order of the
            // calls.
            var temp = this.comprobante.Conceptos.ToList();
            temp.Add(nuevoConcepto);

            this.comprobante.Conceptos = temp.ToArray();
        }
        /// <summary>
        /// Operción que aplica la información aduanal de un concepto.
        /// </summary>
        /// <param name="indiceConcepto">Indice de conceptos en el cual se aplicara la información aduanal.</param>
        /// <param name="Pedimento">Numero de pedimento.</param>
        /// <param name="Fecha">Fecha del pedimento.</param>
        /// <param name="Aduana">Aduana.</param>
        public void AplicarInformacionAduanal(int indiceConcepto, string Pedimento, DateTime Fecha, string Aduana)
        {
            // indiceConcepto counts from 1: 1 targets the first concept, and 0 or any value above
            // the number of concepts is ignored without a message.
            t_InformacionAduanera informacion_aduanal = new t_InformacionAduanera();
            if (comprobante != null && comprobante.Conceptos != null && indiceConcepto > 0 && indiceConcepto <= comprobante.Conceptos.Length)
            {

                ComprobanteConcepto conceptoX = comprobante.Conceptos.ToList().ElementAt(indiceConcepto - 1);
                if (conceptoX != null)
                {
                    List<object> items = null;

                    // Items may hold other items already, such as predial or partes; the customs
                    // record is appended after them.
                    if (conceptoX.Items == null) { items = new List<object>(); }
                    else { items = conceptoX.Items.ToList(); }

                    informacion_aduanal.numero = Pedimento;
                    informacion_aduanal.fecha = Fecha;
                    informacion_aduanal.aduana = Aduana;

                    items.Add(informacion_aduanal);

                    // GenerarDsComprobante later recognizes this item by its type name
                    // t_InformacionAduanera and fills tblAduanas from it.
                    conceptoX.Items = items.ToArray();
                }

            }
        }
        /// <summary>
        /// Operción que elimina un concepto en base a un indice.
        /// </summary>
        /// <param name="indiceConcepto">Indice de concepto a eliminar.</param>
        public void EliminarConcepto(int indiceConcepto)
        {
            // Unlike AplicarInformacionAduanal this index counts from 0: 0 removes the first
            // concept, and out-of-range values are ignored.
            if (comprobante != null && comprobante.Conceptos != null && indiceConcepto >= 0 && indiceConcepto < comprobante.Conceptos.Length)
            {
                var comprobanteConcepto = comprobante.Conceptos.ToList();
                comprobanteConcepto.RemoveAt(indiceConcepto);
                comprobante.Conceptos = comprobanteConcepto.ToArray();
            }
        }
        /// <summary>
        /// Aplica un impuesto retenido.
        /// </summary>
        /// <param name="importe">Importe en $mn</param>
        /// <param name="tipoImpuesto">Tipo de impuesto IVA a la fecha.</param>
        public void AplicarImpuestosRetenidos(decimal importe, string tipoImpuesto)
        {
            // An empty tipoImpuesto adds nothing, but the totals are still recomputed and the
            // Impuestos node is created.
            if (!string.IsNullOrEmpty(tipoImpuesto))
            {
                this.VerificaInstanciaImpuestosRetenidos();
                var impuestos = this.comprobante.Impuestos.Retenciones.ToList();
                ComprobanteImpuestosRetencion impuestoRetenido = new ComprobanteImpuestosRetencion();

                impuestoRetenido.importe = importe;
                // Unknown tax names become IVA through ObtenerImpuestroRetenido.
                impuestoRetenido.impuesto = ObtenerImpuestroRetenido(tipoImpuesto);
                impuestos.Add(impuestoRetenido);

                this.comprobante.Impuestos.Retenciones = impuestos.ToArray();
               
            }
            // A retention of 120.00 added to an existing 30.00 makes totalImpuestosRetenidos
            // 150.00.
            this.calculaImpuestos();
        }
        /// <summary>
        /// Aplica un impuesto trasladado.
        /// </summary>
        /// <param name="importe">Importe en $mn.</param>
        /// <param name="tasa">Tasa</param>
        /// <param name="tipoImpuesto">Traslado del impuesto IVA a la fecha.</param>
        public void AplicarImpuestosTrasladados(decimal importe, decimal tasa, string tipoImpuesto)
        {
            // Same rule as retentions: an empty tipoImpuesto adds nothing, while the totals are
            // still recalculated.
            if (!string.IsNullOrEmpty(tipoImpuesto))
            {
                this.VerificaInstanciaImpuestosTrasladados();

                var traslados = this.comprobante.Impuestos.Traslados.ToList();
                ComprobanteImpuestosTraslado nuevoTraslado = new ComprobanteImpuestosTraslado();

                // The rate is stored as passed; the report later prints it as "Traslados (IVA al
                // 16%)" for an IVA traslado with tasa 16.
                nuevoTraslado.tasa = tasa;
                nuevoTraslado.importe = importe;
                nuevoTraslado.impuesto = ObtenerImpuestroTrasladado(tipoImpuesto);


                traslados.Add(nuevoTraslado);

                this.comprobante.Impuestos.Traslados = traslados.ToArray();
            }
            // Recomputes totalImpuestosTrasladados over all traslados, including the one just
            // added.
            this.calculaImpuestos();
        }
        /// <summary>
        /// Método que carga un XML desde un archivo.
        /// </summary>
        /// <param name="ruta">Ruta en donde se encuentra el archivo XML.</param>
        /// <returns>Booleano indicando si el XML se cargo o no con exito.</returns>
        public bool CargarDesdeArchivoXML(string ruta)
        {
            // Replaces the current comprobante with one read from an XML file; it returns true
            // only if the file exists, can be read and deserializes into Comprobante32.
            bool result = false;
            // The comprobante is cleared before any check, so a failed load leaves it null and
            // later Aplicar* calls start from a new empty document.
            this.comprobante = null;

            if (System.IO.File.Exists(ruta))
            {
                string xmlString = string.Empty;
                try
                {
                    // Read errors are logged and leave xmlString empty, which skips the
                    // deserialization step.
                    xmlString = System.IO.File.ReadAllText(ruta);
                }
                catch (Exception ex)
                {
                    GuardaLog(Enumerators.EnumEstatusProceso.Error, "Error en el metodo CargarDesdeArchivoXML: " + ex.Message);
                }

                if (!string.IsNullOrEmpty(xmlString))
                {
                    Comprobante32 tempComprobante32_ = null;
                    try
                    {
                        // Text that is not a valid comprobante is logged and leaves the temporary
                        // object null.
                        tempComprobante32_ = Serializador.DeSerializa<Comprobante32>(xmlString);
                    }
                    catch (Exception ex)
                    {
                        GuardaLog(Enumerators.EnumEstatusProceso.Error, "Error en el metodo CargarDesdeArchivoXML, la estructura el XML es invalida: " + ex.Message);
                    }


                    if (null != tempComprobante32_)
                    {

                        this.comprobante = tempComprobante32_;
                        result = true;
                        // cargadoDesdeArchivo is set here and never reset, so every later
                        // EnviarXML on this instance follows the loaded-file naming path.
                        this.cargadoDesdeArchivo = true;
                        // The full input path is kept; EnviarXML writes copies with the same file
                        // name and may delete this source afterwards.
                        this.NombreArchivoXML = ruta;
                        GuardaLog(Enumerators.EnumEstatusProceso.MetodoCompletado, string.Format("En el metodo CargarDesdeArchivoXML el archivo {0} se cargo correctamente", ruta));
                    }
                }
            }
            else
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("El archivo XML que se intenta cargar no existe: {0}", ruta));
            }

            return result;
        }
        /// <summary>
        /// Método donde se convertira en XML el objeto aplicado de el comprobante.
        /// </summary>
        /// <returns>El XML en string.</returns>
        public string Comprobante_A_Xml()
        {
            // Serializes the comprobante and caches the text in XMLComprobante; if serialization
            // throws, the empty string is returned and the cached value keeps its previous
            // content.
            string result = string.Empty;
            try
            {
                this.VerificaInstanciaComprobante();

                // Empty Retenciones or Traslados arrays are nulled so the serializer leaves out
                // empty tax elements; the next AplicarImpuestos* call recreates them through the
                // VerificaInstancia* helpers.
                if (this.comprobante.Impuestos != null)
                {
                    if (this.comprobante.Impuestos.Retenciones != null && 0 == this.comprobante.Impuestos.Retenciones.Length)
                    {
                        this.comprobante.Impuestos.Retenciones = null;
                    }

                    if (this.comprobante.Impuestos.Traslados != null && 0 == this.comprobante.Impuestos.Traslados.Length)
                    {
                        this.comprobante.Impuestos.Traslados = null;
                    }
                }

                // SerializaComprobante is used instead of the plain Serializa, so any
                // comprobante-specific output handling lives in that helper.
                result = Serializador.SerializaComprobante<Comprobante32>(comprobante);


                this._xmlfinal = result;
            }
            catch
            {

            }
            return result;
        }
        /// <summary>
        /// Envía el comprobante al PAC para su timbrado.
        /// </summary>
        /// <returns>Booleano indicando el estatus de la operción.</returns>
        public bool EnviarXML()
        {
            #region Validaciones previas al Timbrado.

            // Runs the full stamping flow: checks, certificate load, sealing, optional validation,
            // web service call, TFD insertion, XML output and optional PDF. The result is true
            // once the service returns a non-null acuse, even if TFD handling or file writing
            // fails later.
            bool EnviaXML = false;
            GuardaLog(Enumerators.EnumEstatusProceso.ProcesoIniciado, string.Format("Proceso de envio de XML Iniciado...", ""));

            // Each missing setting returns false after a log entry; MensajeError is not set for
            // these early exits.
            if (Guid.Empty == this.Id_Integrador)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El Id_Integrador no puede ser null.");
                return false;
            }
            if (string.IsNullOrEmpty(this.WsUsuario))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El usuario del Servicio web es nulo o vacio.");
                return false;
            }
            if (string.IsNullOrEmpty(this.WsContraseña))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "La contraseña del Servicio web es nula o vacia.");
                return false;
            }

            // The certificate is reloaded from disk on every send, and sealing runs only if the
            // load succeeded.
            if (!CargaCertificado() || !AplicarSelloComprobante())
            {
                return false;
            }

            // Validation runs after sealing, so the validated XML already contains sello,
            // noCertificado and certificado.
            if (this.BitValidaAntesDeEnviar)
            {
                if (!ValidaEstructuraXMLAntesEnviar())
                {
                    return false;
                }
            }

            #endregion
            ioIntegradorCFDI ws = new ioIntegradorCFDI();

            try
            {

                IOAcuseTimbradoCfdi acuseObj = null;


                GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, "Enviando el CFDI a el PAC (Proveedor Autorizado de Certificación)...");


                // Comprobante_A_Xml is called inline, so XMLComprobante holds exactly the text
                // sent to the service.
                if (this.ModoProduccion)
                {
                    acuseObj = ws.ObtenerTFD(this.Id_Integrador, this.WsUsuario, this.WsContraseña, Comprobante_A_Xml(), this.Id_Cliente);
                }
                else
                {
                    acuseObj = ws.ObtenerTFDPrueba(this.Id_Integrador, this.WsUsuario, this.WsContraseña, Comprobante_A_Xml(), this.Id_Cliente);
                }

                if (acuseObj != null)
                {
                    // Success is counted as soon as any acuse arrives, before the TFD is parsed.
                    EnviaXML = true;
                    #region Generamos la cadena original de el TFD
                    //Validamos la cadena original.
                    string rutaXslt_TFD_1_0 = this.comprobante.RutaArchivosXsdXslt + @"sat\archivos\TFD\1.0\cadenaoriginal_TFD_1_0.xslt";

                    try
                    {
                        // The XSLT path is built under RutaArchivosXsdXslt whatever BitXsltLocal
                        // says; a failure here only produces a warning and leaves
                        // CadenaOriginalTFD with its previous value.
                        this.CadenaOriginalTFD = Utiles.obtieneCadenaOriginal(acuseObj.Xml, rutaXslt_TFD_1_0);
                    }
                    catch (Exception ex)
                    {
                        GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, "No se pudo generar la cadena original: " + ex.Message);
                    }

                    #endregion



                    try
                    {
                        //Notificamos el metodo.
                        if (this.OnEnviadoPAC != null)
                        {
                            // Exceptions thrown by subscribers are swallowed, so a failing handler
                            // cannot stop the rest of the flow.
                            this.OnEnviadoPAC(this, Enumerators.EnumEstatusProceso.Mensaje, "TFD enviado al PAC Correctamente.");
                        }
                    }
                    catch { }
                    #region Tratamiento de el timbre fiscal digital.

                    try
                    {
                        // A TFD that fails to deserialize is ignored here, and the block below is
                        // then skipped unless tfdObjeto still holds a value.
                        tfdObjeto = Serializador.DeSerializa<TimbreFiscalDigital>(acuseObj.Xml);
                    }
                    catch { }
                    if (tfdObjeto != null)
                    {
                        tfdXml = acuseObj.Xml;
                        acuseRecepcion = acuseObj.XmlAcuse;
                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, string.Format("Respuesta del PAC recibida correctamente, el CFDI fué Generado con exito UUID: {0}", tfdObjeto.UUID.ToString().ToUpper()));

                        // After this call the comprobante contains the TFD, so every serialization
                        // below produces the stamped XML.
                        insertaTFDAlComprobante(acuseObj.Xml);

                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, "El XML del TFD se insertó en el comprobante correctamente.");

                        #region Aplicacion de nombre de archivo a el XML generado.

                        // A comprobante loaded from a file keeps its original file name; one built
                        // in memory gets a name from NomenclaturaArchivoXMLGenerado.
                        if (this.cargadoDesdeArchivo)
                        {
                            if (null != this.RutasDestino && 0 < this.RutasDestino.Count())
                            {
                                // Serialized once and written unchanged to every destination.
                                string xmlSalida = this.Comprobante_A_Xml();

                                foreach (string rutaDestino_ in this.RutasDestino)
                                {
                                    // Each destination becomes a full path with a trailing
                                    // backslash plus the source file name: destination "out" and
                                    // source "C:\in\f1.xml" give "<current directory>\out\f1.xml".
                                    string rutaArchivoFinal_ = Path.GetFullPath(rutaDestino_);
                                    if (!rutaArchivoFinal_.EndsWith(@"\"))
                                    {
                                        rutaArchivoFinal_ += @"\";
                                    }

                                    rutaArchivoFinal_ += Path.GetFileName(NombreArchivoXML);
                                    try
                                    {
                                        // A failed write to one destination is logged and the loop
                                        // continues with the next one.
                                        File.WriteAllText(rutaArchivoFinal_, xmlSalida);
                                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje,
                                            string.Format("Archivo XML '{0}' generado con exito en {1}", Path.GetFileName(NombreArchivoXML),
                                                Path.GetDirectoryName(rutaArchivoFinal_)));
                                    }
                                    catch (Exception ex)
                                    {
                                        GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo XML '{0}' a {1} error: {2}"
                                            , this.NombreArchivoXML, rutaArchivoFinal_,
                                            ex.Message));
                                    }
                                }
                                ///Eliminabamos el archivo fuente si el timbre fue correcto.
                                if (this.BitEliminarFuenteProcesoCorrecto && File.Exists(NombreArchivoXML)
                                    && !this.RutasDestino.Any(r => string.Equals(Path.Combine(Path.GetFullPath(r), Path.GetFileName(NombreArchivoXML)), Path.GetFullPath(NombreArchivoXML), StringComparison.OrdinalIgnoreCase)))
                                {
                                    // The source is deleted only when
                                    // BitEliminarFuenteProcesoCorrecto is set, the file still
                                    // exists and no destination resolves, ignoring case, to the
                                    // same path, so a copy written over the source itself is not
                                    // deleted.
                                    try
                                    {
                                        File.Delete(NombreArchivoXML);
                                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, string.Format("El Archivo XML de Origen '{0}' se elimino con exito.", this.NombreArchivoXML));
                                    }
                                    catch (Exception ex)
                                    {
                                        GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo eliminar el archivo XML de origen '{0}' error: {1}", this.NombreArchivoXML, ex.Message));
                                    }
                                }
                            }
                            else
                            {
                                // Without destinations nothing is written, but the method still
                                // returns true because the stamping itself succeeded.
                                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo XML {0} por que no se especifico ninguna ruta de destino.", this.NombreArchivoXML));
                            }
                        }
                        else
                        {
                            try
                            {
                                // The generated name applies only when at least one destination
                                // exists; otherwise an error is logged and no file is written.
                                if (this.RutasDestino != null && 0 < this.RutasDestino.Count())
                                {
                                    string nomenclaturaArchivoXML = this.NomenclaturaArchivoXMLGenerado;
                                    // The date tokens are zero-padded here and "#" becomes the
                                    // upper-case UUID, so "#_yyyy-MM-dd.xml" yields
                                    // "<UUID>_<year>-<MM>-<dd>.xml"; without the flag the pattern
                                    // is used as the literal file name.
                                    if (this.nomenclaturaAplicarFormato)
                                    {
                                        nomenclaturaArchivoXML = this.NomenclaturaArchivoXMLGenerado.Replace("yyyy", DateTime.Now.ToString("yyyy"));
                                        nomenclaturaArchivoXML = nomenclaturaArchivoXML.Replace("MM", DateTime.Now.ToString("MM"));
                                        nomenclaturaArchivoXML = nomenclaturaArchivoXML.Replace("dd", DateTime.Now.ToString("dd"));
                                        nomenclaturaArchivoXML = nomenclaturaArchivoXML.Replace("#", tfdObjeto.UUID.ToUpper());
                                    }

                                    // NombreArchivoXML is overwritten with the generated name,
                                    // which the PDF step below reuses.
                                    this.NombreArchivoXML = nomenclaturaArchivoXML;

                                    string xmlSalida = this.Comprobante_A_Xml();

                                    foreach (string rutaDestino_ in this.RutasDestino)
                                    {
                                        string rutaArchivoFinal_ = Path.GetFullPath(rutaDestino_);
                                        if (!rutaArchivoFinal_.EndsWith(@"\"))
                                        {
                                            rutaArchivoFinal_ += @"\";
                                        }

                                        // Only the file name part of the generated name is used,
                                        // so folder parts inside the pattern are dropped.
                                        rutaArchivoFinal_ += Path.GetFileName(NombreArchivoXML);
                                        try
                                        {
                                            File.WriteAllText(rutaArchivoFinal_, xmlSalida);
                                            GuardaLog(Enumerators.EnumEstatusProceso.Mensaje,
                                                string.Format("Archivo XML '{0}' generado con exito en {1}", Path.GetFileName(NombreArchivoXML),
                                                    Path.GetDirectoryName(rutaArchivoFinal_)));
                                        }
                                        catch (Exception ex)
                                        {
                                            GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo XML '{0}' a {1} error: {2}"
                                                , this.NombreArchivoXML, rutaArchivoFinal_,
                                                ex.Message));
                                        }
                                    }

                                }
                                else
                                {
                                    GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo XML {0} por que no se especifico ninguna ruta de destino.", this.NombreArchivoXML));
                                }
                            }
                            catch (Exception ex)
                            {
                                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo generar el archivo XML '{0}' error: {1}"
                                    , this.NombreArchivoXML, ex.Message));
                            }
                        }
                        #endregion

                        #region Generamos el PDF.
                        if (BitGenerarPDF)
                        {
                            // true marks the document as not cancelled, leaving the Estatus column
                            // empty; the dataset is kept in this.ds because GeneraStreamPDF and
                            // its subreport handler read it from there.
                            dsComprobante dsC = GenerarDsComprobante(true);
                            this.ds = dsC;

                            // Rendered once; the same bytes are written to every destination.
                            byte[] bytesReporte = this.GeneraStreamPDF();
                            if (bytesReporte != null)
                            {
                                foreach (string rutaDestino_ in this.RutasDestino)
                                {
                                    string rutaArchivoFinal_ = Path.GetFullPath(rutaDestino_);
                                    if (!rutaArchivoFinal_.EndsWith(@"\"))
                                    {
                                        rutaArchivoFinal_ += @"\";
                                    }

                                    rutaArchivoFinal_ += Path.GetFileName(NombreArchivoXML);

                                    // The PDF takes the XML name with its extension replaced, so
                                    // "f1.xml" becomes "f1.pdf" and a name without an extension
                                    // gets ".pdf" appended.
                                    string extension = System.IO.Path.GetExtension(rutaArchivoFinal_) ?? string.Empty;
                                    if (!string.IsNullOrEmpty(extension))
                                    {
                                        rutaArchivoFinal_ = rutaArchivoFinal_.Replace(extension, ".pdf");
                                    }
                                    else
                                    {
                                        rutaArchivoFinal_ += ".pdf";
                                    }

                                    try
                                    {
                                        // A failed PDF write is logged per destination; the XML
                                        // copy already written there is kept.
                                        File.WriteAllBytes(rutaArchivoFinal_, bytesReporte);
                                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje,
                                            string.Format("Archivo PDF '{0}' generado con exito en {1}", Path.GetFileName(rutaArchivoFinal_),
                                                Path.GetDirectoryName(rutaArchivoFinal_)));
                                    }
                                    catch (Exception ex)
                                    {
                                        GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo PDF '{0}' a {1} error: {2}"
                                            , Path.GetFileName(this.NombreArchivoXML), rutaArchivoFinal_,
                                            ex.Message));
                                    }
                                }
                            }
                        }
                        #endregion


                    }

                    #endregion
                }
                else
                {
                    // A null answer from the service logs a warning, and the method returns false.
                    GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, "El Servicio web de timbrado regreso un null al enviar el XML.");
                }
            }
            catch (SoapException ex)
            {
                // SOAP faults from the PAC are translated into a readable message that goes to the
                // log and to MensajeError.
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
                this.MensajeError = manejador.MensajeError;
            }
            catch (Exception ex)
            {
                // Any other exception, including file or serialization errors inside the try
                // block, is logged and stored in MensajeError; EnviaXML keeps whatever value it
                // had reached.
                GuardaLog(Enumerators.EnumEstatusProceso.Error, ex.Message);
                this.MensajeError = ex.Message;
            }

            return EnviaXML;
        }
        /// <summary>
        /// Método que envia el XML previamente aplicado en la propiedad comprobante y devuelve la respuesta sobre el estatus de dicho proceso.
        /// </summary>
        /// <param name="guardarConNumeroReferencia">En caso de necesito se pasa el numero de referencia, caso contrario se pasa como vacio.</param>
        /// <returns>Booleano confirmatando el envio de dicho XML.</returns>
        public bool EnviarXML(string guardarConNumeroReferencia)
        {
            #region Validaciones previas al Timbrado.

            // Same flow as EnviarXML(), except that in production the comprobante is sent with a
            // caller reference and the PAC returns the whole stamped comprobante, from which the
            // TFD is taken before the shared post-processing.
            bool EnviaXML = false;
            GuardaLog(Enumerators.EnumEstatusProceso.ProcesoIniciado, string.Format("Proceso de envio de XML Iniciado...", ""));

            // Id_Integrador is still required here, although the production call below does not
            // send it.
            if (Guid.Empty == this.Id_Integrador)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El Id_Integrador no puede ser null.");
                return false;
            }
            if (string.IsNullOrEmpty(this.WsUsuario))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El usuario del Servicio web es nulo o vacio.");
                return false;
            }
            if (string.IsNullOrEmpty(this.WsContraseña))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "La contraseña del Servicio web es nula o vacia.");
                return false;
            }

            // As in the other overload, the certificate is reloaded and the comprobante resealed
            // on every call.
            if (!CargaCertificado() || !AplicarSelloComprobante())
            {
                return false;
            }

            if (this.BitValidaAntesDeEnviar)
            {
                if (!ValidaEstructuraXMLAntesEnviar())
                {
                    return false;
                }
            }

            #endregion

            ioIntegradorCFDI ws = new ioIntegradorCFDI();

            try
            {
                IOAcuseTimbradoCfdi acuseObj = null;


                #region Envio de el XML para timbrado.

                GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, "Enviando el CFDI a el PAC (Proveedor Autorizado de Certificación)...");

                if (this.ModoProduccion)
                {
                    // Production mode sends the reference but not Id_Integrador; the returned
                    // acuse holds the whole comprobante XML rather than only the TFD.
                    acuseObj = ws.obtenerCFDIconReferencia(this.WsUsuario, this.WsContraseña, Comprobante_A_Xml(), guardarConNumeroReferencia, this.Id_Cliente);
                }
                else
                {
                    // Test mode ignores guardarConNumeroReferencia and makes the same call as the
                    // other overload.
                    acuseObj = ws.ObtenerTFDPrueba(this.Id_Integrador, this.WsUsuario, this.WsContraseña, Comprobante_A_Xml(), this.Id_Cliente);
                }
                #endregion

                if (acuseObj != null)
                {
                    #region Corregimos el problema del FinKok.

                    // Only production responses need the TFD taken out of the returned
                    // comprobante; test responses already carry the TFD itself.
                    if (this.ModoProduccion)
                    {
                        XmlDocument comprobanteDocument = new XmlDocument();
                        comprobanteDocument.XmlResolver = null;
                        // Loaded with XmlResolver null so no external resources are fetched; the
                        // deserialization on the next line is what the code below uses.
                        comprobanteDocument.LoadXml(acuseObj.Xml);
                        DllTimbreCFDI.Version32.Comprobante32 comprobanteX = Serializador.DeSerializa<DllTimbreCFDI.Version32.Comprobante32>(acuseObj.Xml);

                        XmlElement TFD = null;
                        TimbreFiscalDigital timbre = null;
                        if (null != comprobanteX.Complemento && null != comprobanteX.Complemento.Any && 0 < comprobanteX.Complemento.Any.Count())
                        {
                            // SingleOrDefault throws when more than one element has this name;
                            // that exception lands in the generic catch and is logged.
                            TFD = comprobanteX.Complemento.Any.SingleOrDefault(p => p.Name.ToLower() == "tfd:timbrefiscaldigital");
                            if (TFD != null)
                            {
                                timbre = Serializador.DeSerializa<TimbreFiscalDigital>(TFD.OuterXml);
                            }
                        }

                        // The acuse XML is replaced only when a TFD was found and parsed, so the
                        // rest of the method works on the TFD just as in the other overload.
                        if (null != timbre)
                        {
                            acuseObj.Xml = TFD.OuterXml;
                        }
                    }

                    #endregion

                    // As in the other overload, success is counted before the TFD is parsed.
                    EnviaXML = true;

                    #region Generamos la cadena original de el TFD
                    //Validamos la cadena original.
                    string rutaXslt_TFD_1_0 = this.comprobante.RutaArchivosXsdXslt + @"sat\archivos\TFD\1.0\cadenaoriginal_TFD_1_0.xslt";

                    try
                    {
                        // Built from acuseObj.Xml, which by now holds only the TFD element in
                        // production mode.
                        this.CadenaOriginalTFD = Utiles.obtieneCadenaOriginal(acuseObj.Xml, rutaXslt_TFD_1_0);
                    }
                    catch (Exception ex)
                    {
                        GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, "No se pudo generar la cadena original: " + ex.Message);
                    }

                    #endregion

                    try
                    {
                        //Notificamos el metodo.
                        if (this.OnEnviadoPAC != null)
                        {
                            // Subscriber exceptions are swallowed here too.
                            this.OnEnviadoPAC(this, Enumerators.EnumEstatusProceso.Mensaje, "TFD enviado al PAC Correctamente.");
                        }
                    }
                    catch { }

                    #region Tratamiento de el timbre fiscal digital.
                    try
                    {
                        // Parses the TFD that was extracted above, or the test response as
                        // returned.
                        tfdObjeto = Serializador.DeSerializa<TimbreFiscalDigital>(acuseObj.Xml);
                    }
                    catch { }

                    if (tfdObjeto != null)
                    {
                        tfdXml = acuseObj.Xml;
                        acuseRecepcion = acuseObj.XmlAcuse;
                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, string.Format("Respuesta del PAC recibida correctamente, el CFDI fué Generado con exito UUID: {0}", tfdObjeto.UUID.ToString().ToUpper()));

                        // Inserts the TFD before any existing complementos of the locally built
                        // comprobante, not of the copy returned by the PAC.
                        insertaTFDAlComprobante(acuseObj.Xml);

                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, "El XML del TFD se insertó en el comprobante correctamente.");

                        #region Aplicacion de nombre de archivo a el XML generado.

                        // Same naming rule as the other overload: loaded files keep their name,
                        // in-memory comprobantes get the nomenclature.
                        if (this.cargadoDesdeArchivo)
                        {
                            if (null != this.RutasDestino && 0 < this.RutasDestino.Count())
                            {
                                // The stamped XML is serialized once for all destinations.
                                string xmlSalida = this.Comprobante_A_Xml();

                              

                                foreach (string rutaDestino_ in this.RutasDestino)
                                {
                                    string rutaArchivoFinal_ = Path.GetFullPath(rutaDestino_);
                                    if (!rutaArchivoFinal_.EndsWith(@"\"))
                                    {
                                        rutaArchivoFinal_ += @"\";
                                    }

                                    // Destination folder plus the original file name, resolved to
                                    // a full path.
                                    rutaArchivoFinal_ += Path.GetFileName(NombreArchivoXML);
                                    try
                                    {
                                        File.WriteAllText(rutaArchivoFinal_, xmlSalida);
                                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje,
                                            string.Format("Archivo XML '{0}' generado con exito en {1}", Path.GetFileName(NombreArchivoXML),
                                                Path.GetDirectoryName(rutaArchivoFinal_)));
                                    }
                                    catch (Exception ex)
                                    {
                                        GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo XML '{0}' a {1} error: {2}"
                                            , this.NombreArchivoXML, rutaArchivoFinal_,
                                            ex.Message));
                                    }
                                }
                                ///Eliminabamos el archivo fuente si el timbre fue correcto.
                                if (this.BitEliminarFuenteProcesoCorrecto && File.Exists(NombreArchivoXML)
                                    && !this.RutasDestino.Any(r => string.Equals(Path.Combine(Path.GetFullPath(r), Path.GetFileName(NombreArchivoXML)), Path.GetFullPath(NombreArchivoXML), StringComparison.OrdinalIgnoreCase)))
                                {
                                    // Same deletion rule as the other overload: the source is
                                    // never removed when a destination points back at it.
                                    try
                                    {
                                        File.Delete(NombreArchivoXML);
                                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, string.Format("El Archivo XML de Origen '{0}' se elimino con exito.", this.NombreArchivoXML));
                                    }
                                    catch (Exception ex)
                                    {
                                        GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo eliminar el archivo XML de origen '{0}' error: {1}", this.NombreArchivoXML, ex.Message));
                                    }
                                }
                            }
                            else
                            {
                                // With no destinations nothing is written, but the method still
                                // returns true.
                                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo XML {0} por que no se especifico ninguna ruta de destino.", this.NombreArchivoXML));
                            }
                        }
                        else
                        {
                            try
                            {
                                if (this.RutasDestino != null && 0 < this.RutasDestino.Count())
                                {
                                    string nomenclaturaArchivoXML = this.NomenclaturaArchivoXMLGenerado;
                                    if (this.nomenclaturaAplicarFormato)
                                    {
                                        // Zero-padded date and the upper-case UUID replace the
                                        // tokens, as in the other overload.
                                        nomenclaturaArchivoXML = this.NomenclaturaArchivoXMLGenerado.Replace("yyyy", DateTime.Now.ToString("yyyy"));
                                        nomenclaturaArchivoXML = nomenclaturaArchivoXML.Replace("MM", DateTime.Now.ToString("MM"));
                                        nomenclaturaArchivoXML = nomenclaturaArchivoXML.Replace("dd", DateTime.Now.ToString("dd"));
                                        nomenclaturaArchivoXML = nomenclaturaArchivoXML.Replace("#", tfdObjeto.UUID.ToUpper());
                                    }

                                    // The generated name is kept in NombreArchivoXML for the PDF
                                    // step.
                                    this.NombreArchivoXML = nomenclaturaArchivoXML;

                                    string xmlSalida = this.Comprobante_A_Xml();

                                    foreach (string rutaDestino_ in this.RutasDestino)
                                    {
                                        string rutaArchivoFinal_ = Path.GetFullPath(rutaDestino_);
                                        if (!rutaArchivoFinal_.EndsWith(@"\"))
                                        {
                                            rutaArchivoFinal_ += @"\";
                                        }

                                        rutaArchivoFinal_ += Path.GetFileName(NombreArchivoXML);
                                        try
                                        {
                                            File.WriteAllText(rutaArchivoFinal_, xmlSalida);
                                            GuardaLog(Enumerators.EnumEstatusProceso.Mensaje,
                                                string.Format("Archivo XML '{0}' generado con exito en {1}", Path.GetFileName(NombreArchivoXML),
                                                    Path.GetDirectoryName(rutaArchivoFinal_)));
                                        }
                                        catch (Exception ex)
                                        {
                                            GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo XML '{0}' a {1} error: {2}"
                                                , this.NombreArchivoXML, rutaArchivoFinal_,
                                                ex.Message));
                                        }
                                    }
                                }
                                else
                                {
                                    GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo XML {0} por que no se especifico ninguna ruta de destino.", this.NombreArchivoXML));
                                }
                            }
                            catch (Exception ex)
                            {
                                GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo generar el archivo XML '{0}' error: {1}"
                                    , this.NombreArchivoXML, ex.Message));
                            }
                        }
                        #endregion

                        #region Generamos el PDF.
                        if (BitGenerarPDF)
                        {
                            // Builds the report data from the stamped comprobante and keeps it in
                            // ds for the renderer.
                            dsComprobante dsC = GenerarDsComprobante(true);
                            this.ds = dsC;

                            byte[] bytesReporte = this.GeneraStreamPDF();
                            if (bytesReporte != null)
                            {
                                foreach (string rutaDestino_ in this.RutasDestino)
                                {
                                    string rutaArchivoFinal_ = Path.GetFullPath(rutaDestino_);
                                    if (!rutaArchivoFinal_.EndsWith(@"\"))
                                    {
                                        rutaArchivoFinal_ += @"\";
                                    }

                                    rutaArchivoFinal_ += Path.GetFileName(NombreArchivoXML);

                                    // The PDF shares the XML's base name with the extension
                                    // changed to ".pdf".
                                    string extension = System.IO.Path.GetExtension(rutaArchivoFinal_) ?? string.Empty;
                                    if (!string.IsNullOrEmpty(extension))
                                    {
                                        rutaArchivoFinal_ = rutaArchivoFinal_.Replace(extension, ".pdf");
                                    }
                                    else
                                    {
                                        rutaArchivoFinal_ += ".pdf";
                                    }

                                    try
                                    {
                                        File.WriteAllBytes(rutaArchivoFinal_, bytesReporte);
                                        GuardaLog(Enumerators.EnumEstatusProceso.Mensaje,
                                            string.Format("Archivo PDF '{0}' generado con exito en {1}", Path.GetFileName(rutaArchivoFinal_),
                                                Path.GetDirectoryName(rutaArchivoFinal_)));
                                    }
                                    catch (Exception ex)
                                    {
                                        GuardaLog(Enumerators.EnumEstatusProceso.Error, string.Format("No se pudo copiar el archivo PDF '{0}' a {1} error: {2}"
                                            , Path.GetFileName(this.NombreArchivoXML), rutaArchivoFinal_,
                                            ex.Message));
                                    }
                                }
                            }
                        }
                        #endregion
                    }

                    #endregion
                }
                else
                {
                    // A null answer from the service means no stamping; the method returns false.
                    GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, "El Servicio web de timbrado regreso un null al enviar el XML.");
                }
            }
            catch (SoapException ex)
            {
                // SOAP faults are decoded and stored in MensajeError as in the other overload.
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);

                this.MensajeError = manejador.MensajeError;
            }
            catch (Exception ex)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, ex.Message);
                this.MensajeError = ex.Message;
            }

            return EnviaXML;
        }
        /// <summary>
        /// Método que determina si ya fue cargado el certificado.
        /// </summary>
        /// <returns>valor FALSE no se ha cargado el certificado; valor TRUE SI se pudo cargar el certificado.</returns>
        public bool TieneCargadoCertificado()
        {
            // True after a successful load; a later failed load that passed the file and password
            // checks clears it, while an early exit in CargaCertificado does not.
            return (null != certificado);
        }
        /// <summary>
        /// Método que genera el dataset de el comprobante.
        /// </summary>
        /// <param name="estatus">Estatus de el documento, false indica que esta cancelado.</param>
        /// <returns>Objeto dataset.</returns>
        public dsComprobante GenerarDsComprobante(bool estatus)
        {


            #region Generación de el DataSet
            // Flattens the comprobante into the typed dataset used by the RDLC report: one tblCFDI
            // row, one tblConceptos row per concept with linked child rows, and tblImpuestos
            // summary rows. Emisor, Receptor, Conceptos and both RFCs must be non-null, because
            // they are dereferenced without checks.
            string letra = "";

            // The decimal total is converted to double for ImporteLetra, so 1234.56 becomes
            // "<words> Pesos 56/100 M.N.".
            letra = this.ImporteLetra((double)this.comprobante.total);

            if (!string.IsNullOrEmpty(this.comprobante.Moneda))
            {
                // For any currency other than MXN or MXP, "Pesos" is removed and "M.N." becomes
                // the currency code, so with "usd" the text ends in "56/100 USD".
                if (this.comprobante.Moneda.ToUpper() != "MXP" && this.comprobante.Moneda.ToUpper() != "MXN")
                {
                    letra = letra.Replace("Pesos", "").Replace("M.N.", this.comprobante.Moneda.ToUpper());
                }
            }

            dsComprobante dsComprobante_ = new dsComprobante();



            dsComprobante.tblCFDIRow rowCFDI = dsComprobante_.tblCFDI.NewtblCFDIRow();
            // The version is copied as text; numeric and text fields are copied as they stand,
            // with nulls replaced by empty strings only where the code uses ?? or the conditional
            // operator.
            rowCFDI.Version = comprobante.version.ToString();
            rowCFDI.Serie = comprobante.serie;
            rowCFDI.Folio = comprobante.folio;
            rowCFDI.Fecha = comprobante.fecha;

            rowCFDI.FormaDePago = comprobante.formaDePago == null ? string.Empty : comprobante.formaDePago;
            rowCFDI.NoCertificado = comprobante.noCertificado;
            rowCFDI.CondicionesDePago = comprobante.condicionesDePago == null ? string.Empty : comprobante.condicionesDePago;
            rowCFDI.SubTotal = comprobante.subTotal;
            rowCFDI.Total = comprobante.total;
            rowCFDI.Descuento = comprobante.descuento;
            rowCFDI.Moneda = comprobante.Moneda ?? string.Empty;
            rowCFDI.TipoCambio = comprobante.TipoCambio ?? string.Empty;
            rowCFDI.TipoDeComprobante = comprobante.tipoDeComprobante.ToString();
            rowCFDI.MetodoDePago = comprobante.metodoDePago;

            rowCFDI.ImporteLetra = letra;
            // An empty string marks a valid document and "Cancelado" a cancelled one.
            rowCFDI.Estatus = (estatus == true ? "" : "Cancelado");

            if (null != comprobante.Emisor.RegimenFiscal && 0 < comprobante.Emisor.RegimenFiscal.Length)
            {
                string regimen = string.Empty;
                // Regimes are joined with ", " and the trailing separator is cut at the last
                // comma: ["A", "B"] gives "A, B, ", which becomes "A, B".
                comprobante.Emisor.RegimenFiscal.ToList().ForEach(p => { regimen += p.Regimen + ", "; });

                if (regimen.Trim().EndsWith(","))
                {
                    regimen = regimen.Substring(0, regimen.LastIndexOf(","));
                }

                rowCFDI.Regimen = regimen;
            }

            // The expedition place is printed with the document date, as "<LugarExpedicion> a
            // dd-MM-yyyy".
            rowCFDI.LugarExpedicion = comprobante.LugarExpedicion + " a " + comprobante.fecha.ToString("dd-MM-yyyy");
            rowCFDI.NumCuenta = comprobante.NumCtaPago;


            // The reference to an original fiscal folio is added only when at least one of its
            // four fields is set.
            if (!string.IsNullOrEmpty(comprobante.SerieFolioFiscalOrig) || !string.IsNullOrEmpty(comprobante.FolioFiscalOrig) || DateTime.MinValue != comprobante.FechaFolioFiscalOrig || 0 != comprobante.MontoFolioFiscalOrig)
            {
                // The date goes through its sortable text form and back before formatting, and the
                // amount uses the current culture's currency format.
                rowCFDI.CfdiReferente += string.Format("Serie: {0} Folio Fiscal: {1} Fecha: {2} Monto: {3:c} ", comprobante.SerieFolioFiscalOrig, comprobante.FolioFiscalOrig, DateTime.Parse(string.Format("{0:s}", comprobante.FechaFolioFiscalOrig)), comprobante.MontoFolioFiscalOrig);
            }

            // The RFC column carries the "RFC: " prefix for printing; the QR code below reads the
            // raw rfc instead.
            rowCFDI.Emisor_RFC = "RFC: " + comprobante.Emisor.rfc;
            rowCFDI.Emisor_Nombre = comprobante.Emisor.nombre == null ? "" : comprobante.Emisor.nombre;

            #region Asignamos datos de el Emisor.

            // Without a fiscal address all Emisor_* address columns stay unset.
            if (comprobante.Emisor.DomicilioFiscal != null)
            {
                rowCFDI.Emisor_Calle = comprobante.Emisor.DomicilioFiscal.calle;
                rowCFDI.Emisor_NumExterior = string.IsNullOrEmpty(comprobante.Emisor.DomicilioFiscal.noExterior) ? "" : comprobante.Emisor.DomicilioFiscal.noExterior;
                rowCFDI.Emisor_NumInterior = (string.IsNullOrEmpty(comprobante.Emisor.DomicilioFiscal.noInterior) ? "" : comprobante.Emisor.DomicilioFiscal.noInterior);
                rowCFDI.Emisor_CP = comprobante.Emisor.DomicilioFiscal.codigoPostal ?? string.Empty;
                rowCFDI.Emisor_Pais = comprobante.Emisor.DomicilioFiscal.pais ?? string.Empty;
                rowCFDI.Emisor_Colonia = comprobante.Emisor.DomicilioFiscal.colonia ?? string.Empty;
                rowCFDI.Emisor_Estado = comprobante.Emisor.DomicilioFiscal.estado ?? string.Empty;

                rowCFDI.Emisor_Domicilio = comprobante.Emisor.DomicilioFiscal.calle;
                // The exterior number always gets its " Num Ext: " label, while the interior
                // number is appended with " - " only when present.
                rowCFDI.Emisor_Domicilio += " Num Ext: " + comprobante.Emisor.DomicilioFiscal.noExterior + (string.Empty == (comprobante.Emisor.DomicilioFiscal.noInterior ?? "") ? "" : " - " + comprobante.Emisor.DomicilioFiscal.noInterior);

                rowCFDI.Emisor_Domicilio += " Col. " + comprobante.Emisor.DomicilioFiscal.colonia + " CP " + comprobante.Emisor.DomicilioFiscal.codigoPostal;
                rowCFDI.Emisor_Domicilio += (string.Empty == (comprobante.Emisor.DomicilioFiscal.referencia ?? "") ? "" : " Referencia: " + comprobante.Emisor.DomicilioFiscal.referencia);
                rowCFDI.Emisor_Localidad = (string.Empty == (comprobante.Emisor.DomicilioFiscal.localidad ?? "") ? "" : comprobante.Emisor.DomicilioFiscal.localidad + ", ");
                // Localidad is followed by ", " only when present, then municipio, estado and pais
                // are joined with ", "; with no localidad this gives "M, E, P".
                rowCFDI.Emisor_Localidad += comprobante.Emisor.DomicilioFiscal.municipio + ", " + comprobante.Emisor.DomicilioFiscal.estado + ", " + comprobante.Emisor.DomicilioFiscal.pais;
            }


            #endregion

            #region Asignamos datos de el lugar de expedicion.
            // Without an expedition address all ExpEn and ExpedidoEn columns stay unset.
            if (comprobante.Emisor.ExpedidoEn != null)
            {
                rowCFDI.Emisor_ExpEn_CP = comprobante.Emisor.ExpedidoEn.codigoPostal ?? string.Empty;
                rowCFDI.Emisor_ExpEn_Pais = comprobante.Emisor.ExpedidoEn.pais ?? string.Empty;
                rowCFDI.Emisor_ExpEn_Estado = comprobante.Emisor.ExpedidoEn.estado ?? string.Empty;
                rowCFDI.Emisor_ExpEn_Municipio = comprobante.Emisor.ExpedidoEn.municipio ?? string.Empty;
                rowCFDI.Emisor_ExpEn_Colonia = comprobante.Emisor.ExpedidoEn.colonia ?? string.Empty;
                rowCFDI.Emisor_ExpEn_NumExterior = comprobante.Emisor.ExpedidoEn.noExterior ?? string.Empty;
                rowCFDI.Emisor_ExpEn_NumInterior = comprobante.Emisor.ExpedidoEn.noInterior ?? string.Empty;
                rowCFDI.Emisor_ExpEn_Calle = comprobante.Emisor.ExpedidoEn.calle ?? string.Empty;
                rowCFDI.Emisor_ExpEn_Localidad = comprobante.Emisor.ExpedidoEn.localidad ?? string.Empty;




                // Each part is added with its label only when non-empty, so missing parts leave no
                // stray labels.
                rowCFDI.Emisor_ExpedidoEn_Domicilio = comprobante.Emisor.ExpedidoEn.calle;
                rowCFDI.Emisor_ExpedidoEn_Domicilio += (string.Empty == (comprobante.Emisor.ExpedidoEn.noExterior ?? "") ? "" : " Num Ext: " + comprobante.Emisor.ExpedidoEn.noExterior);
                rowCFDI.Emisor_ExpedidoEn_Domicilio += (string.Empty == (comprobante.Emisor.ExpedidoEn.noInterior ?? "") ? "" : " - " + comprobante.Emisor.ExpedidoEn.noInterior);
                rowCFDI.Emisor_ExpedidoEn_Domicilio += (string.Empty == (comprobante.Emisor.ExpedidoEn.colonia ?? "") ? "" : " Col. " + comprobante.Emisor.ExpedidoEn.colonia);
                rowCFDI.Emisor_ExpedidoEn_Domicilio += (string.Empty == (comprobante.Emisor.ExpedidoEn.codigoPostal ?? "") ? "" : " CP " + comprobante.Emisor.ExpedidoEn.codigoPostal);
                rowCFDI.Emisor_ExpedidoEn_Domicilio += (string.Empty == (comprobante.Emisor.ExpedidoEn.referencia ?? "") ? "" : " Referecia: " + comprobante.Emisor.ExpedidoEn.referencia);

                rowCFDI.Emisor_ExpedidoEn_Localidad = (string.Empty == (comprobante.Emisor.ExpedidoEn.localidad ?? "") ? "" : comprobante.Emisor.ExpedidoEn.localidad);
                // A separator is added only when text precedes: municipio "M", estado "E" and pais
                // "P" with no localidad give "M, E, P".
                rowCFDI.Emisor_ExpedidoEn_Localidad += (string.Empty == (comprobante.Emisor.ExpedidoEn.municipio ?? "") ? "" : (string.Empty == rowCFDI.Emisor_ExpedidoEn_Localidad ? "" : ", ") + comprobante.Emisor.ExpedidoEn.municipio);
                rowCFDI.Emisor_ExpedidoEn_Localidad += (string.Empty == (comprobante.Emisor.ExpedidoEn.estado ?? "") ? "" : (string.Empty == rowCFDI.Emisor_ExpedidoEn_Localidad ? "" : ", ") + comprobante.Emisor.ExpedidoEn.estado);
                // The country is appended in every case, preceded by ", " only when something came
                // before it.
                rowCFDI.Emisor_ExpedidoEn_Localidad += (string.Empty == rowCFDI.Emisor_ExpedidoEn_Localidad ? "" : ", ") + comprobante.Emisor.ExpedidoEn.pais;


                // The same place data in the emisor style: municipio, estado and pais are always
                // joined with ", " even when empty.
                rowCFDI.Emisor_ExpEn_Locacion = (string.Empty == (comprobante.Emisor.ExpedidoEn.localidad ?? "") ? "" : comprobante.Emisor.ExpedidoEn.localidad + ", ");
                rowCFDI.Emisor_ExpEn_Locacion += comprobante.Emisor.ExpedidoEn.municipio + ", " + comprobante.Emisor.ExpedidoEn.estado + ", " + comprobante.Emisor.ExpedidoEn.pais;
            }
            #endregion

            #region Rellenamos TFD
            //Obtenemos el TFD para poder recuperarplos datos.
            XmlElement TFD = null;
            // The report's TFD data comes from the complemento inserted by EnviarXML or from a
            // loaded XML that already holds one.
            TimbreFiscalDigital timbre = null;
            if (null != comprobante.Complemento && null != comprobante.Complemento.Any && 0 < comprobante.Complemento.Any.Count())
            {
                // A non-empty Complemento is expected to contain exactly one
                // tfd:TimbreFiscalDigital element, whose OuterXml is parsed on the next line.
                TFD = comprobante.Complemento.Any.SingleOrDefault(p => p.Name.ToLower() == "tfd:timbrefiscaldigital");
                timbre = Serializador.DeSerializa<TimbreFiscalDigital>(TFD.OuterXml);
                // The UUID is stored in upper case, matching the log messages and the QR text.
                rowCFDI.UUID = timbre.UUID.ToUpper();
                rowCFDI.SATNoCertificado = timbre.noCertificadoSAT;
                rowCFDI.FechaTimbrado = timbre.FechaTimbrado;

            }
            #endregion


            #region Asignamos datos de el Receptor.


            // The receptor's RFC is copied without a prefix, unlike the emisor's.
            rowCFDI.Receptor_RFC = this.comprobante.Receptor.rfc;
            rowCFDI.Receptor_Nombre = string.IsNullOrEmpty(this.comprobante.Receptor.nombre) ? "" : this.comprobante.Receptor.nombre;

            // Without a receptor address the receptor address columns stay unset.
            if (null != this.comprobante.Receptor.Domicilio)
            {
                // Receptor_Domicilio is built with the same labelled-part rule as the expedition
                // address.
                rowCFDI.Receptor_Domicilio = (string.Empty == (this.comprobante.Receptor.Domicilio.calle ?? "") ? "" : this.comprobante.Receptor.Domicilio.calle);
                rowCFDI.Receptor_Domicilio += (string.Empty == (this.comprobante.Receptor.Domicilio.noExterior ?? "") ? "" : " Num Ext: " + this.comprobante.Receptor.Domicilio.noExterior);
                rowCFDI.Receptor_Domicilio += (string.Empty == (this.comprobante.Receptor.Domicilio.noInterior ?? "") ? "" : " - " + this.comprobante.Receptor.Domicilio.noInterior);
                rowCFDI.Receptor_Domicilio += (string.Empty == (this.comprobante.Receptor.Domicilio.colonia ?? "") ? "" : " Col. " + this.comprobante.Receptor.Domicilio.colonia);
                rowCFDI.Receptor_Domicilio += (string.Empty == (this.comprobante.Receptor.Domicilio.codigoPostal ?? "") ? "" : " CP " + this.comprobante.Receptor.Domicilio.codigoPostal);
                rowCFDI.Receptor_Domicilio += (string.Empty == (this.comprobante.Receptor.Domicilio.referencia ?? "") ? "" : " Referencia: " + this.comprobante.Receptor.Domicilio.referencia);
                rowCFDI.Receptor_Localidad = (string.Empty == (this.comprobante.Receptor.Domicilio.localidad ?? "") ? "" : this.comprobante.Receptor.Domicilio.localidad);
                rowCFDI.Receptor_Localidad += (string.Empty == (this.comprobante.Receptor.Domicilio.municipio ?? "") ? "" : (string.Empty == rowCFDI.Receptor_Localidad ? "" : ", ") + this.comprobante.Receptor.Domicilio.municipio);
                rowCFDI.Receptor_Localidad += (string.Empty == (this.comprobante.Receptor.Domicilio.estado ?? "") ? "" : (string.Empty == rowCFDI.Receptor_Localidad ? "" : ", ") + this.comprobante.Receptor.Domicilio.estado);
                // The composed Receptor_Localidad here is replaced a few lines below by the
                // localidad alone.
                rowCFDI.Receptor_Localidad += (string.Empty == rowCFDI.Receptor_Localidad ? "" : ", ") + this.comprobante.Receptor.Domicilio.pais;

                rowCFDI.Receptor_Calle = (string.Empty == (this.comprobante.Receptor.Domicilio.calle ?? "") ? "" : this.comprobante.Receptor.Domicilio.calle);
                // These columns use += onto whatever the new row holds, and take the raw values
                // without labels.
                rowCFDI.Receptor_NumExterior += (string.Empty == (this.comprobante.Receptor.Domicilio.noExterior ?? "") ? "" : this.comprobante.Receptor.Domicilio.noExterior);
                rowCFDI.Receptor_NumInterior += (string.Empty == (this.comprobante.Receptor.Domicilio.noInterior ?? "") ? "" : this.comprobante.Receptor.Domicilio.noInterior);
                rowCFDI.Receptor_Colonia += (string.Empty == (this.comprobante.Receptor.Domicilio.colonia ?? "") ? "" : this.comprobante.Receptor.Domicilio.colonia);
                rowCFDI.Receptor_CodigoPostal += (string.Empty == (this.comprobante.Receptor.Domicilio.codigoPostal ?? "") ? "" : this.comprobante.Receptor.Domicilio.codigoPostal);
                rowCFDI.Receptor_Referencia += (string.Empty == (this.comprobante.Receptor.Domicilio.referencia ?? "") ? "" : this.comprobante.Receptor.Domicilio.referencia);
                // From here on Receptor_Localidad holds only the localidad.
                rowCFDI.Receptor_Localidad = (string.Empty == (this.comprobante.Receptor.Domicilio.localidad ?? "") ? "" : this.comprobante.Receptor.Domicilio.localidad);

                // municipio, estado and pais get a leading ", " only when a localidad is present:
                // with localidad "L" municipio becomes ", M", without it just "M".
                rowCFDI.Receptor_Municipio += (string.Empty == (this.comprobante.Receptor.Domicilio.municipio ?? "") ? "" : (string.Empty == rowCFDI.Receptor_Localidad ? "" : ", ") + this.comprobante.Receptor.Domicilio.municipio);
                rowCFDI.Receptor_Estado += (string.Empty == (this.comprobante.Receptor.Domicilio.estado ?? "") ? "" : (string.Empty == rowCFDI.Receptor_Localidad ? "" : ", ") + this.comprobante.Receptor.Domicilio.estado);
                rowCFDI.Receptor_Pais += (string.Empty == rowCFDI.Receptor_Localidad ? "" : ", ") + this.comprobante.Receptor.Domicilio.pais;
            }
            #endregion

            // The report prints the cadena original of the TFD, not the comprobante's
            // CadenaOriginal.
            rowCFDI.CadenaOriginal = this.CadenaOriginalTFD;
            // Both seals are only filled when a TFD was found, so an unstamped comprobante prints
            // without them.
            if (null != timbre)
            {
                rowCFDI.SelloDigitalSat = timbre.selloSAT;
                rowCFDI.SelloDigitalEmisor = comprobante.sello;
            }

            // The row is added now but still belongs to this dataset, so the addenda data and the
            // QR bytes assigned later are written into it.
            dsComprobante_.tblCFDI.AddtblCFDIRow(rowCFDI);

            // Each concept gets a new Guid that links its predial, customs and parte rows and is
            // the key the subreport handler filters by; the Guids change on every call.
            foreach (ComprobanteConcepto concepto in comprobante.Conceptos)
            {
                dsComprobante.tblConceptosRow rowConceptos = dsComprobante_.tblConceptos.NewtblConceptosRow();

                rowConceptos.IdConcepto = Guid.NewGuid();

                rowConceptos.Unidad = concepto.unidad;
                rowConceptos.NoIdentificacion = concepto.noIdentificacion;
                rowConceptos.Cantidad = concepto.cantidad.ToString();
                rowConceptos.Descripcion = concepto.descripcion;
                // Currency columns are formatted as text with the current culture's "c" format.
                rowConceptos.ValorUnitario = concepto.valorUnitario.ToString("c");
                rowConceptos.Importe = concepto.importe.ToString("c");
                rowConceptos.TienePredial = false;
                rowConceptos.TieneParte = false;
                rowConceptos.TieneAduana = false;
                //1 - Para predial 2 - Aduanero 3 - Parte
                if (null != concepto.Items && 0 < concepto.Items.Count())
                {
                    foreach (var complementoX in concepto.Items)
                    {
                        // Items are dispatched on their runtime type name; any type not listed is
                        // ignored for the report.
                        switch (complementoX.GetType().Name)
                        {
                            // A predial account becomes one tblCuentaPredial row and sets
                            // TienePredial.
                            case "ComprobanteConceptoCuentaPredial":
                                {
                                    var rowCuentaPredial = dsComprobante_.tblCuentaPredial.NewtblCuentaPredialRow();
                                    rowCuentaPredial.IdConcepto = rowConceptos.IdConcepto;
                                    rowCuentaPredial.Numero = ((ComprobanteConceptoCuentaPredial)complementoX).numero;
                                    dsComprobante_.tblCuentaPredial.AddtblCuentaPredialRow(rowCuentaPredial);
                                    rowConceptos.TienePredial = true;
                                }
                                break;

                            // A customs record, such as the one added by
                            // AplicarInformacionAduanal, becomes one tblAduanas row and sets
                            // TieneAduana.
                            case "t_InformacionAduanera":
                                {
                                    var rowAduan = dsComprobante_.tblAduanas.NewtblAduanasRow();
                                    t_InformacionAduanera aduan_ = (t_InformacionAduanera)complementoX;
                                    rowAduan.IdConcepto = rowConceptos.IdConcepto;
                                    rowAduan.Numero = aduan_.numero;
                                    rowAduan.Fecha = aduan_.fecha;
                                    rowAduan.Aduana = aduan_.aduana;
                                    dsComprobante_.tblAduanas.AddtblAduanasRow(rowAduan);
                                    rowConceptos.TieneAduana = true;
                                }
                                break;

                            // Each parte gets its own Guid so its customs rows can be linked to it
                            // in tblPartesAduanas.
                            case "ComprobanteConceptoParte":
                                {
                                    var rowPartes = dsComprobante_.tblPartes.NewtblPartesRow();
                                    ComprobanteConceptoParte parte = (ComprobanteConceptoParte)complementoX;

                                    rowPartes.IdParte = Guid.NewGuid();
                                    rowPartes.IdConcepto = rowConceptos.IdConcepto;
                                    rowPartes.Cantidad = parte.cantidad;
                                    rowPartes.Unidad = parte.unidad;
                                    rowPartes.NoIdentificacion = parte.noIdentificacion;
                                    rowPartes.Descripcion = parte.descripcion;
                                    rowPartes.ValorUnitario = parte.valorUnitario;
                                    rowPartes.Importe = parte.importe;
                                    rowConceptos.TieneParte = true;

                                    rowPartes.TienePartesAduanas = false;

                                    // Customs data of a parte goes to tblPartesAduanas keyed by
                                    // IdParte, which the "PartesAduanas" subreport filters by.
                                    if (null != parte.InformacionAduanera && 0 < parte.InformacionAduanera.Count())
                                    {
                                        foreach (t_InformacionAduanera aduan_ in parte.InformacionAduanera)
                                        {
                                            var rowAduan = dsComprobante_.tblPartesAduanas.NewtblPartesAduanasRow();
                                            rowAduan.IdParte = rowPartes.IdParte;
                                            rowAduan.Numero = aduan_.numero;
                                            rowAduan.Fecha = aduan_.fecha;
                                            rowAduan.Aduana = aduan_.aduana;
                                            dsComprobante_.tblPartesAduanas.AddtblPartesAduanasRow(rowAduan);
                                            rowPartes.TienePartesAduanas = true;
                                        }
                                    }

                                    // The parte row is added after its customs rows are created;
                                    // all share the IdParte assigned above.
                                    dsComprobante_.tblPartes.AddtblPartesRow(rowPartes);
                                }
                                break;

                        }
                    }
                }



                // The concept row is added after its flags were set by the item loop.
                dsComprobante_.tblConceptos.AddtblConceptosRow(rowConceptos);
            }

            #region Asignar datos de el footer / impuestos.
            {
                // tblImpuestos rows are added in print order: Subtotal, Descuento when non-zero,
                // each retention, each transfer and finally Total.
                dsComprobante.tblImpuestosRow rowImpuestos = dsComprobante_.tblImpuestos.NewtblImpuestosRow();

                rowImpuestos.Efecto = "Subtotal";
                rowImpuestos.Importe = this.comprobante.subTotal;
                dsComprobante_.tblImpuestos.AddtblImpuestosRow(rowImpuestos);

                #region Descuentos
                // A zero discount adds no row; a motive, when present, is appended as "Descuento
                // (<motive>)".
                if (0 != this.comprobante.descuento)
                {
                    rowImpuestos = dsComprobante_.tblImpuestos.NewtblImpuestosRow();
                    rowImpuestos.Efecto = "Descuento";
                    rowImpuestos.Importe = this.comprobante.descuento;
                    if (!string.IsNullOrEmpty(this.comprobante.motivoDescuento))
                    {
                        rowImpuestos.Efecto += string.Format(" ({0})", this.comprobante.motivoDescuento);
                    }
                    dsComprobante_.tblImpuestos.AddtblImpuestosRow(rowImpuestos);
                }
                #endregion

                if (null != this.comprobante.Impuestos)
                {
                    #region Retenidos
                    if (null != this.comprobante.Impuestos.Retenciones)
                    {
                        foreach (ComprobanteImpuestosRetencion retenidos in this.comprobante.Impuestos.Retenciones)
                        {

                            rowImpuestos = dsComprobante_.tblImpuestos.NewtblImpuestosRow();
                            // Each retention prints as "Retenido (<tax>)", with the tax enum's
                            // name.
                            rowImpuestos.Efecto = string.Format("Retenido ({0})", retenidos.impuesto);
                            rowImpuestos.Importe = decimal.Parse(retenidos.importe.ToString(), CultureInfo.InvariantCulture);
                            dsComprobante_.tblImpuestos.AddtblImpuestosRow(rowImpuestos);
                        }
                    }
                    #endregion

                    #region Trasladados
                    if (null != this.comprobante.Impuestos.Traslados)
                    {
                        foreach (ComprobanteImpuestosTraslado traslado in this.comprobante.Impuestos.Traslados)
                        {
                            rowImpuestos = dsComprobante_.tblImpuestos.NewtblImpuestosRow();
                            // Each transfer prints with its tax and rate, for example "Traslados
                            // (IVA al 16%)" for tasa 16.
                            rowImpuestos.Efecto = string.Format("Traslados ({0} al {1}%)", traslado.impuesto, traslado.tasa);
                            rowImpuestos.Importe = traslado.importe;

                            dsComprobante_.tblImpuestos.AddtblImpuestosRow(rowImpuestos);
                        }
                    }
                    #endregion
                }

                #region Datos de la addenda
                // Only the first addenda element is read as AddendaIO; its generic data overrides
                // the ImporteLetra computed above.
                if (comprobante.Addenda != null && null != comprobante.Addenda.Any && 0 < comprobante.Addenda.Any.Count())
                {
                    var addenda = SynoNor.Comun.Utilidades.Serializador.DeSerializa<AddendaIO>(comprobante.Addenda.Any.FirstOrDefault().OuterXml);

                    if (null != addenda)
                    {
                        if (null != addenda.DatosGenericos)
                        {
                            // Values from the addenda are copied as they are, including nulls.
                            rowCFDI.ImporteLetra = addenda.DatosGenericos.importeLetra;
                            rowCFDI.NumeroOrden = addenda.DatosGenericos.numeroOrden;
                            rowCFDI.NumeroProveedor = addenda.DatosGenericos.numeroProveedor;
                            rowCFDI.Observaciones = addenda.DatosGenericos.observaciones;
                            rowCFDI.NombreComprador = addenda.DatosGenericos.comprador;
                            rowCFDI.NumeroCliente = addenda.DatosGenericos.numeroCliente;
                            rowCFDI.NombreAgenteVentas = addenda.DatosGenericos.agenteVentas;
                        }

                        if (null != addenda.Emisor)
                        {
                            rowCFDI.Emisor_PaginaWeb = addenda.Emisor.paginaWeb;
                            rowCFDI.Emisor_Telefono = addenda.Emisor.telefono;
                            rowCFDI.Emisor_Correo = addenda.Emisor.correoElectronicoComercial;
                        }
                        if (null != addenda.Receptor)
                        {
                            rowCFDI.Receptor_Email = addenda.Receptor.correoElectronicoComercial;
                            rowCFDI.Receptor_NumCliente = addenda.Receptor.numeroCliente;
                            rowCFDI.Receptor_Telefono = addenda.Receptor.telefono;
                        }
                    }
                }
                #endregion

                // Creamos la imagen con el metodo que reciba la url y la guardamos en un objeto Bitmap
                QRCodeEncoder qrnew = new QRCodeEncoder();
                // Error correction level M, byte encoding, QR version 7 and scale 4 define the
                // symbol size and how much damage it tolerates.
                qrnew.QRCodeErrorCorrect = QRCodeEncoder.ERROR_CORRECTION.M;
                qrnew.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE;
                qrnew.QRCodeVersion = 7;
                qrnew.QRCodeScale = 4;

                qrnew.QRCodeForegroundColor = this.ColorCbb;

                //RFC emisor (12)
                //RFC receptor (12)
                //Total (17)
                //UUID (36)
                string urlQr = string.Format("?re={0}&rr={1}&tt={2}&id={3}", this.comprobante.Emisor.rfc.ToUpper(), this.comprobante.Receptor.rfc.ToUpper(), this.comprobante.total.ToString("0000000000.000000"), timbre != null ? timbre.UUID.ToUpper() : string.Empty);

                // The encoded text is "?re=<emisor RFC>&rr=<receptor RFC>&tt=<total>&id=<UUID>",
                // the total formatted as "0000000000.000000", so 1160.5 becomes
                // "0000001160.500000"; without a timbre the id is empty.
                Image ImagenQr = qrnew.Encode(urlQr);

                //guardamos la imagen en un array byte[] 
                System.IO.MemoryStream ms = new System.IO.MemoryStream();
                // Stored as BMP bytes both in the row's Cbb column and in
                // CodigoBarrasBidimencional.
                ImagenQr.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp);
                rowCFDI.Cbb = ms.ToArray();
                this.CodigoBarrasBidimencional = rowCFDI.Cbb;


                // The Total row is the last one added to tblImpuestos.
                rowImpuestos = dsComprobante_.tblImpuestos.NewtblImpuestosRow();
                rowImpuestos.Efecto = "Total";
                rowImpuestos.Importe = this.comprobante.total;
                dsComprobante_.tblImpuestos.AddtblImpuestosRow(rowImpuestos);
            }
            #endregion

            // The caller decides what to do with the dataset; EnviarXML stores it in ds before
            // rendering.
            return dsComprobante_;
            #endregion
        }
        /// <summary>
        /// Método que genera un acuse de cancelación.
        /// </summary>
        /// <param name="rfc">Rfc de el emisor</param>
        /// <param name="uuidLista">Lista de UUID de los documentos a cancelar</param>
        /// <returns>Acuse de cancelación serialisado en IOAcuseCancelacion</returns>
        public IOAcuseCancelacion Cancelar(string rfc, System.Collections.Generic.List<Guid> uuidLista)
        {
            // Cancels the given UUIDs with the certificate loaded from the configured .cer and
            // .key files; it returns null after any failed check or service error, and does not
            // set MensajeError.
            IOAcuseCancelacion cancelacion = null;
            GuardaLog(Enumerators.EnumEstatusProceso.ProcesoIniciado, string.Format("Proceso de envio de XML Iniciado...", ""));

            // Null and empty lists are rejected with the same message before any other check.
            if (null == uuidLista)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "La lista de UUID es vacia.");
                return null;
            }

            if (0 == uuidLista.Count())
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "La lista de UUID es vacia.");
                return null;
            }
            if (Guid.Empty == this.Id_Integrador)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El Id_Integrador no puede ser null.");
                return null;
            }
            if (string.IsNullOrEmpty(this.WsUsuario))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El usuario del Servicio web es nulo o vacio.");
                return null;
            }
            if (string.IsNullOrEmpty(this.WsContraseña))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "La contraseña del Servicio web es nula o vacia.");
                return null;
            }

            // If the certificate cannot be loaded the method returns null without the "returned
            // null" warning, since CargaCertificado has already logged why.
            if (CargaCertificado())
            {
                ioIntegradorCFDI ws = new ioIntegradorCFDI();

                GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, "Enviando la peticion de cancelacion a el PAC (Proveedor Autorizado de Certificación)...");

                try
                {
                    // The certificate travels as base64 PFX with SatContrasena as its password; an
                    // export failure sends an empty string.
                    cancelacion = ws.cancelaCFDI(this.Id_Integrador, this.WsUsuario, this.WsContraseña, rfc, uuidLista.ToArray(), ConvierteCertificadoBase64(), this.SatContrasena);
                }
                catch (SoapException ex)
                {
                    ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                    GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
                }
                catch (Exception ex)
                {
                    GuardaLog(Enumerators.EnumEstatusProceso.Error, ex.Message);
                }

                // A null result is reported as a warning whether it came from the service or from
                // a caught exception.
                if (cancelacion == null)
                {
                    GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, "El Servicio web de cancelacion regreso un null al cancalar documentos.");
                }
            }

            return cancelacion;
        }
        /// <summary>
        /// Metodo que cancela peticíones obsoletas.
        /// </summary>
        /// <returns>Informacion de la cancelación de el documento.</returns>
        public IOAcuseCancelacion Cancelar(string rfc, string PFX, string PasswordPFX)
        {
            // Cancels the UUIDs stored in UUIDs_A_Cancelar with a PFX and password supplied by the
            // caller, so no local certificate is loaded.
            IOAcuseCancelacion cancelacion = null;
            GuardaLog(Enumerators.EnumEstatusProceso.ProcesoIniciado, string.Format("Proceso de envio de XML Iniciado...", ""));

            if (Guid.Empty == this.Id_Integrador)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El Id_Integrador no puede ser null.");
                return null;
            }
            if (string.IsNullOrEmpty(this.WsUsuario))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "El usuario del Servicio web es nulo o vacio.");
                return null;
            }
            if (string.IsNullOrEmpty(this.WsContraseña))
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "La contraseña del Servicio web es nula o vacia.");
                return null;
            }
            // The UUID list must be set through UUIDs_A_Cancelar beforehand, since this overload
            // takes no list.
            if (this.UUIDs_A_Cancelar == null || this.UUIDs_A_Cancelar.Length == 0)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "La lista de UUID a Cancelar es vacia.");
                return null;
            }




            ioIntegradorCFDI ws = new ioIntegradorCFDI();

            GuardaLog(Enumerators.EnumEstatusProceso.Mensaje, "Enviando la peticion de cancelacion a el PAC (Proveedor Autorizado de Certificación)...");

            try
            {
                List<Guid> UUIDs = new List<Guid>();
                // Every string is converted with new Guid; a single malformed entry throws before
                // the request, so nothing is cancelled and the method returns null.
                this.UUIDs_A_Cancelar.ToList().ForEach(s =>
                {
                    UUIDs.Add(new Guid(s));
                });
                // The PFX argument is passed to the service exactly as given, with PasswordPFX as
                // its password.
                cancelacion = ws.cancelaCFDI(this.Id_Integrador, this.WsUsuario, this.WsContraseña, rfc, UUIDs.ToArray(), PFX, PasswordPFX);
            }
            catch (SoapException ex)
            {
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
            }
            catch (Exception ex)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, ex.Message);
            }

            if (cancelacion == null)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Advertencia, "El Servicio web de cancelacion regreso un null al cancelar documentos.");
            }

            return cancelacion;
        }
        /// <summary>
        /// Metodo que obtiene la Informacion de el emisor/integrador.
        /// </summary>
        /// <returns></returns>
        public InfoIntegrador ObtenerInformacionIntegrador()
        {
            // Uses the stored WsUsuario and WsContraseña without checking them first; errors are
            // logged, stored in MensajeError and give a null result.
            InfoIntegrador resultado = null;

            ioIntegradorCFDI ws = new ioIntegradorCFDI();
            try
            {
                resultado = ws.obtenerInfoIntegrador(this.WsUsuario, this.WsContraseña, this.Id_Cliente);
            }
            catch (SoapException ex)
            {
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
                this.MensajeError = manejador.MensajeError;
            }
            catch (Exception ex)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + ex.Message);
                this.MensajeError = ex.Message;
            }

            return resultado;
        }
        /// <summary>
        /// Metodo que obtiene la Informacion de el emisor/integrador.
        /// </summary>
        /// <param name="wsusuario">Usuario de el web service.</param>
        /// <param name="wscontrasena">Contraseña de el web service.</param>
        /// <param name="idcliente">Identificadorde el cliente (puede ir null).</param>
        /// <returns>Informacion de el integrador</returns>
        public InfoIntegrador ObtenerInformacionIntegrador(string wsusuario, string wscontrasena, Guid? idcliente)
        {
            // Same query with explicit credentials, leaving the stored ones untouched.
            InfoIntegrador resultado = null;

            ioIntegradorCFDI ws = new ioIntegradorCFDI();
            try
            {
                resultado = ws.obtenerInfoIntegrador(wsusuario, wscontrasena, idcliente);
            }
            catch (SoapException ex)
            {
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
                this.MensajeError = manejador.MensajeError;
            }
            catch (Exception ex)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + ex.Message);
                this.MensajeError = ex.Message;
            }

            return resultado;
        }
        /// <summary>
        /// Metodo que obtiene la fecha de servidor de timbrado.
        /// </summary>
        /// <returns></returns>
        public DateTime? ObtieneFechaServidorTimbrado()
        {
            // Returns null when the service answers with an empty string, without logging.
            DateTime? result = null;

            ioIntegradorCFDI ws = new ioIntegradorCFDI();

            try
            {
                string fecha = ws.obtieneFecha();
                if (!string.IsNullOrEmpty(fecha))
                {
                    // The text must match "yyyy-MM-ddTHH:mm:ss" exactly; fractions of a second or
                    // a time zone suffix make ParseExact throw, which ends in the catch with a
                    // null result.
                    result = DateTime.ParseExact(fecha, "yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture);
                }
            }
            catch (SoapException ex)
            {
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
                this.MensajeError = manejador.MensajeError;
            }
            catch (Exception ex)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + ex.Message);
                this.MensajeError = ex.Message;
            }

            return result;
        }
        /// <summary>
        /// Obtiene el número de certificado de el SAT.
        /// </summary>
        /// <returns>Número de certificado de PAC</returns>
        public string ObtieneNumeroCertificadoPAC()
        {
            // Returns whatever number the service reports, or null after a logged error.
            string result = null;
            ioIntegradorCFDI ws = new ioIntegradorCFDI();

            try
            {
                result = ws.obtieneNumeroCertificadoPAC();
            }
            catch (SoapException ex)
            {
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
                this.MensajeError = manejador.MensajeError;
            }
            catch (Exception ex)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + ex.Message);
                this.MensajeError = ex.Message;
            }

            return result;
        }
        /// <summary>
        /// Método que sirve para recuperar un CFD ya guardado y recuperar el archivo PDF.
        /// </summary>
        /// <param name="xml">Este es el código en xml del timbre fiscal digital</param>
        /// <param name="id_cliente">Identificador de el cliente null si es para uso de el emisor de el CFD.</param>
        /// <returns>Informacion de el CFDI</returns>
        public IOAcuseTimbradoCfdi RecuperaComprobanteXML(string xml, string referenciaGuardar, Guid? id_cliente)
        {
            // Recovers a stored CFDI using the stored credentials; errors are logged and stored in
            // MensajeError and give a null result.
            IOAcuseTimbradoCfdi result = null;

            ioIntegradorCFDI ws = new ioIntegradorCFDI();

            try
            {
                result = ws.recuperaComprobanteXML(this.WsUsuario,this.WsContraseña,xml,referenciaGuardar, id_cliente);
            }
            catch (SoapException ex)
            {
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
                this.MensajeError = manejador.MensajeError;
            }
            catch (Exception ex)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + ex.Message);
                this.MensajeError = ex.Message;
            }

            return result;
        }
        /// <summary>
        /// Método que sirve para recuperar un CFD ya guardado y recuperar el archivo PDF.
        /// </summary>
        /// <param name="wsusuario">Usuario de el Web service.</param>
        /// <param name="wscontrasena">Contraseña de el Web service.</param>
        /// <param name="xml">Este es el código en xml del timbre fiscal digital</param>
        /// <param name="id_cliente">Identificador de el cliente null si es para uso de el emisor de el CFD.</param>
        /// <returns>Informacion de el CFDI</returns>
        public IOAcuseTimbradoCfdi RecuperaComprobanteXML(string wsusuario, string wscontrasena, string xml,string numeroReferencia, Guid? id_cliente)
        {
            // Same recovery with explicit credentials instead of WsUsuario and WsContraseña.
            IOAcuseTimbradoCfdi result = null;

            ioIntegradorCFDI ws = new ioIntegradorCFDI();

            try
            {
                result = ws.recuperaComprobanteXML(wsusuario, wscontrasena, xml,numeroReferencia  , id_cliente);
            }
            catch (SoapException ex)
            {
                ManejadorExcepciones manejador = new ManejadorExcepciones(ex);
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + manejador.MensajeError);
                this.MensajeError = manejador.MensajeError;
            }
            catch (Exception ex)
            {
                GuardaLog(Enumerators.EnumEstatusProceso.Error, "Respuesta del PAC: " + ex.Message);
                this.MensajeError = ex.Message;
            }

            return result;
        }

        #endregion
    }
}
