<?xml version="1.0" encoding="UTF-8"?>
<!-- The BigCommerce{API} download's import file: the store's orders (orders/order, each with its
     products/product and shipping_addresses/address) as tab-delimited text, a heading row and then one
     row per product, the order's fields repeated on each (BigCommerce{API}.Map reads it). -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="text" encoding="UTF-8"/>
  <xsl:variable name="tab" select="'&#9;'"/>
  <xsl:template match="/">
    <xsl:text>Order Number	Order Date	Status	First Name	Last Name	Company	Email	Phone	Address	Address 2	City	State	Zip	Country	Ship First Name	Ship Last Name	Ship Address	Ship Address 2	Ship City	Ship State	Ship Zip	Ship Country	Ship Method	Item	Description	Quantity	Price	Shipping	Tax	Discount	Order Total&#10;</xsl:text>
    <xsl:for-each select="orders/order/products/product">
      <xsl:variable name="o" select="../.."/>
      <xsl:variable name="b" select="$o/billing_address"/>
      <xsl:variable name="s" select="$o/shipping_addresses/address[1]"/>
      <xsl:value-of select="concat($o/id, $tab, substring($o/date_created, 6, 20), $tab, $o/status, $tab)"/>
      <xsl:value-of select="concat($b/first_name, $tab, $b/last_name, $tab, $b/company, $tab, $b/email, $tab, $b/phone, $tab)"/>
      <xsl:value-of select="concat($b/street_1, $tab, $b/street_2, $tab, $b/city, $tab, $b/state, $tab, $b/zip, $tab, $b/country, $tab)"/>
      <xsl:value-of select="concat($s/first_name, $tab, $s/last_name, $tab, $s/street_1, $tab, $s/street_2, $tab, $s/city, $tab)"/>
      <xsl:value-of select="concat($s/state, $tab, $s/zip, $tab, $s/country, $tab, $s/shipping_method, $tab)"/>
      <xsl:value-of select="concat(sku, $tab, name, $tab, quantity, $tab, price_inc_tax, $tab)"/>
      <xsl:value-of select="concat($o/shipping_cost_inc_tax, $tab, $o/total_tax, $tab, $o/coupon_discount, $tab, $o/total_inc_tax, '&#10;')"/>
    </xsl:for-each>
  </xsl:template>
</xsl:stylesheet>
