using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Threading;
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

namespace DllTimbreCFDI.SynoNorTimbrado
{
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), DebuggerStepThrough,
     DesignerCategory("code"), WebServiceBinding(Name = "ioIntegradorCFDISoap", Namespace = "http://tempuri.org/")]
    public class ioIntegradorCFDI : SoapHttpClientProtocol
    {
        private SendOrPostCallback ObtenerCFDIOperationCompleted;

        private SendOrPostCallback ObtenerTFDOperationCompleted;

        private SendOrPostCallback ObtenerCFDIPruebaOperationCompleted;

        private SendOrPostCallback ObtenerTFDPruebaOperationCompleted;

        private SendOrPostCallback cancelaCFDIOperationCompleted;

        private SendOrPostCallback cancelaCFDI_PEMOperationCompleted;

        private SendOrPostCallback obtieneNumeroCertificadoPACOperationCompleted;

        private SendOrPostCallback obtieneAcuseCancelacionOperationCompleted;

        private SendOrPostCallback obtieneFechaOperationCompleted;

        private SendOrPostCallback recuperaComprobanteXMLOperationCompleted;

        private SoapHeaderAplicativoGratuito soapHeaderAplicativoGratuitoValueField;

        private SendOrPostCallback obtenerCFDIconReferenciaOperationCompleted;

        private SendOrPostCallback obtenerInfoIntegradorOperationCompleted;

        private bool useDefaultCredentialsSetExplicitly;

        /// <remarks/>
        public ioIntegradorCFDI()
        {
            Properties.Settings settings = DllTimbreCFDI.Properties.Settings.Default;

            Url = settings.DllTimbreCFDI_SynoNorTimbrado_ioIntegradorCFDI;

            if (IsLocalFileSystemWebService(Url))
            {
                UseDefaultCredentials = true;
                useDefaultCredentialsSetExplicitly = false;
            }
            else
            {
                useDefaultCredentialsSetExplicitly = true;
            }
        }

        /// <remarks/>
        public SoapHeaderAplicativoGratuito SoapHeaderAplicativoGratuitoValue
        {
            get
            {
                return soapHeaderAplicativoGratuitoValueField;
            }
            set
            {
                soapHeaderAplicativoGratuitoValueField = value;
            }
        }

        public new string Url
        {
            get
            {
                return base.Url;
            }
            set
            {
                if (IsLocalFileSystemWebService(base.Url) && !useDefaultCredentialsSetExplicitly && !IsLocalFileSystemWebService(value))
                {
                    base.UseDefaultCredentials = false;
                }

                base.Url = value;
            }
        }

        public new bool UseDefaultCredentials
        {
            get
            {
                return base.UseDefaultCredentials;
            }
            set
            {
                base.UseDefaultCredentials = value;
                useDefaultCredentialsSetExplicitly = true;
            }
        }

        /// <remarks/>
        public event ObtenerCFDICompletedEventHandler ObtenerCFDICompleted;

        /// <remarks/>
        public event ObtenerTFDCompletedEventHandler ObtenerTFDCompleted;

        /// <remarks/>
        public event ObtenerCFDIPruebaCompletedEventHandler ObtenerCFDIPruebaCompleted;

        /// <remarks/>
        public event ObtenerTFDPruebaCompletedEventHandler ObtenerTFDPruebaCompleted;

        /// <remarks/>
        public event cancelaCFDICompletedEventHandler cancelaCFDICompleted;

        /// <remarks/>
        public event cancelaCFDI_PEMCompletedEventHandler cancelaCFDI_PEMCompleted;

        /// <remarks/>
        public event obtieneNumeroCertificadoPACCompletedEventHandler obtieneNumeroCertificadoPACCompleted;

        /// <remarks/>
        public event obtieneAcuseCancelacionCompletedEventHandler obtieneAcuseCancelacionCompleted;

        /// <remarks/>
        public event obtieneFechaCompletedEventHandler obtieneFechaCompleted;

        /// <remarks/>
        public event recuperaComprobanteXMLCompletedEventHandler recuperaComprobanteXMLCompleted;

        /// <remarks/>
        public event obtenerCFDIconReferenciaCompletedEventHandler obtenerCFDIconReferenciaCompleted;

        /// <remarks/>
        public event obtenerInfoIntegradorCompletedEventHandler obtenerInfoIntegradorCompleted;

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/ObtenerCFDI", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public IOAcuseTimbradoCfdi ObtenerCFDI(
            Guid id_emisor_integrador,
            string nombreUsuario,
            string contrasena,
            string xmlComprobante,
            [XmlElement(IsNullable = true)] Guid? id_cliente)
        {
            object[] results = Invoke("ObtenerCFDI", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    id_cliente});
            return ((IOAcuseTimbradoCfdi)(results[0]));
        }

        /// <remarks/>
        public void ObtenerCFDIAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string xmlComprobante, Guid? id_cliente)
        {
            ObtenerCFDIAsync(id_emisor_integrador, nombreUsuario, contrasena, xmlComprobante, id_cliente, null);
        }

        /// <remarks/>
        public void ObtenerCFDIAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string xmlComprobante, Guid? id_cliente, object userState)
        {
            if ((ObtenerCFDIOperationCompleted == null))
            {
                ObtenerCFDIOperationCompleted = OnObtenerCFDIOperationCompleted;
            }

            InvokeAsync("ObtenerCFDI", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    id_cliente}, ObtenerCFDIOperationCompleted, userState);
        }

        private void OnObtenerCFDIOperationCompleted(object arg)
        {
            if ((ObtenerCFDICompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                ObtenerCFDICompleted(this, new ObtenerCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/ObtenerTFD", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public IOAcuseTimbradoCfdi ObtenerTFD(
            Guid id_emisor_integrador,
            string nombreUsuario,
            string contrasena,
            string xmlComprobante,
            [XmlElement(IsNullable = true)] Guid? id_cliente)
        {
            object[] results = Invoke("ObtenerTFD", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    id_cliente});
            return ((IOAcuseTimbradoCfdi)(results[0]));
        }

        /// <remarks/>
        public void ObtenerTFDAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string xmlComprobante, Guid? id_cliente)
        {
            ObtenerTFDAsync(id_emisor_integrador, nombreUsuario, contrasena, xmlComprobante, id_cliente, null);
        }

        /// <remarks/>
        public void ObtenerTFDAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string xmlComprobante, Guid? id_cliente, object userState)
        {
            if ((ObtenerTFDOperationCompleted == null))
            {
                ObtenerTFDOperationCompleted = OnObtenerTFDOperationCompleted;
            }

            InvokeAsync("ObtenerTFD", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    id_cliente}, ObtenerTFDOperationCompleted, userState);
        }

        private void OnObtenerTFDOperationCompleted(object arg)
        {
            if ((ObtenerTFDCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                ObtenerTFDCompleted(this, new ObtenerTFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/ObtenerCFDIPrueba", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public IOAcuseTimbradoCfdi ObtenerCFDIPrueba(
            Guid id_emisor_integrador,
            string nombreUsuario,
            string contrasena,
            string xmlComprobante,
            [XmlElement(IsNullable = true)] Guid? id_cliente)
        {
            object[] results = Invoke("ObtenerCFDIPrueba", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    id_cliente});
            return ((IOAcuseTimbradoCfdi)(results[0]));
        }

        /// <remarks/>
        public void ObtenerCFDIPruebaAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string xmlComprobante, Guid? id_cliente)
        {
            ObtenerCFDIPruebaAsync(id_emisor_integrador, nombreUsuario, contrasena, xmlComprobante, id_cliente, null);
        }

        /// <remarks/>
        public void ObtenerCFDIPruebaAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string xmlComprobante, Guid? id_cliente, object userState)
        {
            if ((ObtenerCFDIPruebaOperationCompleted == null))
            {
                ObtenerCFDIPruebaOperationCompleted = OnObtenerCFDIPruebaOperationCompleted;
            }

            InvokeAsync("ObtenerCFDIPrueba", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    id_cliente}, ObtenerCFDIPruebaOperationCompleted, userState);
        }

        private void OnObtenerCFDIPruebaOperationCompleted(object arg)
        {
            if ((ObtenerCFDIPruebaCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                ObtenerCFDIPruebaCompleted(this, new ObtenerCFDIPruebaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/ObtenerTFDPrueba", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public IOAcuseTimbradoCfdi ObtenerTFDPrueba(
            Guid id_emisor_integrador,
            string nombreUsuario,
            string contrasena,
            string xmlComprobante,
            [XmlElement(IsNullable = true)] Guid? id_cliente)
        {
            object[] results = Invoke("ObtenerTFDPrueba", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    id_cliente});
            return ((IOAcuseTimbradoCfdi)(results[0]));
        }

        /// <remarks/>
        public void ObtenerTFDPruebaAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string xmlComprobante, Guid? id_cliente)
        {
            ObtenerTFDPruebaAsync(id_emisor_integrador, nombreUsuario, contrasena, xmlComprobante, id_cliente, null);
        }

        /// <remarks/>
        public void ObtenerTFDPruebaAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string xmlComprobante, Guid? id_cliente, object userState)
        {
            if ((ObtenerTFDPruebaOperationCompleted == null))
            {
                ObtenerTFDPruebaOperationCompleted = OnObtenerTFDPruebaOperationCompleted;
            }

            InvokeAsync("ObtenerTFDPrueba", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    id_cliente}, ObtenerTFDPruebaOperationCompleted, userState);
        }

        private void OnObtenerTFDPruebaOperationCompleted(object arg)
        {
            if ((ObtenerTFDPruebaCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                ObtenerTFDPruebaCompleted(this, new ObtenerTFDPruebaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/cancelaCFDI", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public IOAcuseCancelacion cancelaCFDI(
            Guid id_emisor_integrador,
            string nombreUsuario,
            string contrasena,
            string rfcEmisor,
            Guid[] listaUuid,
            string pfxBase64,
            string contrasenaPfx)
        {
            object[] results = Invoke("cancelaCFDI", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    rfcEmisor,
                    listaUuid,
                    pfxBase64,
                    contrasenaPfx});
            return ((IOAcuseCancelacion)(results[0]));
        }

        /// <remarks/>
        public void cancelaCFDIAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string rfcEmisor, Guid[] listaUuid, string pfxBase64, string contrasenaPfx)
        {
            cancelaCFDIAsync(id_emisor_integrador, nombreUsuario, contrasena, rfcEmisor, listaUuid, pfxBase64, contrasenaPfx, null);
        }

        /// <remarks/>
        public void cancelaCFDIAsync(Guid id_emisor_integrador, string nombreUsuario, string contrasena, string rfcEmisor, Guid[] listaUuid, string pfxBase64, string contrasenaPfx, object userState)
        {
            if ((cancelaCFDIOperationCompleted == null))
            {
                cancelaCFDIOperationCompleted = OncancelaCFDIOperationCompleted;
            }

            InvokeAsync("cancelaCFDI", new object[]{
                    id_emisor_integrador,
                    nombreUsuario,
                    contrasena,
                    rfcEmisor,
                    listaUuid,
                    pfxBase64,
                    contrasenaPfx}, cancelaCFDIOperationCompleted, userState);
        }

        private void OncancelaCFDIOperationCompleted(object arg)
        {
            if ((cancelaCFDICompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                cancelaCFDICompleted(this, new cancelaCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/cancelaCFDI_PEM", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public IOAcuseCancelacion cancelaCFDI_PEM(
            string nombreUsuario,
            string contrasena,
            string rfcEmisor,
            Guid[] listaUuid,
            string cerBase64,
            string keyPemBase64)
        {
            object[] results = Invoke("cancelaCFDI_PEM", new object[]{
                    nombreUsuario,
                    contrasena,
                    rfcEmisor,
                    listaUuid,
                    cerBase64,
                    keyPemBase64});
            return ((IOAcuseCancelacion)(results[0]));
        }

        /// <remarks/>
        public void cancelaCFDI_PEMAsync(string nombreUsuario, string contrasena, string rfcEmisor, Guid[] listaUuid, string cerBase64, string keyPemBase64)
        {
            cancelaCFDI_PEMAsync(nombreUsuario, contrasena, rfcEmisor, listaUuid, cerBase64, keyPemBase64, null);
        }

        /// <remarks/>
        public void cancelaCFDI_PEMAsync(string nombreUsuario, string contrasena, string rfcEmisor, Guid[] listaUuid, string cerBase64, string keyPemBase64, object userState)
        {
            if ((cancelaCFDI_PEMOperationCompleted == null))
            {
                cancelaCFDI_PEMOperationCompleted = OncancelaCFDI_PEMOperationCompleted;
            }

            InvokeAsync("cancelaCFDI_PEM", new object[]{
                    nombreUsuario,
                    contrasena,
                    rfcEmisor,
                    listaUuid,
                    cerBase64,
                    keyPemBase64}, cancelaCFDI_PEMOperationCompleted, userState);
        }

        private void OncancelaCFDI_PEMOperationCompleted(object arg)
        {
            if ((cancelaCFDI_PEMCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                cancelaCFDI_PEMCompleted(this, new cancelaCFDI_PEMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/obtieneNumeroCertificadoPAC", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string obtieneNumeroCertificadoPAC()
        {
            object[] results = Invoke("obtieneNumeroCertificadoPAC", new object[0]);
            return ((string)(results[0]));
        }

        /// <remarks/>
        public void obtieneNumeroCertificadoPACAsync()
        {
            obtieneNumeroCertificadoPACAsync(null);
        }

        /// <remarks/>
        public void obtieneNumeroCertificadoPACAsync(object userState)
        {
            if ((obtieneNumeroCertificadoPACOperationCompleted == null))
            {
                obtieneNumeroCertificadoPACOperationCompleted = OnobtieneNumeroCertificadoPACOperationCompleted;
            }

            InvokeAsync("obtieneNumeroCertificadoPAC", new object[0], obtieneNumeroCertificadoPACOperationCompleted, userState);
        }

        private void OnobtieneNumeroCertificadoPACOperationCompleted(object arg)
        {
            if ((obtieneNumeroCertificadoPACCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                obtieneNumeroCertificadoPACCompleted(this, new obtieneNumeroCertificadoPACCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/obtieneAcuseCancelacion", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public IOAcuseTimbradoCfdi obtieneAcuseCancelacion(string nombreUsuario, string contraseña, string uuid)
        {
            object[] results = Invoke("obtieneAcuseCancelacion", new object[]{
                    nombreUsuario,
                    contraseña,
                    uuid});
            return ((IOAcuseTimbradoCfdi)(results[0]));
        }

        /// <remarks/>
        public void obtieneAcuseCancelacionAsync(string nombreUsuario, string contraseña, string uuid)
        {
            obtieneAcuseCancelacionAsync(nombreUsuario, contraseña, uuid, null);
        }

        /// <remarks/>
        public void obtieneAcuseCancelacionAsync(string nombreUsuario, string contraseña, string uuid, object userState)
        {
            if ((obtieneAcuseCancelacionOperationCompleted == null))
            {
                obtieneAcuseCancelacionOperationCompleted = OnobtieneAcuseCancelacionOperationCompleted;
            }

            InvokeAsync("obtieneAcuseCancelacion", new object[]{
                    nombreUsuario,
                    contraseña,
                    uuid}, obtieneAcuseCancelacionOperationCompleted, userState);
        }

        private void OnobtieneAcuseCancelacionOperationCompleted(object arg)
        {
            if ((obtieneAcuseCancelacionCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                obtieneAcuseCancelacionCompleted(this, new obtieneAcuseCancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/obtieneFecha", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public string obtieneFecha()
        {
            object[] results = Invoke("obtieneFecha", new object[0]);
            return ((string)(results[0]));
        }

        /// <remarks/>
        public void obtieneFechaAsync()
        {
            obtieneFechaAsync(null);
        }

        /// <remarks/>
        public void obtieneFechaAsync(object userState)
        {
            if ((obtieneFechaOperationCompleted == null))
            {
                obtieneFechaOperationCompleted = OnobtieneFechaOperationCompleted;
            }

            InvokeAsync("obtieneFecha", new object[0], obtieneFechaOperationCompleted, userState);
        }

        private void OnobtieneFechaOperationCompleted(object arg)
        {
            if ((obtieneFechaCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                obtieneFechaCompleted(this, new obtieneFechaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/recuperaComprobanteXML", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public IOAcuseTimbradoCfdi recuperaComprobanteXML(
            string nombreUsuario,
            string contrasena,
            string xml,
            string referencia,
            [XmlElement(IsNullable = true)] Guid? id_cliente)
        {
            object[] results = Invoke("recuperaComprobanteXML", new object[]{
                    nombreUsuario,
                    contrasena,
                    xml,
                    referencia,
                    id_cliente});
            return ((IOAcuseTimbradoCfdi)(results[0]));
        }

        /// <remarks/>
        public void recuperaComprobanteXMLAsync(string nombreUsuario, string contrasena, string xml, string referencia, Guid? id_cliente)
        {
            recuperaComprobanteXMLAsync(nombreUsuario, contrasena, xml, referencia, id_cliente, null);
        }

        /// <remarks/>
        public void recuperaComprobanteXMLAsync(string nombreUsuario, string contrasena, string xml, string referencia, Guid? id_cliente, object userState)
        {
            if ((recuperaComprobanteXMLOperationCompleted == null))
            {
                recuperaComprobanteXMLOperationCompleted = OnrecuperaComprobanteXMLOperationCompleted;
            }

            InvokeAsync("recuperaComprobanteXML", new object[]{
                    nombreUsuario,
                    contrasena,
                    xml,
                    referencia,
                    id_cliente}, recuperaComprobanteXMLOperationCompleted, userState);
        }

        private void OnrecuperaComprobanteXMLOperationCompleted(object arg)
        {
            if ((recuperaComprobanteXMLCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                recuperaComprobanteXMLCompleted(this, new recuperaComprobanteXMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/obtenerCFDIconReferencia", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        [SoapHeader("SoapHeaderAplicativoGratuitoValue")]
        public IOAcuseTimbradoCfdi obtenerCFDIconReferencia(
            string nombreUsuario,
            string contrasena,
            string xmlComprobante,
            string referencia,
            [XmlElement(IsNullable = true)] Guid? id_cliente)
        {
            object[] results = Invoke("obtenerCFDIconReferencia", new object[]{
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    referencia,
                    id_cliente});
            return ((IOAcuseTimbradoCfdi)(results[0]));
        }

        /// <remarks/>
        public void obtenerCFDIconReferenciaAsync(string nombreUsuario, string contrasena, string xmlComprobante, string referencia, Guid? id_cliente)
        {
            obtenerCFDIconReferenciaAsync(nombreUsuario, contrasena, xmlComprobante, referencia, id_cliente, null);
        }

        /// <remarks/>
        public void obtenerCFDIconReferenciaAsync(string nombreUsuario, string contrasena, string xmlComprobante, string referencia, Guid? id_cliente, object userState)
        {
            if ((obtenerCFDIconReferenciaOperationCompleted == null))
            {
                obtenerCFDIconReferenciaOperationCompleted = OnobtenerCFDIconReferenciaOperationCompleted;
            }

            InvokeAsync("obtenerCFDIconReferencia", new object[]{
                    nombreUsuario,
                    contrasena,
                    xmlComprobante,
                    referencia,
                    id_cliente}, obtenerCFDIconReferenciaOperationCompleted, userState);
        }

        private void OnobtenerCFDIconReferenciaOperationCompleted(object arg)
        {
            if ((obtenerCFDIconReferenciaCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                obtenerCFDIconReferenciaCompleted(this, new obtenerCFDIconReferenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("http://tempuri.org/obtenerInfoIntegrador", RequestNamespace = "http://tempuri.org/", ResponseNamespace = "http://tempuri.org/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public InfoIntegrador obtenerInfoIntegrador(
            string nombreUsuario,
            string contrasena,
            [XmlElement(IsNullable = true)] Guid? Id_Cliente_Integrador)
        {
            object[] results = Invoke("obtenerInfoIntegrador", new object[]{
                    nombreUsuario,
                    contrasena,
                    Id_Cliente_Integrador});
            return ((InfoIntegrador)(results[0]));
        }

        /// <remarks/>
        public void obtenerInfoIntegradorAsync(string nombreUsuario, string contrasena, Guid? Id_Cliente_Integrador)
        {
            obtenerInfoIntegradorAsync(nombreUsuario, contrasena, Id_Cliente_Integrador, null);
        }

        /// <remarks/>
        public void obtenerInfoIntegradorAsync(string nombreUsuario, string contrasena, Guid? Id_Cliente_Integrador, object userState)
        {
            if ((obtenerInfoIntegradorOperationCompleted == null))
            {
                obtenerInfoIntegradorOperationCompleted = OnobtenerInfoIntegradorOperationCompleted;
            }

            InvokeAsync("obtenerInfoIntegrador", new object[]{
                    nombreUsuario,
                    contrasena,
                    Id_Cliente_Integrador}, obtenerInfoIntegradorOperationCompleted, userState);
        }

        private void OnobtenerInfoIntegradorOperationCompleted(object arg)
        {
            if ((obtenerInfoIntegradorCompleted != null))
            {
                InvokeCompletedEventArgs invokeArgs = ((InvokeCompletedEventArgs)(arg));
                obtenerInfoIntegradorCompleted(this, new obtenerInfoIntegradorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        public new void CancelAsync(object userState)
        {
            base.CancelAsync(userState);
        }

        private bool IsLocalFileSystemWebService(string url)
        {
            if (url == null || url == string.Empty)
            {
                return false;
            }

            Uri wsUri = new Uri(url);

            if (wsUri.Port >= 1024 && string.Compare(wsUri.Host, "localHost", StringComparison.OrdinalIgnoreCase) == 0)
            {
                return true;
            }

            return false;
        }
    }
}
