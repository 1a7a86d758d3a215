' A form for adding media that picks a word or phrase, a JPG or GIF image and a WAV sound,
' previews both, then copies them into the Media folder. The copies are named after the trimmed
' word and keep their own extensions. The two browse handlers share OpenFileDialog1 and fill the
' path text boxes that cmdOK_Click later reads. On OK, files already named after the word can be
' sent to the recycle bin before the new pair is copied in.
Imports System.IO
Imports System.Media

Public Class AddContent
    ''' <summary>
    ''' Worked out once, when the form is created, from the current directory at that moment. The
    ''' checks, deletes and copies all use it and look at its top level only.
    ''' </summary>
    Dim MediaFolder As String = My.Computer.FileSystem.CurrentDirectory + "\Media"

    Private Sub cmdOK_Click(
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles cmdOK.Click

        ' The word is trimmed before the test, but the paths are only tested for being empty.
        If txtWord.Text.Trim = "" Or txtImagePath.Text = "" Or txtSoundPath.Text = "" Then
            MsgBox("Enter the word/phrase as well as both sound and image files to proceed.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Set whenever any file matches; the loop does not stop at the first match.
        Dim blnFileExists As Boolean = False

        ' Any file named after the trimmed word, with any extension, counts; for "cat" both
        ' cat.jpg and cat.wav match. A ? or * in the word matches only itself, not other names.
        For Each s As String In My.Computer.FileSystem.GetFiles(MediaFolder, FileIO.SearchOption.SearchTopLevelOnly, txtWord.Text.Trim + ".*")
            If Path.GetFileName(s).StartsWith(txtWord.Text.Trim + ".", StringComparison.OrdinalIgnoreCase) Then blnFileExists = True
        Next

        If blnFileExists Then
            ' Only Yes goes on. No and Cancel both leave without changing any files.
            If MsgBox("The files for this word/phrase already exist. Do you want to overwrite?",
                MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Exit Sub

            Try
                ' Delete any existing files with the same root name (word) as the ones we want to add
                For Each s As String In My.Computer.FileSystem.GetFiles(MediaFolder, FileIO.SearchOption.SearchTopLevelOnly, txtWord.Text.Trim + ".*")
                    If Path.GetFileName(s).StartsWith(txtWord.Text.Trim + ".", StringComparison.OrdinalIgnoreCase) Then _
                        My.Computer.FileSystem.DeleteFile(s, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                Next s
            Catch ex As Exception
                ' Copying is skipped, but any files already sent to the recycle bin in this loop
                ' stay there.
                MsgBox("Error occured while deleting file(s). " + Err.Description, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If

        Try
            ' The target name is the trimmed word plus the source path from its last dot. For
            ' example, "cat" with C:\pics\kitty.photo.jpg gives Media\cat.jpg.
            My.Computer.FileSystem.CopyFile(
                txtImagePath.Text, MediaFolder + "\" +
                txtWord.Text.Trim + txtImagePath.Text.Substring(txtImagePath.Text.LastIndexOf(".")))
            ' The image is copied first. If this sound copy fails, the error is shown and the
            ' image copy stays in Media.
            My.Computer.FileSystem.CopyFile(
                txtSoundPath.Text, MediaFolder + "\" +
                txtWord.Text.Trim + txtSoundPath.Text.Substring(txtSoundPath.Text.LastIndexOf(".")))
        Catch ex As Exception
            MsgBox("Error occured while copying file. " + Err.Description, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' Rebuilds the same two names used as copy targets.
        MsgBox("Two media files added: " + txtWord.Text.Trim +
        txtImagePath.Text.Substring(txtImagePath.Text.LastIndexOf(".")) +
        " and " + txtWord.Text.Trim +
        txtSoundPath.Text.Substring(txtSoundPath.Text.LastIndexOf(".")), MsgBoxStyle.Information)


    End Sub

    Private Sub cmdTestSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTestSound.Click
        ' A new player is made on each click. Errors raised by Play, such as an unreadable file,
        ' land in the Catch.
        Dim mediaplayer As New System.Media.SoundPlayer
        Try
            mediaplayer.SoundLocation = txtSoundPath.Text
            mediaplayer.Play()
        Catch ex As Exception
            MsgBox("Could not play the sound file. Please make sure that the file is not corrupt and that it's in correct format (wav PCM).", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub cmdCance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCance.Click
        ' Closes the form without copying anything.
        Me.Close()

    End Sub

    Private Sub cmdBrowseImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseImage.Click
        ' The dialog is shared with cmdBrowseSound, so the filter and FileName are reset on every
        ' use.
        OpenFileDialog1.Filter = "Image files (*.jpg, *.gif)|*.jpg;*.gif"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtImagePath.Text = OpenFileDialog1.FileName
            If PictureBox1.Image IsNot Nothing Then
                ' Image.FromFile keeps its file open until the image is disposed, so the previous
                ' preview is released before a new one loads.
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
            End If
            Try
                ' If loading fails the preview stays empty, but the path is already in
                ' txtImagePath, so OK can still copy it.
                PictureBox1.Image = Image.FromFile(txtImagePath.Text)
            Catch ex As Exception
                MsgBox("Could not preview the file. Please make sure that the file is not corrupt and that it is in the correct format (JPG or GIF). Try opening it in Windows Paint application and saving it as a different format (jpg or gif), or try a different file.", MsgBoxStyle.Critical)
            End Try

        End If
    End Sub

    Private Sub cmdBrowseSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSound.Click
        OpenFileDialog1.Filter = "Sound files (*.wav)|*.wav"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSoundPath.Text = OpenFileDialog1.FileName
            ' The test button becomes usable once a sound is chosen, and the sound is played at
            ' once as a preview.
            cmdTestSound.Enabled = True
            Dim mediaplayer As New System.Media.SoundPlayer
            Try
                mediaplayer.SoundLocation = txtSoundPath.Text
                mediaplayer.Play()
            Catch ex As Exception
                MsgBox("Could not play the sound file. Please make sure that the file is not corrupt and that it's in correct format (wav PCM).", MsgBoxStyle.Critical)
            End Try

        End If

    End Sub

End Class
