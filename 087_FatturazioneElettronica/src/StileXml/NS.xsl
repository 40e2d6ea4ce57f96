<?xml version="1.0" encoding="utf-8"?>
<!-- The page of an invoice or of an exchange-system message, in its plainest form: every element with
     its value, nested as in the file. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" encoding="utf-8" indent="yes" />
  <xsl:template match="/">
    <html>
      <head>
        <meta charset="utf-8" />
        <style>body { font-family: sans-serif; font-size: 10pt; } table { border-collapse: collapse; } td { border: 1px solid #ccc; padding: 2px 6px; vertical-align: top; } td.n { font-weight: bold; }</style>
      </head>
      <body>
        <xsl:apply-templates select="*" />
      </body>
    </html>
  </xsl:template>
  <xsl:template match="*">
    <table>
      <tr>
        <td class="n"><xsl:value-of select="local-name()" /></td>
        <td>
          <xsl:for-each select="@*"><xsl:value-of select="concat(local-name(), '=', ., ' ')" /></xsl:for-each>
          <xsl:choose>
            <xsl:when test="*"><xsl:apply-templates select="*" /></xsl:when>
            <xsl:when test="local-name() = 'Attachment'">(allegato)</xsl:when>
            <xsl:otherwise><xsl:value-of select="." /></xsl:otherwise>
          </xsl:choose>
        </td>
      </tr>
    </table>
  </xsl:template>
</xsl:stylesheet>
