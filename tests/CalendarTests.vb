Imports System.Windows.Forms
Imports System.Xml
Imports Xunit

Public Class CalendarTests

    ''' <summary>
    ''' Runs the form's CreateYear and CreateEvents on calendars\Sweden.xml as RenderButton_Click does,
    ''' with the form's inputs set, and returns the events document.
    ''' </summary>
    Private Shared Function MakeYear(year As Integer, gmt As Integer, weekNumbering As String, startingWeekday As Integer) As XmlDocument
        ' The form is opened and shown so its controls exist, and the Finally block closes it even
        ' when a step throws, so no window is left open for the next test.
        Dim form = FormTests.OpenForm()
        Try
            CType(FormTests.Member(form, "YearSelect"), NumericUpDown).Value = year
            CType(FormTests.Member(form, "GMTSelect"), NumericUpDown).Value = gmt
            CType(FormTests.Member(form, "WeekTypeSelect"), ComboBox).SelectedItem = weekNumbering
            CType(FormTests.Member(form, "StartingDaySelect"), NumericUpDown).Value = startingWeekday
            ' Both files go to the temp folder under names built only from the year, so calls for
            ' the same year overwrite each other's files; year 2009 gives CalrendarTest2009.xml
            ' and CalrendarTest2009Event.xml there.
            Dim yearPath = IO.Path.GetTempPath() + "CalrendarTest" + year.ToString() + ".xml"
            Dim eventsPath = IO.Path.GetTempPath() + "CalrendarTest" + year.ToString() + "Event.xml"
            ' The order matters: CreateEvents is given the year file that CreateYear writes, and
            ' the file CreateEvents writes is the document returned.
            FormTests.Invoke(form, "CreateYear", FormTests.ProgramPath & "\calendars\Sweden.xml", yearPath)
            FormTests.Invoke(form, "CreateEvents", yearPath, eventsPath)
            Dim document As New XmlDocument()
            document.Load(eventsPath)
            Return document
        Finally
            form.Close()
        End Try
    End Function

    <Fact>
    Public Sub IsoWeeksRunMondayToSunday()
        ' With ISO numbering, 2009-01-01 must carry weekday 4 and sit in week 1, while 2009-12-31
        ' sits in week 53; a day's week number is read through its parent's number attribute.
        Dim document = MakeYear(2009, 1, "ISO", 1)
        Dim newYear = document.SelectSingleNode("//day[@date='2009-01-01']")
        Assert.Equal("4", newYear.Attributes("weekday").Value)
        Assert.Equal("1", newYear.SelectSingleNode("../@number").Value)
        Assert.Equal("53", document.SelectSingleNode("//day[@date='2009-12-31']/../@number").Value)
        ' The seventh child of March's first week must be day 1, so with weeks starting on weekday
        ' 1 that row ends on March 1.
        Assert.Equal("1", document.SelectSingleNode("//month[@index='3']/week[1]/*[7]/@day").Value)
        ' Only month elements with a name attribute are counted, and there must be twelve.
        Assert.Equal(12, document.SelectNodes("/year/month[@name]").Count)
    End Sub

    <Fact>
    Public Sub UsWeeksInRowsFromSunday()
        ' With US numbering and starting weekday 7, the row whose first child is 2009-01-04 must
        ' be week 2.
        Dim document = MakeYear(2009, 1, "US", 7)
        Assert.Equal("2", document.SelectSingleNode("//week[*[1]/@date='2009-01-04']/@number").Value)
        ' A weekday-7 day with a preceding sibling would be one that doesn't open its row, so none
        ' may exist; every row must also hold exactly seven children.
        Assert.Equal(0, document.SelectNodes("//week/day[@weekday = '7' and preceding-sibling::*]").Count)
        Assert.Equal(0, document.SelectNodes("//week[count(*) != 7]").Count)
    End Sub

    <Fact>
    Public Sub EventsFallOnTheirDays()
        Dim document = MakeYear(2009, 1, "ISO", 1)
        ' Each entry is a ten-character date, a space and an event name. Substring(11) takes the
        ' name and Substring(0, 10) the date, and that name must match exactly one event.
        For Each expected In {"2009-04-10 Långfredagen", "2009-04-12 Påskdagen", "2009-05-21 Kristi himmelsfärdsdag", "2009-06-19 Midsommarafton", "2009-01-01 Nyårsdagen"}
            Dim events = document.SelectNodes("//event[@name='" + expected.Substring(11) + "']/../@date")
            Assert.Equal(1, events.Count)
            Assert.Equal(expected.Substring(0, 10), events(0).Value)
        Next
        ' The day after the last listed event, 2009-06-20, must carry an event with flag 1.
        Assert.Equal("1", document.SelectSingleNode("//day[@date='2009-06-20']/event/@flag").Value)
        ' Separate years, 2038 and 2010, check the same lookup on other dates.
        Assert.Equal("2038-04-25", MakeYear(2038, 1, "ISO", 1).SelectSingleNode("//event[@name='Påskdagen']/../@date").Value)
        ' A weekday range that crosses into the next month: Saturday 31 October to 6 November.
        Assert.Equal("2010-11-06", MakeYear(2010, 1, "ISO", 1).SelectSingleNode("//event[@name='Alla helgons dag']/../@date").Value)
    End Sub

    <Fact>
    Public Sub MoonPhasesFallOnTheirLocalDays()
        Dim document = MakeYear(2009, 1, "ISO", 1)
        ' Moon phases are stored as a moonPhase attribute on the day they fall on, and January
        ' 2009 must have exactly four such days.
        Assert.Equal("2", document.SelectSingleNode("//day[@date='2009-01-11']/@moonPhase").Value)
        Assert.Equal("0", document.SelectSingleNode("//day[@date='2009-01-26']/@moonPhase").Value)
        Assert.Equal(4, document.SelectNodes("//month[@index='1']//day[@moonPhase]").Count)
        ' The same moment can land on different local days: with GMT offset 1 the phase-2 day of
        ' July 2018 is the 27th, while with offset 4 it moves to the 28th.
        Assert.Equal("2", MakeYear(2018, 1, "ISO", 1).SelectSingleNode("//day[@date='2018-07-27']/@moonPhase").Value)
        Assert.Equal("2018-07-28", MakeYear(2018, 4, "ISO", 1).SelectSingleNode("//day[@moonPhase='2' and starts-with(@date, '2018-07')]/@date").Value)
    End Sub

End Class
