using System;
using Xunit;

namespace DllTimbreCFDI.Tests
{
    public class PacTests
    {
        /// <summary>The provider's date, certificate number and folio counts, from the stand-in that ./test.sh starts (1000 folios a mode).</summary>
        [Fact]
        public void El_PAC_da_su_fecha_su_numero_de_certificado_y_los_folios_del_usuario()
        {
            var t = new IOTimbre { WsUsuario = "usuario", WsContraseña = "contrasena" };

            Assert.InRange(t.ObtieneFechaServidorTimbrado().Value, DateTime.Now.AddMinutes(-1), DateTime.Now.AddMinutes(1));
            Assert.Matches("^[0-9]{20}$", t.ObtieneNumeroCertificadoPAC());
            var folios = t.ObtenerInformacionIntegrador();
            Assert.Equal(new[] { 1000, 1000 }, new[] { folios.Produccion_FoliosTotal, folios.Pruebas_FoliosTotal });
            Assert.InRange(folios.Pruebas_FoliosConsumidos, 0, 1000);
        }
    }
}
