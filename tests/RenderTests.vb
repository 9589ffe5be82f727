Imports System.Windows.Forms
Imports Xunit

Public Class RenderTests

    ''' <summary>
    ''' Clicks a button of the form as the user does; a Windows Forms timer then closes the window
    ''' that the click opens (a message box), or hands it to answer (a file dialog). Returns the
    ''' caption of that window.
    ''' </summary>
    Private Shared Function Click(form As Form, handler As String, Optional answer As Action = Nothing) As String
        Dim caption As String = Nothing
        ' The timer ticks through the UI thread's message loop, which keeps running while the
        ' handler shows a modal window, so Tick fires while that window is open; it polls twice a
        ' second.
        Dim timer As New Timer() With {.Interval = 500}
        AddHandler timer.Tick,
            Sub()
                ' Any open form other than the test's own is taken to be the window the click
                ' opened. The timer stops first, so it acts on that window once.
                For Each open As Form In Application.OpenForms
                    If open IsNot form Then
                        timer.Stop()
                        caption = open.Text
                        If answer Is Nothing Then open.Close() Else answer()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        ' The handler is called directly with a Nothing sender and empty arguments, and it returns
        ' only after the modal window is closed or answered; if no window opened, caption stays
        ' Nothing.
        FormTests.Invoke(form, handler, Nothing, EventArgs.Empty)
        timer.Dispose()
        Return caption
    End Function

    ''' <summary>
    ''' Opens a form set to write outputType to outputPath with image width 4 and height 3; the
    ''' caller must close it.
    ''' </summary>
    Private Shared Function OutputForm(outputPath As String, outputType As String) As Global.Calrendar.Calrendar
        Dim form = FormTests.OpenForm()
        CType(FormTests.Member(form, "OutputTypeSelect"), ComboBox).SelectedItem = outputType
        CType(FormTests.Member(form, "OutputSelect"), TextBox).Text = outputPath
        CType(FormTests.Member(form, "ImageWidthSelect"), TextBox).Text = "4"
        CType(FormTests.Member(form, "ImageHeightSelect"), TextBox).Text = "3"
        Return form
    End Function

    Private Shared Function Folder() As String
        ' A random name under the temp folder gives each test its own empty folder, so directory
        ' listings see only what a render left there.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

    <Fact>
    Public Sub BrowseFillsImagePathAndSize()
        Dim form = FormTests.OpenForm()
        Try
            Dim preview = IO.Path.Combine(FormTests.ProgramPath, "layouts", "Wall.jpg")
            ' Mono's file dialog: its file name box and its Open button.
            Dim dialog = FormTests.Member(form, "OpenImageDialog")
            ' The answer fills the dialog's file name box and presses its Open button, so the
            ' handler goes on as if the user had picked the file.
            Click(form, "Button3_Click",
                Sub()
                    GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialog).Text = preview
                    GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialog).PerformClick()
                End Sub)
            ' Picking the file must put its path into Month3Select and set the image boxes to 201
            ' and 267.
            Assert.Equal(preview, CType(FormTests.Member(form, "Month3Select"), TextBox).Text)
            Assert.Equal("201", CType(FormTests.Member(form, "ImageWidthSelect"), TextBox).Text)
            Assert.Equal("267", CType(FormTests.Member(form, "ImageHeightSelect"), TextBox).Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FoHasTwelveMonthPages()
        Dim output = IO.Path.Combine(Folder(), "wall.fo")
        Dim form = OutputForm(output, "fo")
        Try
            ' The name holds a space and an ampersand, so the FO output must carry this path as an
            ' escaped file URI.
            Dim image = IO.Path.Combine(IO.Path.GetTempPath(), "month & image.jpg")
            CType(FormTests.Member(form, "Month2Select"), TextBox).Text = image
            Assert.Equal("Success", Click(form, "RenderButton_Click"))
            Dim document As New Xml.XmlDocument()
            document.Load(output)
            Dim names As New Xml.XmlNamespaceManager(document.NameTable)
            names.AddNamespace("fo", "http://www.w3.org/1999/XSL/Format")
            ' Thirteen page sequences are expected, and each listed text must appear as a whole
            ' block.
            Assert.Equal(13, document.SelectNodes("//fo:page-sequence", names).Count)
            For Each expected In {"januari", "december", "Påskdagen", "Midsommarafton", "53", "söndag"}
                Assert.NotNull(document.SelectSingleNode("//fo:block[normalize-space() = '" + expected + "']", names))
            Next
            Dim sources = document.SelectNodes("//fo:external-graphic/@src", names).Cast(Of Xml.XmlNode)().Select(Function(source) source.Value)
            ' Exactly one graphic source may contain "month", and it must equal the image's
            ' absolute URI wrapped in url('...').
            Assert.Equal("url('" + New Uri(image).AbsoluteUri + "')", sources.Single(Function(source) source.Contains("month")))
            Assert.Contains(sources, Function(source) source.EndsWith("/images/Sweden.svg')"))
            Assert.Contains(sources, Function(source) source.EndsWith("/images/moonPhase2.svg')"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PdfReplacesFo()
        Dim folderPath = Folder()
        Dim form = OutputForm(IO.Path.Combine(folderPath, "wall.pdf"), "pdf")
        Try
            ' A portrait image ratio still keeps each month on its own page.
            CType(FormTests.Member(form, "ImageWidthSelect"), TextBox).Text = "600"
            CType(FormTests.Member(form, "ImageHeightSelect"), TextBox).Text = "900"
            Assert.Equal("Success", Click(form, "RenderButton_Click"))
            ' Only wall.pdf may remain in the folder, so no FO or other file written on the way
            ' may be left behind.
            Assert.Equal({IO.Path.Combine(folderPath, "wall.pdf")}, IO.Directory.GetFiles(folderPath))
            Dim pdf = IO.File.ReadAllText(IO.Path.Combine(folderPath, "wall.pdf"))
            Assert.StartsWith("%PDF", pdf)
            ' "/Type /Page" followed by anything but "s" skips "/Type /Pages" page-tree entries,
            ' so this counts pages; thirteen are expected.
            Assert.Equal(13, Text.RegularExpressions.Regex.Matches(pdf, "/Type /Page[^s]").Count)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FailuresAreReported()
        Dim folderPath = Folder()
        Dim form = OutputForm(IO.Path.Combine(folderPath, "wall.pdf"), "pdf")
        Try
            ' An empty paper height must be rejected before anything is written.
            CType(FormTests.Member(form, "PaperHeightSelect"), TextBox).Text = ""
            Assert.Equal("Input validation failed", Click(form, "RenderButton_Click"))
            Assert.Empty(IO.Directory.GetFiles(folderPath))
            CType(FormTests.Member(form, "PaperHeightSelect"), TextBox).Text = "297"
            ' A parent folder that doesn't exist makes the render fail during processing, and no
            ' entry may appear, not even that folder.
            CType(FormTests.Member(form, "OutputSelect"), TextBox).Text = IO.Path.Combine(folderPath, "missing", "wall.pdf")
            Assert.Equal("There was a processing error", Click(form, "RenderButton_Click"))
            Assert.Empty(IO.Directory.GetFileSystemEntries(folderPath))
        Finally
            form.Close()
        End Try
    End Sub

End Class
