<?xml version="1.0" encoding="utf-8"?>
<!-- The report's stylesheet: turns the DOC/BODY document that HTML出力 writes into an HTML page. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" encoding="utf-8" />
  <xsl:template match="/DOC/BODY">
    <html>
      <head>
        <title><xsl:value-of select="TITLE" /></title>
      </head>
      <body>
        <h1><xsl:value-of select="TITLE" /></h1>
        <xsl:apply-templates select="MAINTXT" />
      </body>
    </html>
  </xsl:template>
  <xsl:template match="MAINTXT">
    <p><xsl:value-of select="タブ" /></p>
    <h2>入力した事項</h2>
    <table border="1">
      <xsl:for-each select="入力した事項/*[not(self::弁済期)]">
        <tr><th><xsl:value-of select="name()" /></th><td><xsl:value-of select="." /></td></tr>
      </xsl:for-each>
      <xsl:for-each select="入力した事項/弁済期/期">
        <tr><th><xsl:value-of select="行" /></th><td><xsl:value-of select="時期" /></td></tr>
      </xsl:for-each>
    </table>
    <h2>計算の結果</h2>
    <table border="1">
      <xsl:for-each select="計算の結果/*">
        <tr><th><xsl:value-of select="name()" /></th><td><xsl:value-of select="." /></td></tr>
      </xsl:for-each>
    </table>
    <h2>結果</h2>
    <table border="1">
      <tr>
        <xsl:for-each select="結果/行[1]/*"><th><xsl:value-of select="name()" /></th></xsl:for-each>
      </tr>
      <xsl:for-each select="結果/行">
        <tr><xsl:for-each select="*"><td><xsl:value-of select="." /></td></xsl:for-each></tr>
      </xsl:for-each>
      <tr>
        <th colspan="6">合計</th>
        <td><xsl:value-of select="結果/合計/弁済額" /></td>
        <td></td>
        <td></td>
        <td><xsl:value-of select="結果/合計/利息" /></td>
        <td><xsl:value-of select="結果/合計/損害金" /></td>
      </tr>
    </table>
  </xsl:template>
</xsl:stylesheet>
