<?xml version="1.0" encoding="utf-8"?>
<!-- The 3DCart{API} download's support file (the download checks for it): the order pages as they come. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:template match="@*|node()">
    <xsl:copy><xsl:apply-templates select="@*|node()"/></xsl:copy>
  </xsl:template>
</xsl:stylesheet>
