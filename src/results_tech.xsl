<?xml version="1.0" encoding="utf-8"?>
<!-- The surface summary of a gbXML model: a table with each Surface's id, surfaceType and area.
     LengthFactor is metres per model unit, so Width x Height x LengthFactor squared is in m². -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:gb="http://www.gbxml.org/schema">
  <xsl:output method="html" encoding="utf-8" />
  <xsl:param name="LengthFactor" select="1" />

  <xsl:template match="/">
    <html>
      <head>
        <title>Surface Summary</title>
      </head>
      <body>
        <h1>Surface Summary</h1>
        <table border="1">
          <tr>
            <th>Surface</th>
            <th>Type</th>
            <th>Area (m&#178;)</th>
          </tr>
          <xsl:for-each select="//gb:Surface">
            <tr>
              <td><xsl:value-of select="@id" /></td>
              <td><xsl:value-of select="@surfaceType" /></td>
              <td><xsl:value-of select="format-number(gb:RectangularGeometry/gb:Width * gb:RectangularGeometry/gb:Height * $LengthFactor * $LengthFactor, '0.00')" /></td>
            </tr>
          </xsl:for-each>
        </table>
      </body>
    </html>
  </xsl:template>
</xsl:stylesheet>
