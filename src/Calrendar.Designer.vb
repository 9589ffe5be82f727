<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calrendar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Calrendar))
        Me.CalendarGroup = New System.Windows.Forms.GroupBox
        Me.WeekTypeSelect = New System.Windows.Forms.ComboBox
        Me.StartingDaySelect = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.InputSelect = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.GMTSelect = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.YearSelect = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.PreviewBox = New System.Windows.Forms.PictureBox
        Me.LayoutSelect = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.OutputButton = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.OutputSelect = New System.Windows.Forms.TextBox
        Me.MonthGroup = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ImageHeightSelect = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ImageWidthSelect = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Month12Select = New System.Windows.Forms.TextBox
        Me.Month11Select = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Month10Select = New System.Windows.Forms.TextBox
        Me.Month9Select = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Month8Select = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Month7Select = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Month6Select = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Month5Select = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Month4Select = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Month3Select = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Month2Select = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Month1Select = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.PaperGroup = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.InformationSelect = New System.Windows.Forms.TextBox
        Me.UnitSelect = New System.Windows.Forms.ComboBox
        Me.ShowMonthCheck = New System.Windows.Forms.CheckBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.DayHeightSelect = New System.Windows.Forms.TextBox
        Me.MonthHeightSelect = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.MarginBottomSelect = New System.Windows.Forms.TextBox
        Me.MarginTopSelect = New System.Windows.Forms.TextBox
        Me.MarginRightSelect = New System.Windows.Forms.TextBox
        Me.MarginLeftSelect = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.PaperHeightSelect = New System.Windows.Forms.TextBox
        Me.PaperWidthSelect = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.RenderButton = New System.Windows.Forms.Button
        Me.RenderProgress = New System.Windows.Forms.ProgressBar
        Me.SaveOutputDialog = New System.Windows.Forms.SaveFileDialog
        Me.OpenImageDialog = New System.Windows.Forms.OpenFileDialog
        Me.RenderGroup = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.OutputTypeSelect = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.AboutLink = New System.Windows.Forms.LinkLabel
        Me.CalendarGroup.SuspendLayout()
        CType(Me.StartingDaySelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GMTSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YearSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MonthGroup.SuspendLayout()
        Me.PaperGroup.SuspendLayout()
        Me.RenderGroup.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CalendarGroup
        '
        Me.CalendarGroup.Controls.Add(Me.WeekTypeSelect)
        Me.CalendarGroup.Controls.Add(Me.StartingDaySelect)
        Me.CalendarGroup.Controls.Add(Me.Label33)
        Me.CalendarGroup.Controls.Add(Me.Label32)
        Me.CalendarGroup.Controls.Add(Me.InputSelect)
        Me.CalendarGroup.Controls.Add(Me.Label15)
        Me.CalendarGroup.Controls.Add(Me.GMTSelect)
        Me.CalendarGroup.Controls.Add(Me.Label14)
        Me.CalendarGroup.Controls.Add(Me.YearSelect)
        Me.CalendarGroup.Controls.Add(Me.Label13)
        Me.CalendarGroup.Location = New System.Drawing.Point(6, 6)
        Me.CalendarGroup.Name = "CalendarGroup"
        Me.CalendarGroup.Size = New System.Drawing.Size(509, 81)
        Me.CalendarGroup.TabIndex = 2
        Me.CalendarGroup.TabStop = False
        Me.CalendarGroup.Text = "Calendar"
        '
        'WeekTypeSelect
        '
        Me.WeekTypeSelect.FormattingEnabled = True
        Me.WeekTypeSelect.Location = New System.Drawing.Point(347, 45)
        Me.WeekTypeSelect.Name = "WeekTypeSelect"
        Me.WeekTypeSelect.Size = New System.Drawing.Size(52, 21)
        Me.WeekTypeSelect.TabIndex = 17
        '
        'StartingDaySelect
        '
        Me.StartingDaySelect.Location = New System.Drawing.Point(442, 46)
        Me.StartingDaySelect.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.StartingDaySelect.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.StartingDaySelect.Name = "StartingDaySelect"
        Me.StartingDaySelect.Size = New System.Drawing.Size(52, 20)
        Me.StartingDaySelect.TabIndex = 16
        Me.StartingDaySelect.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(410, 49)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(26, 13)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = "Day"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(305, 49)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(36, 13)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "Week"
        '
        'InputSelect
        '
        Me.InputSelect.FormattingEnabled = True
        Me.InputSelect.Location = New System.Drawing.Point(53, 19)
        Me.InputSelect.Name = "InputSelect"
        Me.InputSelect.Size = New System.Drawing.Size(221, 21)
        Me.InputSelect.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(405, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "GMT"
        '
        'GMTSelect
        '
        Me.GMTSelect.Location = New System.Drawing.Point(442, 20)
        Me.GMTSelect.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.GMTSelect.Minimum = New Decimal(New Integer() {12, 0, 0, -2147483648})
        Me.GMTSelect.Name = "GMTSelect"
        Me.GMTSelect.Size = New System.Drawing.Size(52, 20)
        Me.GMTSelect.TabIndex = 5
        Me.GMTSelect.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(312, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "Year"
        '
        'YearSelect
        '
        Me.YearSelect.Location = New System.Drawing.Point(347, 20)
        Me.YearSelect.Maximum = New Decimal(New Integer() {2099, 0, 0, 0})
        Me.YearSelect.Minimum = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.YearSelect.Name = "YearSelect"
        Me.YearSelect.Size = New System.Drawing.Size(52, 20)
        Me.YearSelect.TabIndex = 3
        Me.YearSelect.Tag = ""
        Me.YearSelect.Value = New Decimal(New Integer() {2009, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Input"
        '
        'PreviewBox
        '
        Me.PreviewBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PreviewBox.Location = New System.Drawing.Point(293, 19)
        Me.PreviewBox.Name = "PreviewBox"
        Me.PreviewBox.Size = New System.Drawing.Size(201, 267)
        Me.PreviewBox.TabIndex = 13
        Me.PreviewBox.TabStop = False
        '
        'LayoutSelect
        '
        Me.LayoutSelect.FormattingEnabled = True
        Me.LayoutSelect.Location = New System.Drawing.Point(67, 19)
        Me.LayoutSelect.Name = "LayoutSelect"
        Me.LayoutSelect.Size = New System.Drawing.Size(210, 21)
        Me.LayoutSelect.TabIndex = 12
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(21, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 13)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Layout"
        '
        'OutputButton
        '
        Me.OutputButton.Location = New System.Drawing.Point(419, 17)
        Me.OutputButton.Name = "OutputButton"
        Me.OutputButton.Size = New System.Drawing.Size(75, 23)
        Me.OutputButton.TabIndex = 9
        Me.OutputButton.Text = "Browse..."
        Me.OutputButton.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(39, 13)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Output"
        '
        'OutputSelect
        '
        Me.OutputSelect.Location = New System.Drawing.Point(67, 19)
        Me.OutputSelect.Name = "OutputSelect"
        Me.OutputSelect.Size = New System.Drawing.Size(259, 20)
        Me.OutputSelect.TabIndex = 7
        '
        'MonthGroup
        '
        Me.MonthGroup.Controls.Add(Me.Label21)
        Me.MonthGroup.Controls.Add(Me.ImageHeightSelect)
        Me.MonthGroup.Controls.Add(Me.Label17)
        Me.MonthGroup.Controls.Add(Me.ImageWidthSelect)
        Me.MonthGroup.Controls.Add(Me.Label16)
        Me.MonthGroup.Controls.Add(Me.Button12)
        Me.MonthGroup.Controls.Add(Me.Button11)
        Me.MonthGroup.Controls.Add(Me.Button10)
        Me.MonthGroup.Controls.Add(Me.Button9)
        Me.MonthGroup.Controls.Add(Me.Button8)
        Me.MonthGroup.Controls.Add(Me.Button7)
        Me.MonthGroup.Controls.Add(Me.Button6)
        Me.MonthGroup.Controls.Add(Me.Button5)
        Me.MonthGroup.Controls.Add(Me.Button4)
        Me.MonthGroup.Controls.Add(Me.Button3)
        Me.MonthGroup.Controls.Add(Me.Button2)
        Me.MonthGroup.Controls.Add(Me.Button1)
        Me.MonthGroup.Controls.Add(Me.Month12Select)
        Me.MonthGroup.Controls.Add(Me.Month11Select)
        Me.MonthGroup.Controls.Add(Me.Label12)
        Me.MonthGroup.Controls.Add(Me.Month10Select)
        Me.MonthGroup.Controls.Add(Me.Month9Select)
        Me.MonthGroup.Controls.Add(Me.Label11)
        Me.MonthGroup.Controls.Add(Me.Month8Select)
        Me.MonthGroup.Controls.Add(Me.Label3)
        Me.MonthGroup.Controls.Add(Me.Month7Select)
        Me.MonthGroup.Controls.Add(Me.Label10)
        Me.MonthGroup.Controls.Add(Me.Month6Select)
        Me.MonthGroup.Controls.Add(Me.Label1)
        Me.MonthGroup.Controls.Add(Me.Month5Select)
        Me.MonthGroup.Controls.Add(Me.Label9)
        Me.MonthGroup.Controls.Add(Me.Month4Select)
        Me.MonthGroup.Controls.Add(Me.Label2)
        Me.MonthGroup.Controls.Add(Me.Month3Select)
        Me.MonthGroup.Controls.Add(Me.Label8)
        Me.MonthGroup.Controls.Add(Me.Month2Select)
        Me.MonthGroup.Controls.Add(Me.Label4)
        Me.MonthGroup.Controls.Add(Me.Label7)
        Me.MonthGroup.Controls.Add(Me.Month1Select)
        Me.MonthGroup.Controls.Add(Me.Label5)
        Me.MonthGroup.Controls.Add(Me.Label6)
        Me.MonthGroup.Location = New System.Drawing.Point(6, 93)
        Me.MonthGroup.Name = "MonthGroup"
        Me.MonthGroup.Size = New System.Drawing.Size(509, 386)
        Me.MonthGroup.TabIndex = 3
        Me.MonthGroup.TabStop = False
        Me.MonthGroup.Text = "Month Images"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(300, 355)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(184, 13)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "No unit needed since this is for a ratio"
        '
        'ImageHeightSelect
        '
        Me.ImageHeightSelect.Location = New System.Drawing.Point(209, 352)
        Me.ImageHeightSelect.Name = "ImageHeightSelect"
        Me.ImageHeightSelect.Size = New System.Drawing.Size(68, 20)
        Me.ImageHeightSelect.TabIndex = 39
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(165, 355)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(38, 13)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Height"
        '
        'ImageWidthSelect
        '
        Me.ImageWidthSelect.Location = New System.Drawing.Point(67, 352)
        Me.ImageWidthSelect.Name = "ImageWidthSelect"
        Me.ImageWidthSelect.Size = New System.Drawing.Size(68, 20)
        Me.ImageWidthSelect.TabIndex = 37
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(26, 355)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Width"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(419, 314)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 23)
        Me.Button12.TabIndex = 35
        Me.Button12.Text = "Browse..."
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(419, 287)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 23)
        Me.Button11.TabIndex = 34
        Me.Button11.Text = "Browse..."
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(419, 260)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 23)
        Me.Button10.TabIndex = 33
        Me.Button10.Text = "Browse..."
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(419, 233)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 32
        Me.Button9.Text = "Browse..."
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(419, 206)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 31
        Me.Button8.Text = "Browse..."
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(419, 179)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 30
        Me.Button7.Text = "Browse..."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(419, 152)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 29
        Me.Button6.Text = "Browse..."
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(419, 125)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 28
        Me.Button5.Text = "Browse..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(419, 98)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 27
        Me.Button4.Text = "Browse..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(419, 71)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "Browse..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(419, 44)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "Browse..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(419, 17)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Browse..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Month12Select
        '
        Me.Month12Select.Location = New System.Drawing.Point(35, 316)
        Me.Month12Select.Name = "Month12Select"
        Me.Month12Select.Size = New System.Drawing.Size(365, 20)
        Me.Month12Select.TabIndex = 23
        '
        'Month11Select
        '
        Me.Month11Select.Location = New System.Drawing.Point(35, 289)
        Me.Month11Select.Name = "Month11Select"
        Me.Month11Select.Size = New System.Drawing.Size(365, 20)
        Me.Month11Select.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 319)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "12"
        '
        'Month10Select
        '
        Me.Month10Select.Location = New System.Drawing.Point(35, 262)
        Me.Month10Select.Name = "Month10Select"
        Me.Month10Select.Size = New System.Drawing.Size(365, 20)
        Me.Month10Select.TabIndex = 21
        '
        'Month9Select
        '
        Me.Month9Select.Location = New System.Drawing.Point(35, 235)
        Me.Month9Select.Name = "Month9Select"
        Me.Month9Select.Size = New System.Drawing.Size(365, 20)
        Me.Month9Select.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 292)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "11"
        '
        'Month8Select
        '
        Me.Month8Select.Location = New System.Drawing.Point(35, 208)
        Me.Month8Select.Name = "Month8Select"
        Me.Month8Select.Size = New System.Drawing.Size(365, 20)
        Me.Month8Select.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "3"
        '
        'Month7Select
        '
        Me.Month7Select.Location = New System.Drawing.Point(35, 181)
        Me.Month7Select.Name = "Month7Select"
        Me.Month7Select.Size = New System.Drawing.Size(365, 20)
        Me.Month7Select.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 265)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "10"
        '
        'Month6Select
        '
        Me.Month6Select.Location = New System.Drawing.Point(35, 154)
        Me.Month6Select.Name = "Month6Select"
        Me.Month6Select.Size = New System.Drawing.Size(365, 20)
        Me.Month6Select.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1"
        '
        'Month5Select
        '
        Me.Month5Select.Location = New System.Drawing.Point(35, 127)
        Me.Month5Select.Name = "Month5Select"
        Me.Month5Select.Size = New System.Drawing.Size(365, 20)
        Me.Month5Select.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 238)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "9"
        '
        'Month4Select
        '
        Me.Month4Select.Location = New System.Drawing.Point(35, 100)
        Me.Month4Select.Name = "Month4Select"
        Me.Month4Select.Size = New System.Drawing.Size(365, 20)
        Me.Month4Select.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "2"
        '
        'Month3Select
        '
        Me.Month3Select.Location = New System.Drawing.Point(35, 73)
        Me.Month3Select.Name = "Month3Select"
        Me.Month3Select.Size = New System.Drawing.Size(365, 20)
        Me.Month3Select.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "8"
        '
        'Month2Select
        '
        Me.Month2Select.Location = New System.Drawing.Point(35, 46)
        Me.Month2Select.Name = "Month2Select"
        Me.Month2Select.Size = New System.Drawing.Size(365, 20)
        Me.Month2Select.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "4"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 184)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "7"
        '
        'Month1Select
        '
        Me.Month1Select.Location = New System.Drawing.Point(35, 19)
        Me.Month1Select.Name = "Month1Select"
        Me.Month1Select.Size = New System.Drawing.Size(365, 20)
        Me.Month1Select.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "6"
        '
        'PaperGroup
        '
        Me.PaperGroup.Controls.Add(Me.Label31)
        Me.PaperGroup.Controls.Add(Me.InformationSelect)
        Me.PaperGroup.Controls.Add(Me.PreviewBox)
        Me.PaperGroup.Controls.Add(Me.UnitSelect)
        Me.PaperGroup.Controls.Add(Me.LayoutSelect)
        Me.PaperGroup.Controls.Add(Me.ShowMonthCheck)
        Me.PaperGroup.Controls.Add(Me.Label24)
        Me.PaperGroup.Controls.Add(Me.Label30)
        Me.PaperGroup.Controls.Add(Me.Label29)
        Me.PaperGroup.Controls.Add(Me.DayHeightSelect)
        Me.PaperGroup.Controls.Add(Me.MonthHeightSelect)
        Me.PaperGroup.Controls.Add(Me.Label28)
        Me.PaperGroup.Controls.Add(Me.Label27)
        Me.PaperGroup.Controls.Add(Me.Label26)
        Me.PaperGroup.Controls.Add(Me.Label25)
        Me.PaperGroup.Controls.Add(Me.MarginBottomSelect)
        Me.PaperGroup.Controls.Add(Me.MarginTopSelect)
        Me.PaperGroup.Controls.Add(Me.MarginRightSelect)
        Me.PaperGroup.Controls.Add(Me.MarginLeftSelect)
        Me.PaperGroup.Controls.Add(Me.Label20)
        Me.PaperGroup.Controls.Add(Me.Label19)
        Me.PaperGroup.Controls.Add(Me.PaperHeightSelect)
        Me.PaperGroup.Controls.Add(Me.PaperWidthSelect)
        Me.PaperGroup.Controls.Add(Me.Label18)
        Me.PaperGroup.Location = New System.Drawing.Point(6, 6)
        Me.PaperGroup.Name = "PaperGroup"
        Me.PaperGroup.Size = New System.Drawing.Size(509, 385)
        Me.PaperGroup.TabIndex = 4
        Me.PaperGroup.TabStop = False
        Me.PaperGroup.Text = "Layout sizes"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(36, 302)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(25, 13)
        Me.Label31.TabIndex = 21
        Me.Label31.Text = "Info"
        '
        'InformationSelect
        '
        Me.InformationSelect.Location = New System.Drawing.Point(67, 299)
        Me.InformationSelect.Multiline = True
        Me.InformationSelect.Name = "InformationSelect"
        Me.InformationSelect.Size = New System.Drawing.Size(427, 71)
        Me.InformationSelect.TabIndex = 20
        Me.InformationSelect.Text = "Denna almanacka skapades med programmet Calrendar skrivet av Per Exempelsson"
        '
        'UnitSelect
        '
        Me.UnitSelect.FormattingEnabled = True
        Me.UnitSelect.Location = New System.Drawing.Point(209, 59)
        Me.UnitSelect.Name = "UnitSelect"
        Me.UnitSelect.Size = New System.Drawing.Size(68, 21)
        Me.UnitSelect.TabIndex = 19
        '
        'ShowMonthCheck
        '
        Me.ShowMonthCheck.AutoSize = True
        Me.ShowMonthCheck.Checked = True
        Me.ShowMonthCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowMonthCheck.Location = New System.Drawing.Point(150, 218)
        Me.ShowMonthCheck.Name = "ShowMonthCheck"
        Me.ShowMonthCheck.Size = New System.Drawing.Size(53, 17)
        Me.ShowMonthCheck.TabIndex = 18
        Me.ShowMonthCheck.Text = "Show"
        Me.ShowMonthCheck.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(35, 245)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(26, 13)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "Day"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(24, 219)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 13)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "Month"
        '
        'DayHeightSelect
        '
        Me.DayHeightSelect.Location = New System.Drawing.Point(67, 242)
        Me.DayHeightSelect.Name = "DayHeightSelect"
        Me.DayHeightSelect.Size = New System.Drawing.Size(68, 20)
        Me.DayHeightSelect.TabIndex = 15
        Me.DayHeightSelect.Text = "5"
        '
        'MonthHeightSelect
        '
        Me.MonthHeightSelect.Location = New System.Drawing.Point(67, 216)
        Me.MonthHeightSelect.Name = "MonthHeightSelect"
        Me.MonthHeightSelect.Size = New System.Drawing.Size(68, 20)
        Me.MonthHeightSelect.TabIndex = 14
        Me.MonthHeightSelect.Text = "12"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(21, 193)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 13)
        Me.Label28.TabIndex = 13
        Me.Label28.Text = "Bottom"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(35, 167)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(26, 13)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "Top"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(29, 141)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(32, 13)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "Right"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(36, 115)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(25, 13)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Left"
        '
        'MarginBottomSelect
        '
        Me.MarginBottomSelect.Location = New System.Drawing.Point(67, 190)
        Me.MarginBottomSelect.Name = "MarginBottomSelect"
        Me.MarginBottomSelect.Size = New System.Drawing.Size(68, 20)
        Me.MarginBottomSelect.TabIndex = 9
        Me.MarginBottomSelect.Text = "0"
        '
        'MarginTopSelect
        '
        Me.MarginTopSelect.Location = New System.Drawing.Point(67, 164)
        Me.MarginTopSelect.Name = "MarginTopSelect"
        Me.MarginTopSelect.Size = New System.Drawing.Size(68, 20)
        Me.MarginTopSelect.TabIndex = 8
        Me.MarginTopSelect.Text = "18"
        '
        'MarginRightSelect
        '
        Me.MarginRightSelect.Location = New System.Drawing.Point(67, 138)
        Me.MarginRightSelect.Name = "MarginRightSelect"
        Me.MarginRightSelect.Size = New System.Drawing.Size(68, 20)
        Me.MarginRightSelect.TabIndex = 7
        Me.MarginRightSelect.Text = "0"
        '
        'MarginLeftSelect
        '
        Me.MarginLeftSelect.Location = New System.Drawing.Point(67, 112)
        Me.MarginLeftSelect.Name = "MarginLeftSelect"
        Me.MarginLeftSelect.Size = New System.Drawing.Size(68, 20)
        Me.MarginLeftSelect.TabIndex = 6
        Me.MarginLeftSelect.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(177, 62)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 13)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "Unit"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(23, 89)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Height"
        '
        'PaperHeightSelect
        '
        Me.PaperHeightSelect.Location = New System.Drawing.Point(67, 86)
        Me.PaperHeightSelect.Name = "PaperHeightSelect"
        Me.PaperHeightSelect.Size = New System.Drawing.Size(68, 20)
        Me.PaperHeightSelect.TabIndex = 2
        Me.PaperHeightSelect.Text = "297"
        '
        'PaperWidthSelect
        '
        Me.PaperWidthSelect.Location = New System.Drawing.Point(67, 60)
        Me.PaperWidthSelect.Name = "PaperWidthSelect"
        Me.PaperWidthSelect.Size = New System.Drawing.Size(68, 20)
        Me.PaperWidthSelect.TabIndex = 1
        Me.PaperWidthSelect.Text = "210"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(26, 63)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Width"
        '
        'RenderButton
        '
        Me.RenderButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderButton.Location = New System.Drawing.Point(419, 46)
        Me.RenderButton.Name = "RenderButton"
        Me.RenderButton.Size = New System.Drawing.Size(75, 23)
        Me.RenderButton.TabIndex = 6
        Me.RenderButton.Text = "Create"
        Me.RenderButton.UseVisualStyleBackColor = True
        '
        'RenderProgress
        '
        Me.RenderProgress.BackColor = System.Drawing.SystemColors.Control
        Me.RenderProgress.Enabled = False
        Me.RenderProgress.Location = New System.Drawing.Point(67, 46)
        Me.RenderProgress.Name = "RenderProgress"
        Me.RenderProgress.Size = New System.Drawing.Size(333, 23)
        Me.RenderProgress.TabIndex = 5
        '
        'OpenImageDialog
        '
        Me.OpenImageDialog.FileName = "OpenFileDialog1"
        '
        'RenderGroup
        '
        Me.RenderGroup.Controls.Add(Me.Label22)
        Me.RenderGroup.Controls.Add(Me.OutputTypeSelect)
        Me.RenderGroup.Controls.Add(Me.RenderProgress)
        Me.RenderGroup.Controls.Add(Me.RenderButton)
        Me.RenderGroup.Controls.Add(Me.OutputButton)
        Me.RenderGroup.Controls.Add(Me.OutputSelect)
        Me.RenderGroup.Controls.Add(Me.Label23)
        Me.RenderGroup.Location = New System.Drawing.Point(6, 397)
        Me.RenderGroup.Name = "RenderGroup"
        Me.RenderGroup.Size = New System.Drawing.Size(509, 82)
        Me.RenderGroup.TabIndex = 8
        Me.RenderGroup.TabStop = False
        Me.RenderGroup.Text = "Render"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 51)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 13)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Progress"
        '
        'OutputTypeSelect
        '
        Me.OutputTypeSelect.FormattingEnabled = True
        Me.OutputTypeSelect.Location = New System.Drawing.Point(332, 19)
        Me.OutputTypeSelect.Name = "OutputTypeSelect"
        Me.OutputTypeSelect.Size = New System.Drawing.Size(68, 21)
        Me.OutputTypeSelect.TabIndex = 10
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(530, 511)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CalendarGroup)
        Me.TabPage1.Controls.Add(Me.MonthGroup)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(522, 485)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Input"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PaperGroup)
        Me.TabPage2.Controls.Add(Me.RenderGroup)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(522, 485)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Output"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'AboutLink
        '
        Me.AboutLink.AutoSize = True
        Me.AboutLink.Location = New System.Drawing.Point(496, 9)
        Me.AboutLink.Name = "AboutLink"
        Me.AboutLink.Size = New System.Drawing.Size(35, 13)
        Me.AboutLink.TabIndex = 10
        Me.AboutLink.TabStop = True
        Me.AboutLink.Text = "About"
        '
        'Calrendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 533)
        Me.Controls.Add(Me.AboutLink)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Calrendar"
        Me.Text = "Calrendar 0.98 beta"
        Me.CalendarGroup.ResumeLayout(False)
        Me.CalendarGroup.PerformLayout()
        CType(Me.StartingDaySelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GMTSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YearSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MonthGroup.ResumeLayout(False)
        Me.MonthGroup.PerformLayout()
        Me.PaperGroup.ResumeLayout(False)
        Me.PaperGroup.PerformLayout()
        Me.RenderGroup.ResumeLayout(False)
        Me.RenderGroup.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CalendarGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MonthGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Month7Select As System.Windows.Forms.TextBox
    Friend WithEvents Month6Select As System.Windows.Forms.TextBox
    Friend WithEvents Month5Select As System.Windows.Forms.TextBox
    Friend WithEvents Month4Select As System.Windows.Forms.TextBox
    Friend WithEvents Month3Select As System.Windows.Forms.TextBox
    Friend WithEvents Month2Select As System.Windows.Forms.TextBox
    Friend WithEvents Month1Select As System.Windows.Forms.TextBox
    Friend WithEvents Month11Select As System.Windows.Forms.TextBox
    Friend WithEvents Month10Select As System.Windows.Forms.TextBox
    Friend WithEvents Month9Select As System.Windows.Forms.TextBox
    Friend WithEvents Month8Select As System.Windows.Forms.TextBox
    Friend WithEvents Month12Select As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents YearSelect As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GMTSelect As System.Windows.Forms.NumericUpDown
    Friend WithEvents ImageHeightSelect As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ImageWidthSelect As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PaperGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PaperHeightSelect As System.Windows.Forms.TextBox
    Friend WithEvents PaperWidthSelect As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents RenderButton As System.Windows.Forms.Button
    Friend WithEvents RenderProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents OutputButton As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents OutputSelect As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents SaveOutputDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenImageDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LayoutSelect As System.Windows.Forms.ComboBox
    Friend WithEvents InputSelect As System.Windows.Forms.ComboBox
    Friend WithEvents RenderGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PreviewBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents MarginBottomSelect As System.Windows.Forms.TextBox
    Friend WithEvents MarginTopSelect As System.Windows.Forms.TextBox
    Friend WithEvents MarginRightSelect As System.Windows.Forms.TextBox
    Friend WithEvents MarginLeftSelect As System.Windows.Forms.TextBox
    Friend WithEvents OutputTypeSelect As System.Windows.Forms.ComboBox
    Friend WithEvents DayHeightSelect As System.Windows.Forms.TextBox
    Friend WithEvents MonthHeightSelect As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ShowMonthCheck As System.Windows.Forms.CheckBox
    Friend WithEvents UnitSelect As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents InformationSelect As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents AboutLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents StartingDaySelect As System.Windows.Forms.NumericUpDown
    Friend WithEvents WeekTypeSelect As System.Windows.Forms.ComboBox

End Class
