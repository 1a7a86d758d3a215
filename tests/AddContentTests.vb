''' <summary>002_AddContent: the form that adds a picture and a sound to ./Media under a word.</summary>
Public Class AddContentTests

    Private Shared Function MediaFiles(ByVal folder As String) As String
        ' Only names are kept, sorted and joined by spaces so a whole folder compares as one
        ' string such as "apple.gif apple.wav"; Directory.GetFiles throws if Media is missing.
        Return String.Join(" ", Directory.GetFiles(Path.Combine(folder, "Media")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
    End Function

    ''' <summary>Makes a picture and a sound outside Media and fills the form's paths with them, as Browse does.</summary>
    Private Shared Sub ChoosePair(ByVal form As AddContent.AddContent, ByVal folder As String)
        ' The pair sits in the work folder, outside Media, so an import must copy it in under the
        ' word's name.
        form.txtImagePath.Text = Path.Combine(folder, "p.jpg")
        form.txtSoundPath.Text = Path.Combine(folder, "s.wav")
        MakeFile(form.txtImagePath.Text)
        MakeFile(form.txtSoundPath.Text)
    End Sub

    <Fact>
    Public Sub StartsWithPlayAgainDisabled()
        WorkFolder("apple.gif", "apple.wav")
        Using form As New AddContent.AddContent
            form.Show()
            ' Play again stays off until a sound has been chosen.
            Assert.False(form.cmdTestSound.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseImagePreviewsItOrSaysItCannot()
        Dim folder As String = WorkFolder()
        ' note.gif has a picture's extension but holds text, so choosing it succeeds while the
        ' preview fails.
        Dim picture As String = Path.Combine(folder, "cat.jpg"), notPicture As String = Path.Combine(folder, "note.gif")
        MakeFile(picture)
        File.WriteAllText(notPicture, "not a picture")
        ' The lambda captures this variable, so setting it later changes what the next open-file
        ' dialog is given.
        Dim chosen As String = picture
        Using answers As New Answers({"OK"}, Sub(dialog) ChooseFile(dialog, chosen)), form As New AddContent.AddContent
            form.Show()
            form.cmdBrowseImage.PerformClick()
            Assert.Equal(picture, form.txtImagePath.Text)
            Assert.Equal(New Size(20, 20), form.PictureBox1.Image.Size)
            Assert.Empty(answers.Messages)

            chosen = notPicture
            form.cmdBrowseImage.PerformClick()
            Assert.Equal(notPicture, form.txtImagePath.Text)
            ' A failed preview clears the image rather than keeping cat.jpg's.
            Assert.Null(form.PictureBox1.Image)
            Assert.Contains(": Could not preview the file.", Assert.Single(answers.Messages))
        End Using
    End Sub

    <Fact>
    Public Sub BrowseSoundEnablesPlayAgain()
        Dim folder As String = WorkFolder()
        Dim sound As String = Path.Combine(folder, "cat.wav")
        MakeFile(sound)
        Using answers As New Answers({"OK"}, Sub(dialog) ChooseFile(dialog, sound)), form As New AddContent.AddContent
            form.Show()
            form.cmdBrowseSound.PerformClick()
            Assert.Equal(sound, form.txtSoundPath.Text)
            Assert.True(form.cmdTestSound.Enabled)
            ' Pressing Play again must raise no message box.
            form.cmdTestSound.PerformClick() ' plays it again, where no one can hear it
            Assert.Empty(answers.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ImportCopiesThePairIntoMediaUnderTheTrimmedWord()
        Dim folder As String = WorkFolder("apple.gif", "apple.wav")
        Using answers As New Answers({"OK"}), form As New AddContent.AddContent
            form.Show()
            ChoosePair(form, folder)
            ' txtWord is still empty, so the import is refused.
            form.cmdOK.PerformClick()
            Assert.Contains(": Enter the word/phrase", Assert.Single(answers.Messages))
            ' A refused import leaves Media untouched.
            Assert.Equal("apple.gif apple.wav", MediaFiles(folder))

            ' The spaces are trimmed: the files become cat.jpg and cat.wav, not " cat .jpg".
            form.txtWord.Text = " cat "
            form.cmdOK.PerformClick()
            ' Names come from the word and extensions from the chosen files p.jpg and s.wav.
            Assert.EndsWith(": Two media files added: cat.jpg and cat.wav", answers.Messages.Last())
            Assert.Equal("apple.gif apple.wav cat.jpg cat.wav", MediaFiles(folder))
        End Using
    End Sub

    <Fact>
    Public Sub ImportOverAWordReplacesItsFilesOnlyOnYes()
        Dim folder As String = WorkFolder("cat.gif", "cat.wav")
        ' Answers reads this array at every tick, so changing replies(0) later turns the next
        ' Yes/No question's answer from No to Yes.
        Dim replies() As String = {"No", "OK"}
        Using answers As New Answers(replies), form As New AddContent.AddContent
            form.Show()
            form.txtWord.Text = "cat"
            ChoosePair(form, folder)
            form.cmdOK.PerformClick()
            ' The No reply leaves the existing cat files as they were.
            Assert.Contains(": The files for this word/phrase already exist.", Assert.Single(answers.Messages))
            Assert.Equal("cat.gif cat.wav", MediaFiles(folder))

            replies(0) = "Yes"
            form.cmdOK.PerformClick()
            Assert.EndsWith(": Two media files added: cat.jpg and cat.wav", answers.Messages.Last())
            ' The old cat.gif is deleted too, not only files with the new extensions overwritten.
            Assert.Equal("cat.jpg cat.wav", MediaFiles(folder))

            ' A ? in the word matches only itself: cat's files are neither asked about nor deleted.
            form.txtWord.Text = "c?t"
            form.cmdOK.PerformClick()
            ' The c?t pair is added beside cat's files, which stay.
            Assert.Equal("c?t.jpg c?t.wav cat.jpg cat.wav", MediaFiles(folder))
        End Using
    End Sub

    <Fact>
    Public Sub CloseClosesTheForm()
        WorkFolder()
        Using form As New AddContent.AddContent
            form.Show()
            form.cmdCance.PerformClick()
            ' The button closes and disposes the form.
            Assert.True(form.IsDisposed)
        End Using
    End Sub
End Class
