<?xml version="1.0" encoding="UTF-8"?>
<!-- The Shopify{API} download's import file, which the converter XMLConverter.exe makes with this file
     (/XSLTNAME=Shopify): the pages of orders the download joined (LorveTorFrame/orders/order, each with
     its line-items/line-item) as tab-delimited text, a heading row and then one row per line item, the
     order's fields repeated on each (Shopify{API}.Map reads it). -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="text" encoding="UTF-8"/>
  <xsl:variable name="tab" select="'&#9;'"/>
  <xsl:template match="/">
    <xsl:text>Order Number	Order Date	Status	First Name	Last Name	Company	Email	Phone	Address	Address 2	City	State	Zip	Country	Ship First Name	Ship Last Name	Ship Address	Ship Address 2	Ship City	Ship State	Ship Zip	Ship Country	Ship Method	Item	Description	Quantity	Price	Shipping	Tax	Discount	Order Total&#10;</xsl:text>
    <xsl:for-each select="//orders/order/line-items/line-item">
      <xsl:variable name="o" select="../.."/>
      <xsl:variable name="b" select="$o/billing-address"/>
      <xsl:variable name="s" select="$o/shipping-address"/>
      <xsl:value-of select="concat($o/order-number, $tab, substring($o/created-at, 1, 10), ' ', substring($o/created-at, 12, 8), $tab, $o/financial-status, $tab)"/>
      <xsl:value-of select="concat($b/first-name, $tab, $b/last-name, $tab, $b/company, $tab, $o/email, $tab, $b/phone, $tab)"/>
      <xsl:value-of select="concat($b/address1, $tab, $b/address2, $tab, $b/city, $tab, $b/province-code, $tab, $b/zip, $tab, $b/country-code, $tab)"/>
      <xsl:value-of select="concat($s/first-name, $tab, $s/last-name, $tab, $s/address1, $tab, $s/address2, $tab, $s/city, $tab)"/>
      <xsl:value-of select="concat($s/province-code, $tab, $s/zip, $tab, $s/country-code, $tab, $o/shipping-lines/shipping-line[1]/title, $tab)"/>
      <xsl:value-of select="concat(sku, $tab, title, $tab, quantity, $tab, price, $tab)"/>
      <xsl:value-of select="concat(sum($o/shipping-lines/shipping-line/price), $tab, $o/total-tax, $tab, $o/total-discounts, $tab, $o/total-price, '&#10;')"/>
    </xsl:for-each>
  </xsl:template>
</xsl:stylesheet>
