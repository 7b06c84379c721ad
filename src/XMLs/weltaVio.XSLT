<?xml version="1.0" encoding="UTF-8"?>
<!-- The weltaVio download's import file (XMLConverter applies it to the _All.XML file weltaVioGetOrders
     writes): the orders (Framing/OrderDetails, each with its products/product and the customer's
     Contact_RetrieveByEntityIDResult) as tab-delimited text, a heading row and then one row per
     product, the order's fields repeated on each (weltaVio.Map reads it). -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="text" encoding="UTF-8"/>
  <xsl:variable name="tab" select="'&#9;'"/>
  <xsl:template match="/">
    <xsl:text>Order ID	Order Type	Order Date	First Name	Last Name	Email	Item	Description	Quantity	Price&#10;</xsl:text>
    <xsl:for-each select="//OrderDetails/products/product">
      <xsl:variable name="o" select="../.."/>
      <xsl:variable name="c" select="$o/Contact_RetrieveByEntityIDResult"/>
      <xsl:value-of select="concat($o/orderId, $tab, $o/orderType, $tab, $o/createDate, $tab, $c/firstName, $tab, $c/lastName, $tab, $c/username, $tab)"/>
      <xsl:value-of select="concat(productCode, $tab, productName, $tab, units, $tab, unitPrice, '&#10;')"/>
    </xsl:for-each>
  </xsl:template>
</xsl:stylesheet>
