<?xml version="1.0" encoding="utf-8"?>
<!-- From a calendar (calendars/*.xml) and the parameters year (1900 to 2099), gmt (hours from UTC),
     weekNumbering ("ISO" or "US") and startingWeekday (1 Monday to 7 Sunday), the year: its months
     with their names, each month's days in week rows that begin on startingWeekday, each row with
     its week number, each day with its date, weekday (1 Monday to 7 Sunday), day of the year and the
     moon phase that falls on it on the local date, if any (0 new moon, 1 first quarter, 2 full moon,
     3 last quarter). Cells of a row that belong to another month are blank elements. The calendar
     and the parameters go on into the output. Days are counted as Julian day numbers. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform"
	xmlns:msxsl="urn:schemas-microsoft-com:xslt" exclude-result-prefixes="msxsl">
	<xsl:param name="year" select="2009"/>
	<xsl:param name="gmt" select="0"/>
	<xsl:param name="weekNumbering" select="'ISO'"/>
	<xsl:param name="startingWeekday" select="1"/>

	<xsl:variable name="sevenRtf"><c/><c/><c/><c/><c/><c/><c/></xsl:variable>
	<xsl:variable name="seven" select="msxsl:node-set($sevenRtf)/c"/>

	<!-- Periodic terms of Meeus, Astronomical Algorithms, chapter 49, for the new moon (set 0),
	     the full moon (set 2) and the quarters (set 1); set w is the quarters' correction W, in
	     cosines (a sine shifted by 90 degrees). Each term is c * E^e * sin(m M + mp M' + f F + o Omega). -->
	<xsl:variable name="termsRtf">
		<t set="0" c="-0.40720" mp="1"/>
		<t set="0" c="0.17241" e="1" m="1"/>
		<t set="0" c="0.01608" mp="2"/>
		<t set="0" c="0.01039" f="2"/>
		<t set="0" c="0.00739" e="1" mp="1" m="-1"/>
		<t set="0" c="-0.00514" e="1" mp="1" m="1"/>
		<t set="0" c="0.00208" e="2" m="2"/>
		<t set="0" c="-0.00111" mp="1" f="-2"/>
		<t set="0" c="-0.00057" mp="1" f="2"/>
		<t set="0" c="0.00056" e="1" mp="2" m="1"/>
		<t set="0" c="-0.00042" mp="3"/>
		<t set="0" c="0.00042" e="1" m="1" f="2"/>
		<t set="0" c="0.00038" e="1" m="1" f="-2"/>
		<t set="0" c="-0.00024" e="1" mp="2" m="-1"/>
		<t set="0" c="-0.00017" o="1"/>
		<t set="2" c="-0.40614" mp="1"/>
		<t set="2" c="0.17302" e="1" m="1"/>
		<t set="2" c="0.01614" mp="2"/>
		<t set="2" c="0.01043" f="2"/>
		<t set="2" c="0.00734" e="1" mp="1" m="-1"/>
		<t set="2" c="-0.00515" e="1" mp="1" m="1"/>
		<t set="2" c="0.00209" e="2" m="2"/>
		<t set="2" c="-0.00111" mp="1" f="-2"/>
		<t set="2" c="-0.00057" mp="1" f="2"/>
		<t set="2" c="0.00056" e="1" mp="2" m="1"/>
		<t set="2" c="-0.00042" mp="3"/>
		<t set="2" c="0.00042" e="1" m="1" f="2"/>
		<t set="2" c="0.00038" e="1" m="1" f="-2"/>
		<t set="2" c="-0.00024" e="1" mp="2" m="-1"/>
		<t set="2" c="-0.00017" o="1"/>
		<t set="1" c="-0.62801" mp="1"/>
		<t set="1" c="0.17172" e="1" m="1"/>
		<t set="1" c="-0.01183" e="1" mp="1" m="1"/>
		<t set="1" c="0.00862" mp="2"/>
		<t set="1" c="0.00804" f="2"/>
		<t set="1" c="0.00454" e="1" mp="1" m="-1"/>
		<t set="1" c="0.00204" e="2" m="2"/>
		<t set="1" c="-0.00180" mp="1" f="-2"/>
		<t set="1" c="-0.00070" mp="1" f="2"/>
		<t set="1" c="-0.00040" mp="3"/>
		<t set="1" c="-0.00034" e="1" mp="2" m="-1"/>
		<t set="1" c="0.00032" e="1" m="1" f="2"/>
		<t set="1" c="0.00032" e="1" m="1" f="-2"/>
		<t set="1" c="-0.00028" e="2" mp="1" m="2"/>
		<t set="1" c="0.00027" e="1" mp="2" m="1"/>
		<t set="1" c="-0.00017" o="1"/>
		<t set="w" c="0.00306" shift="90"/>
		<t set="w" c="-0.00038" e="1" m="1" shift="90"/>
		<t set="w" c="0.00026" mp="1" shift="90"/>
		<t set="w" c="-0.00002" mp="1" m="-1" shift="90"/>
		<t set="w" c="0.00002" mp="1" m="1" shift="90"/>
		<t set="w" c="0.00002" f="2" shift="90"/>
	</xsl:variable>
	<xsl:variable name="terms" select="msxsl:node-set($termsRtf)/t"/>

	<!-- The local Julian day number of each moon phase from a lunation before the year to one after. -->
	<xsl:variable name="phasesRtf">
		<xsl:call-template name="lunations">
			<xsl:with-param name="k" select="floor(($year - 2000) * 12.3685) - 1"/>
		</xsl:call-template>
	</xsl:variable>
	<xsl:variable name="phases" select="msxsl:node-set($phasesRtf)/phase"/>

	<xsl:variable name="previousFirstDay">
		<xsl:call-template name="jdn"><xsl:with-param name="y" select="$year - 1"/><xsl:with-param name="m" select="1"/></xsl:call-template>
	</xsl:variable>
	<xsl:variable name="firstDay">
		<xsl:call-template name="jdn"><xsl:with-param name="y" select="$year"/><xsl:with-param name="m" select="1"/></xsl:call-template>
	</xsl:variable>
	<xsl:variable name="nextFirstDay">
		<xsl:call-template name="jdn"><xsl:with-param name="y" select="$year + 1"/><xsl:with-param name="m" select="1"/></xsl:call-template>
	</xsl:variable>

	<xsl:template match="/calendar">
		<year value="{$year}" gmt="{$gmt}" weekNumbering="{$weekNumbering}" startingWeekday="{$startingWeekday}">
			<xsl:copy-of select="."/>
			<xsl:for-each select="months/month">
				<xsl:variable name="first">
					<xsl:call-template name="jdn"><xsl:with-param name="y" select="$year"/><xsl:with-param name="m" select="@index"/></xsl:call-template>
				</xsl:variable>
				<xsl:variable name="next">
					<xsl:call-template name="jdn"><xsl:with-param name="y" select="$year + floor(@index div 12)"/><xsl:with-param name="m" select="@index mod 12 + 1"/></xsl:call-template>
				</xsl:variable>
				<month index="{@index}" name="{@name}">
					<xsl:call-template name="weeks">
						<xsl:with-param name="month" select="@index"/>
						<xsl:with-param name="first" select="$first"/>
						<xsl:with-param name="last" select="$next - 1"/>
						<xsl:with-param name="rowStart" select="$first - ($first mod 7 + 8 - $startingWeekday) mod 7"/>
					</xsl:call-template>
				</month>
			</xsl:for-each>
		</year>
	</xsl:template>

	<!-- Julian day number of the first day of month m in year y (Gregorian). -->
	<xsl:template name="jdn">
		<xsl:param name="y"/>
		<xsl:param name="m"/>
		<xsl:variable name="a" select="floor((14 - $m) div 12)"/>
		<xsl:variable name="yy" select="$y + 4800 - $a"/>
		<xsl:variable name="mm" select="$m + 12 * $a - 3"/>
		<xsl:value-of select="1 + floor((153 * $mm + 2) div 5) + 365 * $yy + floor($yy div 4) - floor($yy div 100) + floor($yy div 400) - 32045"/>
	</xsl:template>

	<!-- The month's week rows from the one that starts on rowStart. -->
	<xsl:template name="weeks">
		<xsl:param name="month"/>
		<xsl:param name="first"/>
		<xsl:param name="last"/>
		<xsl:param name="rowStart"/>
		<week>
			<xsl:attribute name="number">
				<xsl:call-template name="weekNumber">
					<xsl:with-param name="rowStart" select="$rowStart"/>
				</xsl:call-template>
			</xsl:attribute>
			<xsl:for-each select="$seven">
				<xsl:variable name="jdn" select="$rowStart + position() - 1"/>
				<xsl:choose>
					<xsl:when test="$jdn &lt; $first or $jdn &gt; $last"><blank/></xsl:when>
					<xsl:otherwise>
						<xsl:variable name="day" select="$jdn - $first + 1"/>
						<day date="{concat($year, '-', format-number($month, '00'), '-', format-number($day, '00'))}"
							day="{$day}" weekday="{$jdn mod 7 + 1}" ordinal="{$jdn - $firstDay + 1}">
							<xsl:if test="$phases[@jdn = $jdn]">
								<xsl:attribute name="moonPhase"><xsl:value-of select="$phases[@jdn = $jdn]/@type"/></xsl:attribute>
							</xsl:if>
						</day>
					</xsl:otherwise>
				</xsl:choose>
			</xsl:for-each>
		</week>
		<xsl:if test="$rowStart + 7 &lt;= $last">
			<xsl:call-template name="weeks">
				<xsl:with-param name="month" select="$month"/>
				<xsl:with-param name="first" select="$first"/>
				<xsl:with-param name="last" select="$last"/>
				<xsl:with-param name="rowStart" select="$rowStart + 7"/>
			</xsl:call-template>
		</xsl:if>
	</xsl:template>

	<!-- The week number of the row's Thursday under ISO 8601 (weeks from Monday, week 1 holds the
	     year's first Thursday), or of the row's Saturday under US numbering (weeks from Sunday, week 1
	     holds 1 January). -->
	<xsl:template name="weekNumber">
		<xsl:param name="rowStart"/>
		<xsl:variable name="reference" select="4 + 2 * ($weekNumbering = 'US')"/>
		<xsl:variable name="day" select="$rowStart + ($reference - $startingWeekday + 7) mod 7"/>
		<xsl:variable name="yearStart">
			<xsl:choose>
				<xsl:when test="$day &lt; $firstDay"><xsl:value-of select="$previousFirstDay"/></xsl:when>
				<xsl:when test="$day &gt;= $nextFirstDay"><xsl:value-of select="$nextFirstDay"/></xsl:when>
				<xsl:otherwise><xsl:value-of select="$firstDay"/></xsl:otherwise>
			</xsl:choose>
		</xsl:variable>
		<xsl:value-of select="floor(($day - $yearStart + ($weekNumbering = 'US') * (($yearStart + 1) mod 7)) div 7) + 1"/>
	</xsl:template>

	<!-- The four phases of lunation k and of each lunation after it, 15 in all. -->
	<xsl:template name="lunations">
		<xsl:param name="k"/>
		<xsl:param name="count" select="15"/>
		<xsl:for-each select="$seven[position() &lt;= 4]">
			<xsl:call-template name="phase">
				<xsl:with-param name="k" select="$k + (position() - 1) div 4"/>
				<xsl:with-param name="type" select="position() - 1"/>
			</xsl:call-template>
		</xsl:for-each>
		<xsl:if test="$count &gt; 1">
			<xsl:call-template name="lunations">
				<xsl:with-param name="k" select="$k + 1"/>
				<xsl:with-param name="count" select="$count - 1"/>
			</xsl:call-template>
		</xsl:if>
	</xsl:template>

	<!-- Meeus, chapter 49: the time of the phase, then the local Julian day number it falls on. -->
	<xsl:template name="phase">
		<xsl:param name="k"/>
		<xsl:param name="type"/>
		<xsl:variable name="T" select="$k div 1236.85"/>
		<xsl:variable name="jde" select="2451550.09766 + 29.530588861 * $k + 0.00015437 * $T * $T - 0.00000015 * $T * $T * $T + 0.00000000073 * $T * $T * $T * $T"/>
		<xsl:variable name="E" select="1 - 0.002516 * $T - 0.0000074 * $T * $T"/>
		<xsl:variable name="M" select="2.5534 + 29.1053567 * $k - 0.0000014 * $T * $T - 0.00000011 * $T * $T * $T"/>
		<xsl:variable name="Mp" select="201.5643 + 385.81693528 * $k + 0.0107582 * $T * $T + 0.00001238 * $T * $T * $T - 0.000000058 * $T * $T * $T * $T"/>
		<xsl:variable name="F" select="160.7108 + 390.67050284 * $k - 0.0016118 * $T * $T - 0.00000227 * $T * $T * $T + 0.000000011 * $T * $T * $T * $T"/>
		<xsl:variable name="O" select="124.7746 - 1.56375588 * $k + 0.0020672 * $T * $T + 0.00000215 * $T * $T * $T"/>
		<xsl:variable name="valuesRtf">
			<xsl:for-each select="$terms[@set = $type or (@set = 1 or @set = 'w') and $type mod 2 = 1]">
				<xsl:variable name="sine">
					<xsl:call-template name="sin">
						<xsl:with-param name="degrees" select="sum(@m) * $M + sum(@mp) * $Mp + sum(@f) * $F + sum(@o) * $O + sum(@shift)"/>
					</xsl:call-template>
				</xsl:variable>
				<v><xsl:value-of select="@c * $sine * ((sum(@e) = 0) + (sum(@e) = 1) * $E + (sum(@e) = 2) * $E * $E) * (1 - 2 * (@set = 'w' and $type = 3))"/></v>
			</xsl:for-each>
		</xsl:variable>
		<phase type="{$type}" jdn="{floor($jde + sum(msxsl:node-set($valuesRtf)/v) + $gmt div 24 + 0.5)}"/>
	</xsl:template>

	<!-- Sine of an angle in degrees: folded into -90 to 90 degrees, then its Taylor series. -->
	<xsl:template name="sin">
		<xsl:param name="degrees"/>
		<xsl:variable name="a" select="$degrees mod 360 - 360 * round(($degrees mod 360) div 360)"/>
		<xsl:variable name="r" select="($a + ($a &gt; 90) * (180 - 2 * $a) + ($a &lt; -90) * (-180 - 2 * $a)) * 0.017453292519943295"/>
		<xsl:variable name="r2" select="$r * $r"/>
		<xsl:value-of select="$r * (1 - $r2 div 6 * (1 - $r2 div 20 * (1 - $r2 div 42 * (1 - $r2 div 72 * (1 - $r2 div 110)))))"/>
	</xsl:template>
</xsl:stylesheet>
