<?xml version="1.0" encoding="utf-8"?>
<!-- The Wall layout: the events document (from CreateEvents.xslt) as XSL-FO, a page a month with
     the month's image above its name, the weekday names and the week rows, then a
     closing page with the calendar information. All sizes are numbers in unit. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform"
	xmlns:fo="http://www.w3.org/1999/XSL/Format">
	<xsl:param name="width" select="210"/>
	<xsl:param name="height" select="297"/>
	<xsl:param name="unit" select="'mm'"/>
	<xsl:param name="imageRatioWidth" select="4"/>
	<xsl:param name="imageRatioHeight" select="3"/>
	<xsl:param name="monthName" select="'1'"/>
	<xsl:param name="leftMargin" select="0"/>
	<xsl:param name="rightMargin" select="0"/>
	<xsl:param name="topMargin" select="18"/>
	<xsl:param name="bottomMargin" select="0"/>
	<xsl:param name="monthNameHeight" select="12"/>
	<xsl:param name="weekdayNameHeight" select="5"/>
	<xsl:param name="calendarInformation" select="''"/>
	<xsl:param name="monthImages" select="/.."/>
	<xsl:param name="flagImage" select="/.."/>
	<xsl:param name="moonPhaseImages" select="/.."/>

	<xsl:variable name="textWidth" select="$width - $leftMargin - $rightMargin"/>
	<!-- The image keeps the set ratio across the text width, but takes at most three fifths of the body
	     height, narrower then and centred, so that the rest of the month stays on its page. -->
	<xsl:variable name="bodyHeight" select="$height - $topMargin - $bottomMargin"/>
	<xsl:variable name="imageWidth">
		<xsl:choose>
			<xsl:when test="$textWidth * $imageRatioHeight div $imageRatioWidth > 3 * $bodyHeight div 5">
				<xsl:value-of select="3 * $bodyHeight div 5 * $imageRatioWidth div $imageRatioHeight"/>
			</xsl:when>
			<xsl:otherwise><xsl:value-of select="$textWidth"/></xsl:otherwise>
		</xsl:choose>
	</xsl:variable>
	<xsl:variable name="imageHeight" select="$imageWidth * $imageRatioHeight div $imageRatioWidth"/>
	<!-- What is left below the image, the month name and the weekday names, for the week rows. -->
	<xsl:variable name="rowsHeight" select="0.9 * ($bodyHeight - $imageHeight - 1.3 * $weekdayNameHeight - ($monthName = '1') * 1.3 * $monthNameHeight)"/>
	<xsl:variable name="start" select="/year/@startingWeekday"/>

	<xsl:template match="/year">
		<fo:root font-family="Helvetica">
			<fo:layout-master-set>
				<fo:simple-page-master master-name="page" page-width="{$width}{$unit}" page-height="{$height}{$unit}"
					margin-left="{$leftMargin}{$unit}" margin-right="{$rightMargin}{$unit}"
					margin-top="{$topMargin}{$unit}" margin-bottom="{$bottomMargin}{$unit}">
					<fo:region-body/>
				</fo:simple-page-master>
			</fo:layout-master-set>
			<xsl:apply-templates select="month"/>
			<fo:page-sequence master-reference="page">
				<fo:flow flow-name="xsl-region-body">
					<fo:block font-size="{$weekdayNameHeight}{$unit}" text-align="center"
						linefeed-treatment="preserve"><xsl:value-of select="$calendarInformation"/></fo:block>
				</fo:flow>
			</fo:page-sequence>
		</fo:root>
	</xsl:template>

	<xsl:template match="month">
		<xsl:variable name="image" select="$monthImages/image[@index = current()/@index]/@src"/>
		<fo:page-sequence master-reference="page">
			<fo:flow flow-name="xsl-region-body">
				<fo:block-container height="{$imageHeight}{$unit}">
					<fo:block line-height="0" text-align="center">
						<xsl:if test="$image">
							<fo:external-graphic src="url('{$image}')" content-width="{$imageWidth}{$unit}" content-height="{$imageHeight}{$unit}"/>
						</xsl:if>
					</fo:block>
				</fo:block-container>
				<xsl:if test="$monthName = '1'">
					<fo:block font-size="{$monthNameHeight}{$unit}" line-height="1.3" text-align="center" font-weight="bold">
						<xsl:value-of select="@name"/>
					</fo:block>
				</xsl:if>
				<fo:table table-layout="fixed" width="100%">
					<fo:table-column column-width="{0.06 * $textWidth}{$unit}"/>
					<fo:table-column column-width="{0.94 * $textWidth div 7}{$unit}" number-columns-repeated="7"/>
					<fo:table-header>
						<fo:table-row font-size="{$weekdayNameHeight}{$unit}" line-height="1.3">
							<fo:table-cell><fo:block/></fo:table-cell>
							<xsl:for-each select="/year/calendar/weekdays/weekday">
								<xsl:sort select="(@index - $start + 7) mod 7" data-type="number"/>
								<fo:table-cell text-align="center">
									<xsl:if test="@index = 7"><xsl:attribute name="color">red</xsl:attribute></xsl:if>
									<fo:block><xsl:value-of select="@name"/></fo:block>
								</fo:table-cell>
							</xsl:for-each>
						</fo:table-row>
					</fo:table-header>
					<fo:table-body>
						<xsl:apply-templates select="week">
							<xsl:with-param name="rowHeight" select="$rowsHeight div count(week)"/>
						</xsl:apply-templates>
					</fo:table-body>
				</fo:table>
			</fo:flow>
		</fo:page-sequence>
	</xsl:template>

	<xsl:template match="week">
		<xsl:param name="rowHeight"/>
		<fo:table-row height="{$rowHeight}{$unit}" font-size="{0.5 * $weekdayNameHeight}{$unit}">
			<fo:table-cell border-top="0.5pt solid gray" padding="0.5mm" color="gray">
				<fo:block><xsl:value-of select="@number"/></fo:block>
			</fo:table-cell>
			<xsl:apply-templates select="day|blank"/>
		</fo:table-row>
	</xsl:template>

	<xsl:template match="blank">
		<fo:table-cell border-top="0.5pt solid gray"><fo:block/></fo:table-cell>
	</xsl:template>

	<xsl:template match="day">
		<fo:table-cell border-top="0.5pt solid gray" padding="0.5mm">
			<xsl:if test="@weekday = 7 or event[@holiday = 1]"><xsl:attribute name="color">red</xsl:attribute></xsl:if>
			<fo:block font-size="{$weekdayNameHeight}{$unit}" font-weight="bold">
				<xsl:value-of select="@day"/>
				<xsl:if test="@moonPhase">
					<xsl:text> </xsl:text>
					<fo:external-graphic src="url('{$moonPhaseImages/image[@index = current()/@moonPhase]/@src}')"
						content-height="{0.6 * $weekdayNameHeight}{$unit}"/>
				</xsl:if>
				<xsl:if test="event[@flag = 1]">
					<xsl:text> </xsl:text>
					<fo:external-graphic src="url('{$flagImage/image/@src}')" content-height="{0.6 * $weekdayNameHeight}{$unit}"/>
				</xsl:if>
			</fo:block>
			<xsl:for-each select="event">
				<fo:block><xsl:value-of select="@name"/></fo:block>
			</xsl:for-each>
		</fo:table-cell>
	</xsl:template>
</xsl:stylesheet>
