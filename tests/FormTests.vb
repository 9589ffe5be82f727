Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormTests

    ''' <summary>The build output with the program's folders: under the test host, Application.StartupPath is the host's.</summary>
    Public Shared ReadOnly ProgramPath As String = IO.Path.GetDirectoryName(New Uri(GetType(Global.Calrendar.Calrendar).Assembly.CodeBase).LocalPath)

    ''' <summary>
    ''' Reads a non-public instance property of the form by name, since its controls aren't public.
    ''' An unknown name makes GetProperty return Nothing, so the call fails with a
    ''' NullReferenceException.
    ''' </summary>
    Public Shared Function Member(form As Object, name As String) As Object
        Return GetType(Global.Calrendar.Calrendar).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    ''' <summary>
    ''' Calls a non-public instance method of the form by name; any exception the method throws
    ''' arrives wrapped in a TargetInvocationException.
    ''' </summary>
    Public Shared Function Invoke(form As Object, name As String, ParamArray arguments() As Object) As Object
        Return GetType(Global.Calrendar.Calrendar).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, arguments)
    End Function

    Public Shared Function OpenForm() As Global.Calrendar.Calrendar
        Dim form As New Global.Calrendar.Calrendar()
        ' programPath is set before Show, so anything the form does while showing already sees the
        ' build output instead of the test host's folder.
        GetType(Global.Calrendar.Calrendar).GetField("programPath", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, ProgramPath)
        form.Show()
        ' Pending window messages from showing are processed before the form is handed to the
        ' test.
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Public Sub WindowOpensWithListsFilled()
        Dim form = OpenForm()
        Try
            ' Every list must start with its first item selected.
            For Each list In {"InputSelect", "LayoutSelect", "UnitSelect", "WeekTypeSelect", "OutputTypeSelect"}
                Dim box As ComboBox = Member(form, list)
                Assert.Equal(0, box.SelectedIndex)
            Next
            Assert.Equal("Sweden.xml", CType(Member(form, "InputSelect"), ComboBox).Text)
            Assert.Equal("Wall.xslt", CType(Member(form, "LayoutSelect"), ComboBox).Text)
            Assert.Equal("mm", CType(Member(form, "UnitSelect"), ComboBox).Text)
            Assert.Equal("ISO", CType(Member(form, "WeekTypeSelect"), ComboBox).Text)
            Assert.Equal("pdf", CType(Member(form, "OutputTypeSelect"), ComboBox).Text)
        Finally
            form.Close()
        End Try
    End Sub

End Class
