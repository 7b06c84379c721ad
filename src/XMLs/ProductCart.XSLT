<?xml version="1.0" encoding="UTF-8"?>
<!-- The ProductCart{API} download's import file: the gateway's orders (RESPONSE/Orders/Order, each with
     its Items/Item) as tab-delimited text, a heading row and then one row per item, the order's fields
     repeated on each (ProductCart{API}.Map reads it). -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="text" encoding="UTF-8"/>
  <xsl:variable name="tab" select="'&#9;'"/>
  <xsl:template match="/">
    <xsl:text>Order Number	Order Date	Status	First Name	Last Name	Company	Email	Phone	Address	Address 2	City	State	Zip	Country	Ship First Name	Ship Last Name	Ship Address	Ship Address 2	Ship City	Ship State	Ship Zip	Ship Country	Ship Method	Item	Description	Quantity	Price	Shipping	Tax	Discount	Order Total&#10;</xsl:text>
    <xsl:for-each select="RESPONSE/Orders/Order/Items/Item">
      <xsl:variable name="o" select="../.."/>
      <xsl:value-of select="concat($o/OrderID, $tab, $o/OrderDate, $tab, $o/PayStatus, $tab)"/>
      <xsl:value-of select="concat($o/BillFirstName, $tab, $o/BillLastName, $tab, $o/BillCompany, $tab, $o/CustomerEmail, $tab, $o/BillPhone, $tab)"/>
      <xsl:value-of select="concat($o/BillAddress1, $tab, $o/BillAddress2, $tab, $o/BillCity, $tab, $o/BillState, $tab, $o/BillZip, $tab, $o/BillCountry, $tab)"/>
      <xsl:value-of select="concat($o/ShipFirstName, $tab, $o/ShipLastName, $tab, $o/ShipAddress1, $tab, $o/ShipAddress2, $tab, $o/ShipCity, $tab)"/>
      <xsl:value-of select="concat($o/ShipState, $tab, $o/ShipZip, $tab, $o/ShipCountry, $tab, $o/ShipMethod, $tab)"/>
      <xsl:value-of select="concat(ItemCode, $tab, ItemName, $tab, Qty, $tab, Price, $tab)"/>
      <xsl:value-of select="concat($o/ShipFee, $tab, $o/Tax, $tab, $o/Discount, $tab, $o/Total, '&#10;')"/>
    </xsl:for-each>
  </xsl:template>
</xsl:stylesheet>
