<?xml version="1.0" encoding="utf-8"?>
<!-- Turns a gbXML model into a VRML97 world: one Shape for each Surface, whose face is the
     polygon of its PlanarGeometry and whose transparency is the parameter of its surfaceType's
     group. gbXML is Z-up and VRML Y-up, so the world is turned about the X axis. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:gb="http://www.gbxml.org/schema">
  <xsl:output method="text" encoding="utf-8" />
  <xsl:param name="ExteriorTrans" select="0.4" />
  <xsl:param name="InteriorTrans" select="0.6" />
  <xsl:param name="UndergroundTrans" select="0.4" />

  <xsl:template match="/">
    <xsl:text>#VRML V2.0 utf8&#10;Transform {&#10;  rotation 1 0 0 -1.5708&#10;  children [&#10;</xsl:text>
    <xsl:apply-templates select="//gb:Surface" />
    <xsl:text>  ]&#10;}&#10;</xsl:text>
  </xsl:template>

  <xsl:template match="gb:Surface">
    <xsl:variable name="type" select="@surfaceType" />
    <xsl:text>    Shape {&#10;      appearance Appearance { material Material { diffuseColor 0.8 0.8 0.8 transparency </xsl:text>
    <xsl:choose>
      <xsl:when test="$type = 'UndergroundWall' or $type = 'UndergroundSlab' or $type = 'UndergroundCeiling' or $type = 'SlabOnGrade'">
        <xsl:value-of select="$UndergroundTrans" />
      </xsl:when>
      <xsl:when test="$type = 'InteriorWall' or $type = 'InteriorFloor' or $type = 'Ceiling' or $type = 'Air'">
        <xsl:value-of select="$InteriorTrans" />
      </xsl:when>
      <xsl:otherwise>
        <xsl:value-of select="$ExteriorTrans" />
      </xsl:otherwise>
    </xsl:choose>
    <xsl:text> } }&#10;      geometry IndexedFaceSet {&#10;        solid FALSE&#10;        coord Coordinate { point [ </xsl:text>
    <xsl:for-each select="gb:PlanarGeometry/gb:PolyLoop/gb:CartesianPoint">
      <xsl:for-each select="gb:Coordinate">
        <xsl:value-of select="normalize-space(.)" />
        <xsl:text> </xsl:text>
      </xsl:for-each>
      <xsl:text>, </xsl:text>
    </xsl:for-each>
    <xsl:text>] }&#10;        coordIndex [ </xsl:text>
    <xsl:for-each select="gb:PlanarGeometry/gb:PolyLoop/gb:CartesianPoint">
      <xsl:value-of select="position() - 1" />
      <xsl:text> </xsl:text>
    </xsl:for-each>
    <xsl:text>-1 ]&#10;      }&#10;    }&#10;</xsl:text>
  </xsl:template>
</xsl:stylesheet>
