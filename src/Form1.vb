''' <summary>
''' A form that loads pages of a website in a hidden-from-code WebBrowser, collects the trimmed text
''' of each span whose id starts with "ls_contents-" into ListBox1, and lets the user step forward,
''' back or to a random story shown in RichtextBox1. Loading the form starts the GetNextPage timer,
''' whose ticks request pages, set button states and show the first story once any exist.
''' DocumentCompleted appends stories and advances PageNum, which lets the next tick request the
''' following page. NumberUpTo is the shared zero-based index of the shown story and starts at -1
''' before any is shown.
''' </summary>
Public Class Form1
    Public NumberonPage As String
    Public NumberUpTo = -1
    Public OldPageNum = 0
    Public PageNum = 1
    Dim LoadState = "First"
    Dim NumOfStories


    Private Sub Forward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Forward.Click
        If ListBox1.Items.Count <> 0 Then
            NumberonPage = ListBox1.Items.Count
            ' The index is advanced first; if it runs one past the last item (equal to the count),
            ' the branch below undoes it. Example: with 10 stories at index 9, it becomes 10 and
            ' is set back to 9.
            NumberUpTo = NumberUpTo + 1
            If NumberUpTo < NumberonPage Then
                ' The shown number is the zero-based index, so the first story reads "This is
                ' story: 0/10".
                RichtextBox1.Text = (ListBox1.Items(NumberUpTo) & vbCr & vbCr & "This is story: " & NumberUpTo & "/" & ListBox1.Items.Count)
            ElseIf NumberUpTo = NumberonPage Then
                NumberUpTo = NumberUpTo - 1
            End If
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetNextPage.Start()
        Status.Text = "Opening MLIA"



    End Sub

    Private Sub GetNextPage_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetNextPage.Tick
        ' PageNum only advances in DocumentCompleted, so a new page is requested only after the
        ' previous one finishes, and at most once per page. Requests end once PageNum reaches 100,
        ' so pages 1 to 99 are fetched; the timer runs on, as it keeps the buttons' states.
        If OldPageNum <> PageNum And PageNum < 100 Then
            WebBrowser1.Navigate("http://mylifeisaverage.com/index.php?page=" & PageNum)
            OldPageNum = PageNum
        End If
        If NumberUpTo = 0 Then
            Back.Enabled = False
        ElseIf NumberUpTo > 0 Then
            Back.Enabled = True
        End If
        If NumberUpTo = NumberonPage Then
            Forward.Enabled = False
        ElseIf NumberUpTo < NumberonPage Then
            If RichtextBox1.Text <> Nothing Then
                Forward.Enabled = True
            End If
        End If
        ' This block shows the first story once, then sets LoadState so it does not run again.
        If LoadState = "First" Then
            If RichtextBox1.Text = Nothing Then
                If ListBox1.Items.Count <> 0 Then
                    NumberonPage = ListBox1.Items.Count
                    If NumberUpTo <> NumberonPage Then
                        NumberUpTo = NumberUpTo + 1
                        RichtextBox1.Text = (ListBox1.Items(NumberUpTo) & vbCr & vbCr & "This is story: " & NumberUpTo & "/" & ListBox1.Items.Count)
                        LoadState = "Not First"
                        Forward.Enabled = True
                        Random.Enabled = True
                        Status.Text = "Loaded Stories"
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        If Status.Text <> "Loaded Stories" Then
            Status.Text = "Getting Stories"
        End If
        ' DocumentCompleted can also fire for frames, so spans are only read and PageNum only
        ' advanced once the whole document is complete.
        If WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then
            For Each span As HtmlElement In WebBrowser1.Document.GetElementsByTagName("span")
                If span.GetAttribute("id").StartsWith("ls_contents-") Then
                    ListBox1.Items.Add(span.InnerText.Trim())

                End If
            Next
            ' Advancing PageNum makes OldPageNum differ from it, so the next timer tick requests
            ' the next page.
            PageNum = PageNum + 1
            NumOfStories = ListBox1.Items.Count
        End If
    End Sub

    Private Sub Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back.Click
        If NumberUpTo <> 0 Then
            NumberonPage = ListBox1.Items.Count
            ' Moving back shows the previous story and keeps NumberUpTo in step with the displayed
            ' text.
            If (NumberUpTo = NumberonPage) = False Then
                NumberUpTo = NumberUpTo - 1
                RichtextBox1.Text = (ListBox1.Items(NumberUpTo) & vbCr & vbCr & "This is story: " & NumberUpTo & "/" & ListBox1.Items.Count)
            End If
        ElseIf NumberUpTo = -1 Then

        End If

    End Sub

    Private Sub Random_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Random.Click
        Dim Randomgen, x, y
        Randomgen = ListBox1.Items.Count
        y = 0
        ' Rnd returns a value from 0 up to but not including 1, so x runs from 0 to count minus 1.
        ' Example: 10 stories and Rnd giving 0.57 yields Int(5.7) = 5.
        x = CInt(Int((Randomgen - y) * Rnd() + y))
        RichtextBox1.Text = (ListBox1.Items(x) & vbCr & vbCr & "This is story: " & x & "/" & Randomgen)
        ' Setting the shared index lets Forward and Back continue from the random story.
        NumberUpTo = x
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Info.Label2.Text = NumOfStories & (" Stories have been loaded into Memory")
        ' PageNum is always one past the last completed page, so after pages 1 to 3 it is 4 and 3
        ' is reported.
        Info.Label3.Text = PageNum - 1 & (" Pages have been loaded into Memory")
        Info.Show()
    End Sub

End Class
