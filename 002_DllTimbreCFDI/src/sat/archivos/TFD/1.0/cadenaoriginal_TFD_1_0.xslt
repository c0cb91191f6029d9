<?xml version="1.0" encoding="UTF-8"?>
<!-- Cadena original del Timbre Fiscal Digital 1.0 (Anexo 20 del SAT), plain working form:
     ||version|UUID|FechaTimbrado|selloCFD|noCertificadoSAT|| -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:tfd="http://www.sat.gob.mx/TimbreFiscalDigital">
  <xsl:output method="text" version="1.0" encoding="UTF-8" indent="no"/>

  <xsl:template match="/">|<xsl:apply-templates select="//tfd:TimbreFiscalDigital"/>||</xsl:template>

  <xsl:template name="R"><xsl:param name="v"/>|<xsl:value-of select="normalize-space($v)"/></xsl:template>

  <xsl:template match="tfd:TimbreFiscalDigital">
    <xsl:call-template name="R"><xsl:with-param name="v" select="@version"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@UUID"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@FechaTimbrado"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@selloCFD"/></xsl:call-template>
    <xsl:call-template name="R"><xsl:with-param name="v" select="@noCertificadoSAT"/></xsl:call-template>
  </xsl:template>
</xsl:stylesheet>
