<?xml version="1.0" encoding="utf-8"?>
<!-- Turns the check's errors (Report/Error, each with its module) into the HTML report. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" indent="yes" />
  <xsl:template match="/Report">
    <html>
      <head>
        <title>CAD Checker Report - <xsl:value-of select="@drawing" /></title>
        <link rel="stylesheet" type="text/css" href="style.css" />
      </head>
      <body>
        <img src="Images/Logo.png" alt="Logo" />
        <h1>Drawing: <xsl:value-of select="@drawing" /></h1>
        <p>Checked: <xsl:value-of select="@date" /></p>
        <xsl:choose>
          <xsl:when test="Error">
            <table>
              <xsl:for-each select="Error">
                <tr>
                  <td><img src="Images/STDR_{translate(@module, 'ABCDEFGHIJKLMNOPQRSTUVWXYZ', 'abcdefghijklmnopqrstuvwxyz')}.png" alt="{@module}" /></td>
                  <td><xsl:value-of select="." /></td>
                </tr>
              </xsl:for-each>
            </table>
          </xsl:when>
          <xsl:otherwise>
            <p>The drawing meets the standard.</p>
          </xsl:otherwise>
        </xsl:choose>
        <p>Errors: <xsl:value-of select="count(Error)" /></p>
      </body>
    </html>
  </xsl:template>
</xsl:stylesheet>
