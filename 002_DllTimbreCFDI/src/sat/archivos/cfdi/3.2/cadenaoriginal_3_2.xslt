<?xml version="1.0" encoding="UTF-8"?>
<!-- Cadena original del CFDI 3.2 (Anexo 20 del SAT), plain working form: "||" and the values of the
     comprobante's attributes in the order of the standard, each after a "|", white space collapsed,
     optional ones only when present, then "||". Complements have no templates here. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:cfdi="http://www.sat.gob.mx/cfd/3">
  <xsl:output method="text" version="1.0" encoding="UTF-8" indent="no"/>

  <xsl:template match="/">|<xsl:apply-templates select="/cfdi:Comprobante"/>||</xsl:template>

  <!-- Optional value: written when the attribute is present. -->
  <xsl:template match="@*">|<xsl:value-of select="normalize-space(.)"/></xsl:template>
  <!-- Required value: always written. -->
  <xsl:template name="R"><xsl:param name="v"/>|<xsl:value-of select="normalize-space($v)"/></xsl:template>

  <xsl:template match="cfdi:Comprobante">
    <xsl:call-template name="R"><xsl:with-param name="v" select="@version"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@fecha"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@tipoDeComprobante"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@formaDePago"/></xsl:call-template>
    <xsl:apply-templates select="@condicionesDePago"/>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@subTotal"/></xsl:call-template>
    <xsl:apply-templates select="@descuento"/>
    <xsl:apply-templates select="@TipoCambio"/>
    <xsl:apply-templates select="@Moneda"/>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@total"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@metodoDePago"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@LugarExpedicion"/></xsl:call-template>
    <xsl:apply-templates select="@NumCtaPago"/>
    <xsl:apply-templates select="@FolioFiscalOrig"/>
    <xsl:apply-templates select="@SerieFolioFiscalOrig"/>
    <xsl:apply-templates select="@FechaFolioFiscalOrig"/>
    <xsl:apply-templates select="@MontoFolioFiscalOrig"/>
    <xsl:apply-templates select="cfdi:Emisor"/>
    <xsl:apply-templates select="cfdi:Receptor"/>
    <xsl:apply-templates select="cfdi:Conceptos/cfdi:Concepto"/>
    <xsl:for-each select="cfdi:Impuestos/cfdi:Retenciones/cfdi:Retencion">
      <xsl:call-template name="R"><xsl:with-param name="v" select="@impuesto"/></xsl:call-template>
      <xsl:call-template name="R"><xsl:with-param name="v" select="@importe"/></xsl:call-template>
    </xsl:for-each>
    <xsl:apply-templates select="cfdi:Impuestos/@totalImpuestosRetenidos"/>
    <xsl:for-each select="cfdi:Impuestos/cfdi:Traslados/cfdi:Traslado">
      <xsl:call-template name="R"><xsl:with-param name="v" select="@impuesto"/></xsl:call-template>
      <xsl:call-template name="R"><xsl:with-param name="v" select="@tasa"/></xsl:call-template>
      <xsl:call-template name="R"><xsl:with-param name="v" select="@importe"/></xsl:call-template>
    </xsl:for-each>
    <xsl:apply-templates select="cfdi:Impuestos/@totalImpuestosTrasladados"/>
  </xsl:template>

  <xsl:template match="cfdi:Emisor">
    <xsl:call-template name="R"><xsl:with-param name="v" select="@rfc"/></xsl:call-template>
    <xsl:apply-templates select="@nombre"/>
    <xsl:for-each select="cfdi:DomicilioFiscal">
      <xsl:call-template name="R"><xsl:with-param name="v" select="@calle"/></xsl:call-template>
      <xsl:apply-templates select="@noExterior"/>
      <xsl:apply-templates select="@noInterior"/>
      <xsl:apply-templates select="@colonia"/>
      <xsl:apply-templates select="@localidad"/>
      <xsl:apply-templates select="@referencia"/>
      <xsl:call-template name="R"><xsl:with-param name="v" select="@municipio"/></xsl:call-template>
      <xsl:call-template name="R"><xsl:with-param name="v" select="@estado"/></xsl:call-template>
      <xsl:call-template name="R"><xsl:with-param name="v" select="@pais"/></xsl:call-template>
      <xsl:call-template name="R"><xsl:with-param name="v" select="@codigoPostal"/></xsl:call-template>
    </xsl:for-each>
    <xsl:apply-templates select="cfdi:ExpedidoEn"/>
    <xsl:for-each select="cfdi:RegimenFiscal">
      <xsl:call-template name="R"><xsl:with-param name="v" select="@Regimen"/></xsl:call-template>
    </xsl:for-each>
  </xsl:template>

  <xsl:template match="cfdi:Receptor">
    <xsl:call-template name="R"><xsl:with-param name="v" select="@rfc"/></xsl:call-template>
    <xsl:apply-templates select="@nombre"/>
    <xsl:apply-templates select="cfdi:Domicilio"/>
  </xsl:template>

  <!-- t_Ubicacion -->
  <xsl:template match="cfdi:ExpedidoEn|cfdi:Domicilio">
    <xsl:apply-templates select="@calle"/>
    <xsl:apply-templates select="@noExterior"/>
    <xsl:apply-templates select="@noInterior"/>
    <xsl:apply-templates select="@colonia"/>
    <xsl:apply-templates select="@localidad"/>
    <xsl:apply-templates select="@referencia"/>
    <xsl:apply-templates select="@municipio"/>
    <xsl:apply-templates select="@estado"/>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@pais"/></xsl:call-template>
    <xsl:apply-templates select="@codigoPostal"/>
  </xsl:template>

  <xsl:template match="cfdi:Concepto">
    <xsl:call-template name="R"><xsl:with-param name="v" select="@cantidad"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@unidad"/></xsl:call-template>
    <xsl:apply-templates select="@noIdentificacion"/>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@descripcion"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@valorUnitario"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@importe"/></xsl:call-template>
    <xsl:apply-templates select="cfdi:InformacionAduanera"/>
    <xsl:for-each select="cfdi:CuentaPredial">
      <xsl:call-template name="R"><xsl:with-param name="v" select="@numero"/></xsl:call-template>
    </xsl:for-each>
    <xsl:for-each select="cfdi:Parte">
      <xsl:call-template name="R"><xsl:with-param name="v" select="@cantidad"/></xsl:call-template>
      <xsl:apply-templates select="@unidad"/>
      <xsl:apply-templates select="@noIdentificacion"/>
      <xsl:call-template name="R"><xsl:with-param name="v" select="@descripcion"/></xsl:call-template>
      <xsl:apply-templates select="@valorUnitario"/>
      <xsl:apply-templates select="@importe"/>
      <xsl:apply-templates select="cfdi:InformacionAduanera"/>
    </xsl:for-each>
  </xsl:template>

  <xsl:template match="cfdi:InformacionAduanera">
    <xsl:call-template name="R"><xsl:with-param name="v" select="@numero"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@fecha"/></xsl:call-template>
    <xsl:apply-templates select="@aduana"/>
  </xsl:template>
</xsl:stylesheet>
