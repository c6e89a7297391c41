Imports System.IO
Imports System.Windows.Forms
Imports Test001
Imports Xunit

' Each test starts from a fresh copy of the shipped, empty Test001DB.sdf beside Test001.exe.
Public Class Form1Tests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this copy runs before every test. Overwriting
    ''' replaces rows left by an earlier test, so ids start at 1 again, as the expected "1:abc"
    ''' values need.
    ''' </summary>
    Public Sub New()
        Dim programDir = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
        File.Copy(Path.Combine(programDir, "shipped", "Test001DB.sdf"), Path.Combine(programDir, "Test001DB.sdf"), True)
    End Sub

    ''' <summary>
    ''' Clicking Button1 refills ListBox1, and the array is taken after the click.
    ''' </summary>
    Private Shared Function ListedRows(form As Form1) As String()
        form.Button1.PerformClick()
        Return form.ListBox1.Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' Each name is written in order by putting it in TextBox1 and clicking Button2.
    ''' </summary>
    Private Shared Function ShownAfterWriting(ParamArray names As String()) As Form1
        Dim form As New Form1()
        form.Show()
        For Each name In names
            form.TextBox1.Text = name
            form.Button2.PerformClick()
        Next
        Return form
    End Function

    <Fact>
    Public Sub MainShowsForm1OverTheProgramsDatabaseUntilItIsClosed()
        Dim shown As Form1 = Nothing
        Dim rows As String() = Nothing
        ' Idle is raised only while a message loop runs, so this handler acts inside Form1.Main.
        ' Removing itself first keeps it from running again on later idle events. Closing the form
        ' lets Main return.
        Dim readThenClose As EventHandler = Sub()
                                               RemoveHandler Application.Idle, readThenClose
                                               shown = Test001.My.MyProject.Forms.Form1
                                               rows = ListedRows(shown)
                                               shown.Close()
                                           End Sub
        AddHandler Application.Idle, readThenClose
        Form1.Main()
        ' The shipped database is empty, so no rows are listed.
        Assert.Empty(rows)
        Assert.True(shown.IsDisposed)
    End Sub

    <Fact>
    Public Sub ReadListsEachRowOnceAsIdColonName()
        Dim form = ShownAfterWriting("abc", "xyz")
        ' This first read is discarded. The second read must still give exactly two rows, so
        ' reading again must not append the rows a second time.
        ListedRows(form)
        Assert.Equal({"1:abc", "2:xyz"}, ListedRows(form))
        form.Close()
    End Sub

    <Fact>
    Public Sub WriteAddsTheTypedTextAndAnEmptyBoxAddsAnEmptyName()
        Dim form = ShownAfterWriting("abc", "")
        Assert.Equal({"1:abc", "2:"}, ListedRows(form))
        form.Close()
    End Sub
End Class
