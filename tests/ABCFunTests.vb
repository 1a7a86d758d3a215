''' <summary>001_ABCFUN: the main window, started as its My.Application starts it.</summary>
Public Class ABCFunTests
    ''' <summary>
    ''' Each modal window other than a message box that reaches Answer's handler is kept here, so a
    ''' test can check which dialogs opened during start-up; xUnit makes a new test-class instance
    ''' per test, so the list starts empty each time.
    ''' </summary>
    Private ReadOnly Dialogs As New List(Of Form)

    ''' <summary>Answers message boxes with OK and closes the trial dialog, keeping it.</summary>
    Private Function Answer() As Answers
        ' The Answers timer calls this for each visible modal form that is not a message box;
        ' closing it ends that window's modal loop, so the main form's start-up can go on.
        Return New Answers({"OK"}, Sub(dialog)
                                       Dialogs.Add(dialog)
                                       dialog.Close()
                                   End Sub)
    End Function

    ''' <summary>
    ''' Both panels are searched because A to M sit on the left and N to Z on the right; Single
    ''' throws if the letter is missing or appears twice, and Cast throws if a panel holds anything
    ''' but buttons.
    ''' </summary>
    Private Shared Function LetterButton(ByVal form As ABCFUN.ABCFun, ByVal letter As String) As Button
        Return form.PanelLeft.Controls.Cast(Of Button).Concat(form.PanelRight.Controls.Cast(Of Button)).Single(Function(b) b.Text = letter)
    End Function

    <Fact>
    Public Sub StartShowsLetterButtonsAndTheTrialDialog()
        ' Only A has media, yet all 26 letter buttons are expected, so the buttons do not depend
        ' on which media exist.
        WorkFolder("apple.gif", "apple.wav")
        Using answers As Answers = Answer(), form As New ABCFUN.ABCFun
            form.Show()
            ' Joining the texts in Controls order checks both which letters a panel holds and
            ' their order: B and C swapped would give "ACBDE…".
            Assert.Equal("ABCDEFGHIJKLM", String.Concat(form.PanelLeft.Controls.Cast(Of Control).Select(Function(c) c.Text)))
            Assert.Equal("NOPQRSTUVWXYZ", String.Concat(form.PanelRight.Controls.Cast(Of Control).Select(Function(c) c.Text)))
            ' Exactly one such window must open during start-up, and it must be the Register form
            ' in its trial state.
            Dim dialog As Form = Assert.Single(Dialogs)
            Assert.IsType(Of Register.Register)(dialog)
            Assert.Equal("ABC Fun - Trial Version", dialog.Text)
            Assert.True(form.PanelBottom.Visible)
            ' No message box was shown while starting.
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutMediaFolderIsACriticalError()
        ' With no names, WorkFolder makes no Media folder at all.
        WorkFolder()
        Using answers As Answers = Answer(), form As New ABCFUN.ABCFun
            Try
                form.Show()
            Catch ex As ObjectDisposedException ' Application.Exit closed the form while it loaded.
            End Try
            ' The disposed form shows the error ended the application rather than leaving the
            ' window open.
            Assert.True(form.IsDisposed)
            Assert.StartsWith("ABC Fun Error: Critical error, cannot proceed.", answers.Messages.First())
        End Using
    End Sub

    <Fact>
    Public Sub LetterKeyShowsAPictureOfThatLetter()
        Dim folder As String = WorkFolder("apple.gif", "apple.wav", "ant.jpg", "ant.wav", "ball.gif", "ball.wav")
        ' The default side is 20; 2000 pixels makes ant.jpg bigger than the picture box, so it is
        ' zoomed while apple.gif is centred.
        MakeFile(Path.Combine(folder, "Media", "ant.jpg"), 2000) ' larger than the picture box
        Using answers As Answers = Answer(), form As New ABCFUN.ABCFun
            form.Show()
            ' Pressing b first highlights B, so the later checks can show that the highlight moved
            ' to A.
            Raise(form, "OnKeyPress", New KeyPressEventArgs("b"c))
            Dim shown As New List(Of String)
            ' Four presses over two A pictures: with no picture twice running, the only sequences
            ' are APPLE ANT APPLE ANT or ANT APPLE ANT APPLE.
            For i As Integer = 1 To 4
                Raise(form, "OnKeyPress", New KeyPressEventArgs("a"c))
                shown.Add(form.Label1.Text)
                ' Large pictures are zoomed, small ones centred.
                Assert.Equal(If(form.Label1.Text = "ANT", PictureBoxSizeMode.Zoom, PictureBoxSizeMode.CenterImage), form.PictureBox.SizeMode)
            Next
            ' Two pictures for the letter: never the same one twice running.
            Assert.All(shown, Sub(s) Assert.Contains(s, {"APPLE", "ANT"}))
            ' Compares each neighbouring pair, shown(0) with shown(1) up to shown(2) with
            ' shown(3).
            Assert.All(Enumerable.Range(1, 3), Sub(i) Assert.NotEqual(shown(i - 1), shown(i)))
            Assert.Contains(LetterButton(form, "A").BackColor, {Color.Gold, Color.Goldenrod})
            Assert.Equal(Color.Transparent, LetterButton(form, "B").BackColor) ' no longer highlighted

            ' A digit is not a letter: the label must stay on the last word shown and no message
            ' box may appear.
            Raise(form, "OnKeyPress", New KeyPressEventArgs("1"c))
            Assert.Equal(shown.Last(), form.Label1.Text)
            Assert.Empty(answers.Messages)

            ' No picture for the letter: one message, and the last picture stays.
            Raise(form, "OnKeyPress", New KeyPressEventArgs("z"c))
            ' Single: z gives exactly one message box, not one per missing file.
            Assert.StartsWith("ABC Fun Error: ", Assert.Single(answers.Messages))
            Assert.NotNull(form.PictureBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub LetterButtonClickShowsItsPicture()
        WorkFolder("apple.gif", "apple.wav", "ball.jpg", "ball.wav")
        Using answers As Answers = Answer(), form As New ABCFUN.ABCFun
            form.Show()
            LetterButton(form, "B").PerformClick()
            Assert.Equal("BALL", form.Label1.Text)
            ' 20 by 20 is MakeFile's default side, so the picture came from ball.jpg.
            Assert.Equal(New Size(20, 20), form.PictureBox.Image.Size)
            Assert.Contains(LetterButton(form, "B").BackColor, {Color.Gold, Color.Goldenrod})
        End Using
    End Sub

    <Fact>
    Public Sub ResizePlacesEachButtonByItsLetterInSquareSlots()
        WorkFolder("apple.gif", "apple.wav")
        Using answers As Answers = Answer(), form As New ABCFUN.ABCFun
            form.Show()
            Dim before As Integer = form.PanelLeft.Width
            ' The window is set to Normal so that the Size set next is the size it really takes.
            form.WindowState = FormWindowState.Normal
            form.Size = New Size(900, 600)
            Dim side As Integer = form.PanelLeft.Width
            ' The panel width has to follow the form's size, so it must differ from the width at
            ' start.
            Assert.NotEqual(before, side)
            Assert.Equal(side, form.PanelRight.Width)
            For Each b As Button In form.PanelLeft.Controls
                ' Each button is a side-by-side square at the panel's left edge, stacked by
                ' letter: with side 40, D sits at y = 3 * 40 = 120.
                Assert.Equal(New Rectangle(0, (Asc(b.Text) - Asc("A")) * side, side, side), b.Bounds)
            Next
            For Each b As Button In form.PanelRight.Controls
                ' The right panel counts from N, so N is at y 0 and P at 2 * side.
                Assert.Equal(New Rectangle(0, (Asc(b.Text) - Asc("N")) * side, side, side), b.Bounds)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub BuyLinkOpensTheShopOrSaysWhereItIs()
        WorkFolder("apple.gif", "apple.wav")
        Using answers As Answers = Answer(), form As New ABCFUN.ABCFun
            form.Show()
            ' The protected handler is called with the link's first Links entry, as a click on
            ' that link would.
            Raise(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
            ' Process.Start of a URL always fails under Mono 6.8.
            Assert.StartsWith("Error: Unable to connect to http://www.letters-shop.example.", Assert.Single(answers.Messages))
            ' The link is marked visited even though opening the page failed.
            Assert.True(form.LinkLabel1.LinkVisited)
        End Using
    End Sub
End Class
