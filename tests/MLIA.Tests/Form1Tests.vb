' Each test opens Form1 as the program does, loading from the site stand-in (stubs/site.py),
' which serves 300 stories three to a page; the proxy is pointed at it before Form1 opens.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly site As Process

    Public Sub New()
        Dim stories = IO.Path.GetTempFileName()
        ' Writes 300 lines, Story 1 to Story 300, to a temporary file that the site serves from.
        IO.File.WriteAllLines(stories, Enumerable.Range(1, 300).Select(Function(k) "Story " & k))
        ' Runs site.py from the test output folder, passing 0 and the quoted story file; output is
        ' redirected so that its first line can be read below.
        site = Process.Start(New ProcessStartInfo("python3", "site.py 0 """ & stories & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True,
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        ' The first line the site prints is used as the proxy's port; since WebClient uses the
        ' default proxy, every page request goes to the site whatever its host.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & site.StandardOutput.ReadLine())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the open windows first, because disposing a form removes it from OpenForms
        ' while the loop would still be enumerating it.
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            window.Dispose()
        Next
        site.Kill()
    End Sub

    ' Called within each test, so that the page requests complete on this thread's message loop.
    Private Function Open() As Form1
        ' WebClient's async completion posts to the context current when the request starts, so
        ' the DocumentCompleted handlers run on this thread whenever WaitFor pumps messages.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Pumps this thread's messages every 5 ms until the condition holds or 60 seconds pass; the
    ''' final assertion fails the test on timeout.
    ''' </summary>
    Private Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim clock = Stopwatch.StartNew()
        Do Until condition() OrElse clock.Elapsed.TotalSeconds > 60
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
        Assert.True(condition())
    End Sub

    <Fact>
    Public Sub Start_opens_the_window_waiting_for_stories()
        Dim form = Open()
        Assert.Equal("Opening MLIA", form.Status.Text)
        Assert.False(form.Forward.Enabled OrElse form.Back.Enabled OrElse form.Random.Enabled)
        Assert.True(form.GetNextPage.Enabled)
    End Sub

    <Fact>
    Public Sub Loading_fetches_pages_1_to_99_once_each_and_shows_the_first_story()
        Dim form = Open()
        ' PageNum reaches 100 once pages 1 to 99 are in, giving 99 × 3 = 297 stories.
        WaitFor(Function() form.PageNum = 100)
        Assert.Equal(Enumerable.Range(1, 297).Select(Function(k) "Story " & k), form.ListBox1.Items.Cast(Of String)())
        ' The first story was shown when only page 1's three stories were in, so the count reads
        ' 3; carriage returns become line feeds before comparing.
        Assert.Equal("Story 1" & vbLf & vbLf & "This is story: 0/3", form.RichtextBox1.Text.Replace(vbCr, vbLf))
        Assert.True(form.Forward.Enabled AndAlso form.Random.Enabled)
        Assert.Equal("Loaded Stories", form.Status.Text)
        ' Once the pages are in, the timer still keeps the buttons' states, and requests no page 100.
        form.Forward.PerformClick()
        WaitFor(Function() form.Back.Enabled)
        ' OldPageNum stays at the last page fetched, 99.
        Assert.Equal(99, form.OldPageNum)
    End Sub

    <Fact>
    Public Sub Forward_shows_the_next_story()
        Dim form = Open()
        WaitFor(Function() form.Forward.Enabled)
        form.Forward.PerformClick()
        Assert.StartsWith("Story 2", form.RichtextBox1.Text)
        Assert.Contains("This is story: 1/", form.RichtextBox1.Text)
        ' Forward at the last story loaded so far stays on it, then shows the next one loaded.
        Dim loaded = form.ListBox1.Items.Count
        For k = 1 To loaded
            form.Forward.PerformClick()
        Next
        ' Starting at index 1, the clicks stop at the last index, loaded − 1, rather than running
        ' past it.
        Assert.Contains("This is story: " & (loaded - 1) & "/", form.RichtextBox1.Text)
        WaitFor(Function() form.ListBox1.Items.Count > loaded)
        form.Forward.PerformClick()
        Assert.Contains("This is story: " & loaded & "/", form.RichtextBox1.Text)
    End Sub

    <Fact>
    Public Sub Back_shows_the_story_before_and_stops_at_the_first()
        Dim form = Open()
        WaitFor(Function() form.Forward.Enabled)
        form.Forward.PerformClick()
        WaitFor(Function() form.Back.Enabled)
        form.Back.PerformClick()
        Assert.StartsWith("Story 1", form.RichtextBox1.Text)
        Assert.Contains("This is story: 0/", form.RichtextBox1.Text)
        WaitFor(Function() Not form.Back.Enabled)
        ' After a Forward at the last story loaded, Back shows the story before it.
        Dim loaded = form.ListBox1.Items.Count
        For k = 1 To loaded
            form.Forward.PerformClick()
        Next
        WaitFor(Function() form.Back.Enabled)
        form.Back.PerformClick()
        ' Back from index loaded − 1 gives loaded − 2.
        Assert.Contains("This is story: " & (loaded - 2) & "/", form.RichtextBox1.Text)
    End Sub

    <Fact>
    Public Sub Random_shows_the_story_it_moves_to()
        Dim form = Open()
        WaitFor(Function() form.Random.Enabled)
        form.Random.PerformClick()
        ' NumberUpTo is the zero-based list index Random moved to; the shown story is followed by
        ' a carriage return.
        Assert.StartsWith(form.ListBox1.Items(form.NumberUpTo) & vbCr, form.RichtextBox1.Text)
        Assert.Contains("This is story: " & form.NumberUpTo & "/" & form.ListBox1.Items.Count, form.RichtextBox1.Text)
    End Sub

    <Fact>
    Public Sub Info_shows_the_counts_of_stories_and_pages_loaded()
        Dim form = Open()
        WaitFor(Function() form.PageNum = 100)
        form.Button1.PerformClick()
        Dim window = Application.OpenForms.OfType(Of Info)().Single()
        ' 99 pages of three stories each give 297.
        Assert.Equal("297 Stories have been loaded into Memory", window.Label2.Text)
        Assert.Equal("99 Pages have been loaded into Memory", window.Label3.Text)
    End Sub
End Class
