<?xml version="1.0" encoding="utf-8"?>
<!-- The year document (from CreateYear.xslt) with each of its calendar's events placed on its
     day as <event name holiday flag/>: a fixed date, a day counted from Easter Sunday, or the
     first given weekday from one date to another. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
	<xsl:key name="date" match="day" use="concat(../../@index, '-', @day)"/>
	<xsl:variable name="year" select="/year/@value"/>

	<!-- Easter Sunday by the Gregorian computus (anonymous algorithm), as its day of the year. -->
	<xsl:variable name="a" select="$year mod 19"/>
	<xsl:variable name="b" select="floor($year div 100)"/>
	<xsl:variable name="h" select="(19 * $a + $b - floor($b div 4) - floor(($b - floor(($b + 8) div 25) + 1) div 3) + 15) mod 30"/>
	<xsl:variable name="l" select="(32 + 2 * ($b mod 4) + 2 * floor(($year mod 100) div 4) - $h - $year mod 4) mod 7"/>
	<xsl:variable name="n" select="$h + $l - 7 * floor(($a + 11 * $h + 22 * $l) div 451) + 114"/>
	<xsl:variable name="easter" select="key('date', concat(floor($n div 31), '-', $n mod 31 + 1))/@ordinal"/>

	<xsl:template match="@*|node()">
		<xsl:copy><xsl:apply-templates select="@*|node()"/></xsl:copy>
	</xsl:template>

	<xsl:template match="day">
		<xsl:variable name="day" select="."/>
		<xsl:copy>
			<xsl:apply-templates select="@*"/>
			<xsl:for-each select="/year/calendar/events/event">
				<xsl:variable name="from" select="key('date', weekday/@from)/@ordinal"/>
				<xsl:if test="date[@month = $day/../../@index and @day = $day/@day]
						or easter[$easter + @offset = $day/@ordinal]
						or weekday[@weekday = $day/@weekday and $day/@ordinal &gt;= $from
							and $day/@ordinal - 7 &lt; $from and $day/@ordinal &lt;= key('date', @to)/@ordinal]">
					<event name="{@name}" holiday="{@holiday}" flag="{@flag}"/>
				</xsl:if>
			</xsl:for-each>
		</xsl:copy>
	</xsl:template>
</xsl:stylesheet>
