Imports System.Xml
Imports System.Xml.Xsl

Public Class Calrendar
    ''' <summary>
    ''' Base folder for every resource the form reads. The calendars, layouts, transformations,
    ''' images and FOP subfolders are all resolved by appending to this path.
    ''' </summary>
    Private programPath As String = Application.StartupPath
    ''' <summary>
    ''' Folder for the intermediate year and event XML files. GetTempPath returns a path that ends
    ''' in a separator, so the plain concatenations in RenderButton_Click need no extra "\".
    ''' </summary>
    Private tempPath As String = System.IO.Path.GetTempPath()
    ''' <summary>
    ''' Starting folder for both the save dialog and the image open dialog.
    ''' </summary>
    Private homePath As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)

    ''' <summary>
    ''' Shared so the Shared RenderOutputHandler can append to it. CreatePDF clears it before each
    ''' FOP run and reads it only when FOP exits with a nonzero code.
    ''' </summary>
    Shared renderOutput As String

    ''' <summary>
    ''' Fills every selector and selects its first entry. The calendars and layouts folders must
    ''' each hold at least one matching file, because setting SelectedIndex to 0 on an empty list
    ''' throws.
    ''' </summary>
    Private Sub Calrendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InputSelect.Items.Clear()
        Dim files() As String

        Dim file As String
        ' Only bare file names are listed. RenderButton_Click rebuilds the full path from the same
        ' folder, and CreateLayout uses the base name to pick the flag SVG.
        files = IO.Directory.GetFiles(programPath & "\calendars", "*.xml", IO.SearchOption.TopDirectoryOnly)
        For Each file In files
            file = IO.Path.GetFileName(file)
            InputSelect.Items.Add(file)
        Next
        InputSelect.SelectedIndex = 0

        LayoutSelect.Items.Clear()
        ' Changing SelectedIndex from -1 to 0 raises LayoutSelect_SelectedIndexChanged, so the
        ' preview image is already loaded when the form first appears.
        files = IO.Directory.GetFiles(programPath & "\layouts", "*.xslt", IO.SearchOption.TopDirectoryOnly)
        For Each file In files
            file = IO.Path.GetFileName(file)
            LayoutSelect.Items.Add(file)
        Next
        LayoutSelect.SelectedIndex = 0

        ' The chosen unit text is passed unchanged to the layout stylesheet as its "unit"
        ' parameter. It applies to the paper size, the margins and the font heights.
        UnitSelect.Items.Clear()
        UnitSelect.Items.Add("mm")
        UnitSelect.Items.Add("in")
        UnitSelect.Items.Add("pt")
        UnitSelect.Items.Add("pc")
        UnitSelect.Items.Add("cm")
        UnitSelect.Items.Add("em")
        UnitSelect.Items.Add("ex")
        UnitSelect.Items.Add("px")
        UnitSelect.SelectedIndex = 0

        ' The selected text goes to CreateYear.xslt as the weekNumbering parameter.
        WeekTypeSelect.Items.Clear()
        WeekTypeSelect.Items.Add("ISO")
        WeekTypeSelect.Items.Add("US")
        WeekTypeSelect.SelectedIndex = 0

        ' The output type decides the save dialog filter here and whether CreatePDF runs during
        ' rendering.
        OutputTypeSelect.Items.Clear()
        OutputTypeSelect.Items.Add("pdf")
        OutputTypeSelect.Items.Add("fo")
        OutputTypeSelect.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Only fills OutputSelect with a path and writes nothing. Rendering later swaps the extension
    ''' itself, so changing the type after choosing a file still produces a matching name.
    ''' </summary>
    Private Sub OutputButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputButton.Click
        SaveOutputDialog.AddExtension = True
        SaveOutputDialog.RestoreDirectory = True
        Dim outputType As String
        outputType = OutputTypeSelect.SelectedItem.ToString()

        ' Any value other than "pdf" is treated as fo.
        If outputType = "pdf" Then
            SaveOutputDialog.Filter = "PDF files (*.pdf)|*.pdf"
        Else
            SaveOutputDialog.Filter = "XSL-FO files (*.fo)|*.fo"
        End If

        SaveOutputDialog.DefaultExt = outputType
        SaveOutputDialog.InitialDirectory = homePath
        SaveOutputDialog.OverwritePrompt = True
        SaveOutputDialog.Title = "Save calendar in " & outputType & " format as"
        If SaveOutputDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            OutputSelect.Text = SaveOutputDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Shared by the twelve month buttons. Every chosen image overwrites the image width and height
    ''' boxes, so the last image picked sets the aspect ratio passed to the layout for all months.
    ''' </summary>
    Private Sub ImageButtonClick(ByRef targetSelect As TextBox)
        Dim file As String
        OpenImageDialog.InitialDirectory = homePath
        OpenImageDialog.Title = "Open month image"

        If OpenImageDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            file = OpenImageDialog.FileName

            Dim monthImage As Image
            ' A file that is not a readable image makes FromFile throw before any text box is
            ' changed.
            monthImage = Image.FromFile(file)
            ImageWidthSelect.Text = monthImage.Width
            ImageHeightSelect.Text = monthImage.Height
            targetSelect.Text = file
            ' FromFile keeps the file open until the image is disposed, so disposing here releases
            ' the user's file.
            monthImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' ButtonN fills MonthNSelect. N becomes the index attribute of that month's image in
    ''' CreateLayout.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ImageButtonClick(Me.Month1Select)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ImageButtonClick(Me.Month2Select)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ImageButtonClick(Me.Month3Select)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ImageButtonClick(Me.Month4Select)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ImageButtonClick(Me.Month5Select)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ImageButtonClick(Me.Month6Select)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ImageButtonClick(Me.Month7Select)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ImageButtonClick(Me.Month8Select)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ImageButtonClick(Me.Month9Select)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ImageButtonClick(Me.Month10Select)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ImageButtonClick(Me.Month11Select)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ImageButtonClick(Me.Month12Select)
    End Sub

    ''' <summary>
    ''' Runs the pipeline calendar → year XML → event XML → XSL-FO → optional PDF. The input groups
    ''' are disabled while it runs, and five PerformStep calls of 20 each advance the bar by 100 in
    ''' total.
    ''' </summary>
    Private Sub RenderButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenderButton.Click
        If ValidInput() Then
            OutputButton.Enabled = False
            CalendarGroup.Enabled = False
            MonthGroup.Enabled = False
            PaperGroup.Enabled = False
            RenderProgress.Enabled = True
            Try
                RenderProgress.Value = 0
                RenderProgress.Step = 20

                Dim inputPath As String
                Dim outputPath As String
                Dim outputExt As String
                Dim yearText As String

                RenderProgress.PerformStep()
                inputPath = programPath & "\calendars\" & InputSelect.SelectedItem.ToString()
                yearText = YearSelect.Value.ToString
                ' Example: calendar "a.xml" with year 1234 gives tempPath + "a1234.xml". Each year
                ' gets its own intermediate file.
                outputPath = tempPath + Basename(inputPath) + yearText + ".xml"
                CreateYear(inputPath, outputPath)

                RenderProgress.PerformStep()
                inputPath = outputPath
                ' Basename of the year file "…\a1234.xml" is "a1234", so the events file is
                ' tempPath + "a1234Event.xml". Both temp files remain after rendering.
                outputPath = tempPath + Basename(inputPath) + "Event.xml"
                CreateEvents(inputPath, outputPath)

                RenderProgress.PerformStep()
                inputPath = outputPath
                outputPath = OutputSelect.Text
                ' The .fo is written beside the chosen output with its extension swapped, so
                ' "C:\cal\wall.pdf" gives "C:\cal\wall.fo" and "/cal/wall.pdf" gives "/cal/wall.fo".
                ' A name without a folder gives a bare "wall.fo" relative to the current directory.
                ' When the output type is fo, this is the final file.
                outputPath = outputPath.Substring(0, outputPath.LastIndexOfAny("\/".ToCharArray()) + 1) + Basename(outputPath) + ".fo"
                ' Reads the event XML and writes the XSL-FO. Writing it here, next to the output,
                ' is what makes the fo output type complete after this step.
                CreateLayout(inputPath, outputPath)

                RenderProgress.PerformStep()
                ' For pdf, "C:\cal\wall.fo" becomes "C:\cal\wall.pdf". CreatePDF deletes the .fo
                ' after a successful run, so only the PDF is left.
                outputExt = OutputTypeSelect.SelectedItem.ToString()
                If outputExt = "pdf" Then
                    inputPath = outputPath
                    outputPath = outputPath.Substring(0, outputPath.LastIndexOfAny("\/".ToCharArray()) + 1) + Basename(outputPath) + ".pdf"
                    CreatePDF(inputPath, outputPath)
                End If

                RenderProgress.PerformStep()
                MsgBox("The calendar has been created", MsgBoxStyle.Information, "Success")
            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "There was a processing error")
            End Try
            ' Placed after Try/Catch so the form is re-enabled and the bar reset whether rendering
            ' succeeded or failed.
            CalendarGroup.Enabled = True
            MonthGroup.Enabled = True
            PaperGroup.Enabled = True
            OutputButton.Enabled = True
            RenderProgress.Value = 0
            RenderProgress.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Applies CreateYear.xslt to the chosen calendar file. EnableScript permits embedded script
    ''' blocks in the stylesheet, and the XmlUrlResolver lets Load resolve xsl:include and
    ''' xsl:import references.
    ''' </summary>
    Private Sub CreateYear(ByVal inputPath As String, ByVal outputPath As String)
        Dim settings As XsltSettings
        settings = New XsltSettings()
        settings.EnableScript = True
        Dim xslt As XslCompiledTransform
        xslt = New XslCompiledTransform()
        xslt.Load(programPath & "\transformations\CreateYear.xslt", settings, New XmlUrlResolver)
        Dim arguments = New XsltArgumentList()
        ' Every parameter is passed as a string in the empty namespace. Its name must match an
        ' xsl:param in the stylesheet, or the stylesheet ignores it.
        arguments.AddParam("year", "", YearSelect.Value.ToString())
        arguments.AddParam("gmt", "", GMTSelect.Value.ToString())
        arguments.AddParam("weekNumbering", "", WeekTypeSelect.Text)
        arguments.AddParam("startingWeekday", "", StartingDaySelect.Value.ToString())
        Dim writerSettings As XmlWriterSettings
        writerSettings = New XmlWriterSettings()
        writerSettings.Indent = True
        writerSettings.IndentChars = vbTab
        Dim writer As XmlWriter
        ' XmlWriter.Create overwrites any existing file at outputPath.
        writer = XmlWriter.Create(outputPath, writerSettings)
        Try
            xslt.Transform(New XPath.XPathDocument(inputPath), arguments, writer)
        Finally
            writer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same writer and script settings as CreateYear, but CreateEvents.xslt gets no parameters. It
    ''' turns the year file into the event file that CreateLayout reads.
    ''' </summary>
    Private Sub CreateEvents(ByVal inputPath As String, ByVal outputPath As String)
        Dim settings As XsltSettings
        settings = New XsltSettings()
        settings.EnableScript = True
        Dim writerSettings As XmlWriterSettings
        writerSettings = New XmlWriterSettings()
        writerSettings.Indent = True
        writerSettings.IndentChars = vbTab

        Dim xslt As XslCompiledTransform
        xslt = New XslCompiledTransform()
        xslt.Load(programPath & "\transformations\CreateEvents.xslt", settings, New XmlUrlResolver)
        Dim writer As XmlWriter
        writer = XmlWriter.Create(outputPath, writerSettings)
        Try
            xslt.Transform(New XPath.XPathDocument(inputPath), writer)
        Finally
            writer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the selected layout stylesheet. Form values are passed as raw text, since ValidInput
    ''' only checks that they are not empty, and three node-set parameters supply image addresses.
    ''' </summary>
    Private Sub CreateLayout(ByVal inputPath As String, ByVal outputPath As String)
        Dim settings As XsltSettings
        settings = New XsltSettings()
        settings.EnableScript = True
        Dim writerSettings As XmlWriterSettings
        writerSettings = New XmlWriterSettings()
        writerSettings.Indent = True
        writerSettings.IndentChars = vbTab

        Dim xslt As XslCompiledTransform
        xslt = New XslCompiledTransform()
        Dim layout As String
        layout = programPath & "\layouts\" & LayoutSelect.SelectedItem.ToString()
        xslt.Load(layout, settings, New XmlUrlResolver)

        Dim arguments = New XsltArgumentList()
        arguments.AddParam("width", "", PaperWidthSelect.Text)
        arguments.AddParam("height", "", PaperHeightSelect.Text)
        arguments.AddParam("unit", "", UnitSelect.Text)
        arguments.AddParam("imageRatioWidth", "", ImageWidthSelect.Text)
        arguments.AddParam("imageRatioHeight", "", ImageHeightSelect.Text)
        ' The monthName parameter is the string "1" when the box is checked and "0" otherwise.
        Dim showMonth As Integer
        If ShowMonthCheck.Checked Then
            showMonth = 1
        Else
            showMonth = 0
        End If
        arguments.AddParam("monthName", "", showMonth.ToString())
        arguments.AddParam("leftMargin", "", MarginLeftSelect.Text)
        arguments.AddParam("rightMargin", "", MarginRightSelect.Text)
        arguments.AddParam("topMargin", "", MarginTopSelect.Text)
        arguments.AddParam("bottomMargin", "", MarginBottomSelect.Text)
        arguments.AddParam("monthNameHeight", "", MonthHeightSelect.Text)
        arguments.AddParam("weekdayNameHeight", "", DayHeightSelect.Text)
        arguments.AddParam("calendarInformation", "", InformationSelect.Text)

        Dim imagesString As String
        Dim documentMonth As XmlDocument
        imagesString = "<images>"
        ' The Trim test skips boxes that hold only spaces. Any other text is passed untrimmed to
        ' UrlEncode, which needs an absolute path to build a Uri.
        If Month1Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""1"" " + "src=""" + UrlEncode(Month1Select.Text) + """/>"
        End If
        If Month2Select.Text.Trim() <> "" Then
            imagesString = imagesString + "<image index=""2"" " + "src=""" + UrlEncode(Month2Select.Text) + """/>"
        End If
        If Month3Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""3"" " + "src=""" + UrlEncode(Month3Select.Text) + """/>"
        End If
        If Month4Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""4"" " + "src=""" + UrlEncode(Month4Select.Text) + """/>"
        End If
        If Month5Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""5"" " + "src=""" + UrlEncode(Month5Select.Text) + """/>"
        End If
        If Month6Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""6"" " + "src=""" + UrlEncode(Month6Select.Text) + """/>"
        End If
        If Month7Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""7"" " + "src=""" + UrlEncode(Month7Select.Text) + """/>"
        End If
        If Month8Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""8"" " + "src=""" + UrlEncode(Month8Select.Text) + """/>"
        End If
        If Month9Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""9"" " + "src=""" + UrlEncode(Month9Select.Text) + """/>"
        End If
        If Month10Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""10"" " + "src=""" + UrlEncode(Month10Select.Text) + """/>"
        End If
        If Month11Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""11"" " + "src=""" + UrlEncode(Month11Select.Text) + """/>"
        End If
        If Month12Select.Text.Trim <> "" Then
            imagesString = imagesString + "<image index=""12"" " + "src=""" + UrlEncode(Month12Select.Text) + """/>"
        End If
        imagesString = imagesString + "</images>"
        documentMonth = New XmlDocument()
        documentMonth.LoadXml(imagesString)

        Dim documentMonthNavigator As System.Xml.XPath.XPathNavigator
        documentMonthNavigator = documentMonth.CreateNavigator()
        ' From the document root, Select("images") yields the single images element.
        ' XsltArgumentList accepts this XPathNodeIterator as a node-set parameter.
        arguments.AddParam("monthImages", "", documentMonthNavigator.Select("images"))

        Dim imagesFlag As String
        Dim documentFlag As XmlDocument
        imagesFlag = "<images>"
        ' The flag image is named after the calendar file: "a.xml" gives programPath\images\a.svg.
        ' Its existence is not checked here.
        imagesFlag = imagesFlag + "<image src=""" + _
            UrlEncode(programPath + "\images\" _
            + Basename(InputSelect.SelectedItem.ToString()) + ".svg") + """/>"
        imagesFlag = imagesFlag + "</images>"
        documentFlag = New XmlDocument()
        documentFlag.LoadXml(imagesFlag)
        ' The navigator variable is reused for each parameter document. Each AddParam already
        ' holds its own iterator, so reassigning it does not affect earlier parameters.
        documentMonthNavigator = documentFlag.CreateNavigator()
        arguments.AddParam("flagImage", "", documentMonthNavigator.Select("images"))


        Dim imagesPhases As String
        Dim documentPhases As XmlDocument
        ' Four fixed moon phase images with indexes 0 to 3, all read from the images folder.
        imagesPhases = "<images>"
        imagesPhases = imagesPhases + "<image index=""0"" " + _
            "src=""" + UrlEncode(programPath + _
            "\images\moonPhase0.svg") + """/>"
        imagesPhases = imagesPhases + "<image index=""1"" " + _
            "src=""" + UrlEncode(programPath + _
            "\images\moonPhase1.svg") + """/>"
        imagesPhases = imagesPhases + "<image index=""2"" " + _
            "src=""" + UrlEncode(programPath + _
            "\images\moonPhase2.svg") + """/>"
        imagesPhases = imagesPhases + "<image index=""3"" " + _
            "src=""" + UrlEncode(programPath + _
            "\images\moonPhase3.svg") + _
            """/>"
        imagesPhases = imagesPhases + "</images>"
        documentPhases = New XmlDocument()
        documentPhases.LoadXml(imagesPhases)
        documentMonthNavigator = documentPhases.CreateNavigator()
        arguments.AddParam("moonPhaseImages", "", documentMonthNavigator.Select("images"))

        Dim writer As XmlWriter
        writer = XmlWriter.Create(outputPath, writerSettings)
        Try
            xslt.Transform(New XPath.XPathDocument(inputPath), arguments, writer)
        Finally
            writer.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the FOP batch file on the .fo. Both paths are quoted so paths with spaces reach FOP as
    ''' single arguments. UseShellExecute must be False for the output redirection to work.
    ''' </summary>
    Private Sub CreatePDF(ByVal inputPath As String, ByVal outputPath As String)
        Dim myProcess As New System.Diagnostics.Process()
        Dim myProcessStartInfo As System.Diagnostics.ProcessStartInfo
        myProcessStartInfo = New System.Diagnostics.ProcessStartInfo(programPath & "\fop-0.95\fop.bat", "-fo """ & inputPath & """ -pdf """ & outputPath & """")
        myProcessStartInfo.UseShellExecute = False
        myProcessStartInfo.CreateNoWindow = True
        myProcessStartInfo.RedirectStandardOutput = True
        myProcessStartInfo.RedirectStandardError = True
        myProcessStartInfo.WorkingDirectory = programPath & "\fop-0.95"
        ' The handler is attached before Start, and BeginOutputReadLine is called after Start,
        ' which is the order asynchronous reading requires.
        AddHandler myProcess.OutputDataReceived, AddressOf RenderOutputHandler
        myProcess.StartInfo = myProcessStartInfo
        renderOutput = ""

        myProcess.Start()
        ' Standard output is read asynchronously while standard error is read to its end here.
        ' Draining both at once keeps FOP from blocking on a full pipe.
        myProcess.BeginOutputReadLine()
        Dim myStreamReader As System.IO.StreamReader = myProcess.StandardError
        Dim errLine As Object
        errLine = myStreamReader.ReadToEnd()
        ' The parameterless WaitForExit also waits for the asynchronous output events to finish,
        ' so renderOutput is complete before it is read.
        myProcess.WaitForExit()
        ' On failure the collected output and error text go into the exception, and the .fo file
        ' is kept.
        If myProcess.ExitCode <> 0 Then
            myProcess.Close()
            Throw New Exception("Apache FOP 0.95 output: " & renderOutput & vbCrLf & errLine)
        End If
        ' The intermediate .fo is deleted only after FOP reports success.
        System.IO.File.Delete(inputPath)
        myProcess.Close()
    End Sub

    ''' <summary>
    ''' Runs on a thread pool thread for each output line. It skips the Nothing that signals end of
    ''' stream and also skips empty lines.
    ''' </summary>
    Private Shared Sub RenderOutputHandler(ByVal sendingProcess As Object, ByVal outLine As DataReceivedEventArgs)
        If Not String.IsNullOrEmpty(outLine.Data) Then
            renderOutput += outLine.Data & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Strips the folder (after "\" or "/") and the last extension, so "C:\a\b.xml" and "/a/b.xml"
    ''' give "b". If the substring call fails, for example when there is no dot, the string is
    ''' returned unchanged.
    ''' </summary>
    Private Function Basename(ByVal filename As String)
        Dim baseFileName As String
        baseFileName = filename
        Try
            Dim folderEnd As Integer = baseFileName.LastIndexOfAny("\/".ToCharArray())
            If folderEnd >= 0 Then
                ' Example: "C:\a\b.c.xml" has folderEnd 4 and its last dot at 8, so Substring(5,
                ' 3) gives "b.c". For "C:\a.d\b" the length is 4 − 6 − 1 = −3, so the call throws
                ' and the full path is returned.
                baseFileName = baseFileName.Substring(folderEnd + 1, baseFileName.LastIndexOf(".") - folderEnd - 1)
            Else
                baseFileName = baseFileName.Substring(0, baseFileName.LastIndexOf("."))
            End If
        Catch
        End Try
        Return baseFileName
    End Function

    Private Function UrlEncode(ByVal source As String)
        If Not (source Is Nothing) And source.Length > 0 Then
            Dim u As New Uri(source)
            ' Escaped for the XML attribute that the address is written into.
            Return Security.SecurityElement.Escape(u.AbsoluteUri)
        Else
            Return source
        End If
    End Function

    ''' <summary>
    ''' Shows the .jpg that shares the layout's base name, so "x.xslt" uses layouts\x.jpg. The
    ''' thumbnail is stretched to the box size, and a missing or unreadable preview is ignored,
    ''' leaving the previous image shown.
    ''' </summary>
    Private Sub LayoutSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayoutSelect.SelectedIndexChanged
        Dim layoutName As String
        layoutName = LayoutSelect.SelectedItem.ToString()
        Try
            Dim previewImage As Image
            previewImage = Image.FromFile(IO.Path.Combine(programPath, "layouts", Basename(layoutName) + ".jpg"))
            PreviewBox.Image = previewImage.GetThumbnailImage(PreviewBox.Width, PreviewBox.Height, Nothing, IntPtr.Zero)
            previewImage.Dispose()
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Opens the about address through the shell, which hands it to the default browser.
    ''' </summary>
    Private Sub AboutLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AboutLink.LinkClicked
        System.Diagnostics.Process.Start("http://calrendar.example")
    End Sub

    ''' <summary>
    ''' Checks only that the fields are not empty, in this order: image size, paper size, margins,
    ''' font heights, output file. It reports just the first group that fails. Numeric content is
    ''' not checked and reaches the stylesheets as text.
    ''' </summary>
    Private Function ValidInput()
        If ImageWidthSelect.Text = "" Or ImageHeightSelect.Text = "" Then
            MsgBox("You must enter the width and height for the month images", MsgBoxStyle.Exclamation, "Input validation failed")
            Return False
        ElseIf PaperWidthSelect.Text = "" Or PaperHeightSelect.Text = "" Then
            MsgBox("You must enter a paper width and height for the layout", MsgBoxStyle.Exclamation, "Input validation failed")
            Return False
        ElseIf MarginLeftSelect.Text = "" Or MarginRightSelect.Text = "" Or MarginTopSelect.Text = "" Or MarginBottomSelect.Text = "" Then
            MsgBox("You must enter paper margins for the layout", MsgBoxStyle.Exclamation, "Input validation failed")
            Return False
        ElseIf MonthHeightSelect.Text = "" Or DayHeightSelect.Text = "" Then
            MsgBox("You must enter heights for the month and day fonts in the layout", MsgBoxStyle.Exclamation, "Input validation failed")
            Return False
        ElseIf OutputSelect.Text = "" Then
            MsgBox("You must enter an output filename", MsgBoxStyle.Exclamation, "Input validation failed")
            Return False
        Else
            Return True
        End If
    End Function


End Class
