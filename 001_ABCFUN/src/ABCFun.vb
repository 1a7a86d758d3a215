Imports System
Imports System.Windows.Forms
Imports System.Media
Imports System.IO

Public Class ABCFun

  Dim Button1 As Button
  Dim ActiveButton As Button = Nothing
  Dim ActiveCounter As Integer = 0
  Const PayPalURL As String = "http://www.letters-shop.example/Home/Buy" 'PayPal URL
  ''' <summary>
  ''' The number of letter buttons, A to Z. FormLayout puts ButtonCount / 2 = 13 in each
  ''' column.
  ''' </summary>
  Const ButtonCount As Integer = 13 * 2
  Dim IsLoaded As Boolean = False
  Dim MediaFolder As String = My.Computer.FileSystem.CurrentDirectory & Path.DirectorySeparatorChar & "Media" 'where to look for media files
  Dim ImageList As New System.Collections.ObjectModel.Collection(Of String) 'a list of image files
  Dim WaveList As New System.Collections.ObjectModel.Collection(Of String) 'a list of wave files
  Dim LoadMediaFlag As Boolean = False 'Whether media loading is in progress
  Dim LastImage As String = "" 'The most recently chosen image file

  Private Sub DisplayMedia(ByVal Key As String)
    'File names are assumed to start with the active letter
    'File names exactly match sound file names, with .wav instead of .gif

    'First create a list of images that match the user's selection
    Dim FileList As New System.Collections.ObjectModel.Collection(Of String)
    Dim ImageFile As String = ""
    Dim WaveFile As String = ""

    'Change the current label color
    Randomize()
    ' Int(2 * Rnd()) is 0 or 1, each about half the time.
    If Int(2 * Rnd()) = 1 Then
      Label1.ForeColor = System.Drawing.Color.Crimson
    Else
      Label1.ForeColor = System.Drawing.Color.CornflowerBlue
    End If

    'First highlight the corresponding button
    Dim b1 As Button
    ' The panels must hold only buttons, as each control is cast to Button. Only a previously
    ' highlighted, non-flat button gets reset.
    For Each b1 In PanelLeft.Controls
      If b1.Text.ToLower = Key.ToLower Then
        ' Resetting the counter restarts the flashing in Timer1_Tick.
        ActiveCounter = 0
        ActiveButton = b1
        b1.BackColor = System.Drawing.Color.Gold
        b1.FlatStyle = FlatStyle.Standard
      Else
        If b1.FlatStyle <> FlatStyle.Flat Then
          b1.FlatStyle = FlatStyle.Flat
          b1.BackColor = System.Drawing.Color.Transparent
        End If
      End If
    Next b1
    For Each b1 In PanelRight.Controls
      If b1.Text.ToLower = Key.ToLower Then
        b1.BackColor = System.Drawing.Color.Gold
        ActiveCounter = 0
        ActiveButton = b1
        b1.FlatStyle = FlatStyle.Standard
      Else
        If b1.FlatStyle <> FlatStyle.Flat Then
          b1.FlatStyle = FlatStyle.Flat
          b1.BackColor = System.Drawing.Color.Transparent
        End If
      End If
    Next b1

    'Examine what image files are available, and create a list of valid matches
    Dim F As String
    Try
      For Each F In ImageList
        ' Key must already be lowercase; both callers lower it.
        If F.Substring(0, 1).ToLower = Key Then
          FileList.Add(F)
        End If
      Next F
    Catch ex As Exception
      MessageBox.Show(ex.Message, "ABC Fun Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

    'Select a file at random from among the valid ones
    Randomize()
    Try
      ImageFile = FileList(Int(FileList.Count * Rnd()))
      'Do not allow repeat images (unless only one image available)
      If FileList.Count > 1 Then
        'More than one image is available
        Do While ImageFile = LastImage
          ImageFile = FileList(Int(FileList.Count * Rnd()))
        Loop
      End If
      LastImage = ImageFile
      'Find the corresponding wave file
      Dim WF As String
      For Each WF In WaveList
        ' Match by name without extension, ignoring case, so "Apple.gif" pairs with "apple.wav".
        ' If there is no match, WaveFile stays empty.
        If WF.ToLower = ImageFile.Substring(0, ImageFile.LastIndexOf(".")).ToLower & ".wav" Then
          WaveFile = WF
          Exit For
        End If
      Next WF
    Catch ex As Exception
      MessageBox.Show(ex.Message, "ABC Fun Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub 'No picture for this letter: keep the current one
    End Try

    'Display the image
    Try
      If PictureBox.Image IsNot Nothing Then
        ' Image.FromFile keeps the file locked until the image is disposed, so release the
        ' previous one first.
        PictureBox.Image.Dispose()
        PictureBox.Image = Nothing
      End If
      PictureBox.Image = Image.FromFile(MediaFolder & Path.DirectorySeparatorChar & ImageFile)
      ' Only images larger than the box in either dimension are scaled down. Smaller ones are
      ' shown centred at their own size.
      If PictureBox.Size.Height < PictureBox.Image.Size.Height Or PictureBox.Size.Width < PictureBox.Image.Size.Width Then
        PictureBox.SizeMode = PictureBoxSizeMode.Zoom
      Else
        PictureBox.SizeMode = PictureBoxSizeMode.CenterImage
      End If
      ' "apple.gif" is shown as "APPLE".
      Label1.Text = ImageFile.Substring(0, ImageFile.LastIndexOf(".")).ToUpper
    Catch ex As Exception
      MessageBox.Show(ex.Message, "ABC Fun Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
    ' Lets the new picture paint before the sound starts. LoadMediaFlag keeps keys or clicks
    ' handled here from re-entering DisplayMedia.
    Application.DoEvents()

    'Play a wav file with the same name

    Dim SP As New SoundPlayer
    Try
      SP.SoundLocation = MediaFolder & Path.DirectorySeparatorChar & WaveFile
      If WaveFile <> "" Then SP.Play()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "ABC Fun Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub

  Private Sub LoadMedia()
    'This routine detects all the wav files and images in the media folder
    Try
      Dim MediaGif As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles( _
        MediaFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.gif")
      Dim MediaJpg As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles( _
        MediaFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.jpg")
      Dim MediaJpeg As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles( _
        MediaFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.jpeg")
      Dim MediaWav As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles( _
        MediaFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.wav")
      Dim S As String
      For Each S In MediaWav
        ' Stored names are relative to MediaFolder, so DisplayMedia can compare their first letter
        ' and rebuild the path.
        WaveList.Add(S.Replace(MediaFolder & Path.DirectorySeparatorChar, ""))
      Next S
      For Each S In MediaJpeg
        ImageList.Add(S.Replace(MediaFolder & Path.DirectorySeparatorChar, ""))
      Next S
      For Each S In MediaJpg
        ImageList.Add(S.Replace(MediaFolder & Path.DirectorySeparatorChar, ""))
      Next S
      For Each S In MediaGif
        ImageList.Add(S.Replace(MediaFolder & Path.DirectorySeparatorChar, ""))
      Next S
    Catch ex As Exception
      MessageBox.Show("Critical error, cannot proceed. " & ex.Message, "ABC Fun Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Application.Exit()
    End Try

  End Sub

  Private Sub ABCFun_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    'Key pressed... act on it
    If LoadMediaFlag = True Then Exit Sub
    If e.KeyChar.ToString.ToLower >= "a" And e.KeyChar.ToString.ToLower <= "z" Then
      LoadMediaFlag = True
      DisplayMedia(e.KeyChar.ToString.ToLower)
      LoadMediaFlag = False
    End If
  End Sub

  Private Sub ABCFun_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    CreateButtons()
    LoadMedia() 'Detect all media
    ' Set only after buttons and media exist, so FormLayout can run.
    IsLoaded = True 'All controls created
    FormLayout()
    CheckLicense()
    Me.TopMost = True
  End Sub

  Private Sub ABCFun_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    FormLayout() 'Arrange the on-screen controls
  End Sub

  Private Sub FormLayout()
    'This routine takes up to 26 button controls in PanelLeft or PanelRight
    'and arranges them on the form as optimally as it can
    'It also fully resizes and arranges the other controls

    If Not IsLoaded Or Width < MinimumSize.Width Or Height < MinimumSize.Height Then Exit Sub

    'Determine the maximum height of elements
    Dim BoxHeight As Integer = ClientSize.Height - Label1.Height - PanelBottom.Height - 10
    Dim BoxWidth As Integer = CInt(ClientSize.Width * 0.8) - 10
    Dim Margin As Integer = CInt((ClientSize.Width - BoxWidth) / 2) - 1
    'Check that window is not too wide
    If Margin > CInt(ClientSize.Height / (ButtonCount / 2)) Then
      'This screen is too wide compared to its height... reduce its width
      Margin = CInt(ClientSize.Height / (ButtonCount / 2)) - 1
      BoxWidth = ClientSize.Width - (Margin * 2) - 10
    End If

    PictureBox.SetBounds(Margin + 10, Label1.Height + 10, BoxWidth - 25, BoxHeight - 25)

    PanelLeft.SetBounds(5, 5, Margin, ClientSize.Height - 10)
    PanelRight.SetBounds(BoxWidth + Margin + 5, 5, Margin, ClientSize.Height - 10)
    PanelBottom.SetBounds(Margin * 2, ClientSize.Height - PanelBottom.Height, BoxWidth - (Margin * 2), PanelBottom.Height)

    Dim C As Control
    Dim I As Integer
    'Traverse through controls and position them as appropriate
    For Each C In PanelLeft.Controls
      ' Position comes from the letter rather than from the order in Controls, so "A" lands in
      ' slot 1 and each button is a Margin-sized square.
      I = Asc(C.Text) - 64
      C.SetBounds(0, (I - 1) * Margin, Margin, Margin)
      'Set font size
      Dim OldFont As Font = C.Font
      C.Font = New System.Drawing.Font(C.Font.FontFamily, (Margin / 2) - 1, C.Font.Style, GraphicsUnit.Point)
      If OldFont IsNot btnA.Font Then OldFont.Dispose() 'btnA's font is the template, still in use
    Next C
    For Each C In PanelRight.Controls
      ' Subtracting 13 more makes "N" the first slot of the right column.
      I = Asc(C.Text) - 64 - 13
      C.SetBounds(0, (I - 1) * Margin, Margin, Margin)
      'Set font size
      Dim OldFont As Font = C.Font
      C.Font = New System.Drawing.Font(C.Font.FontFamily, (Margin / 2) - 1, C.Font.Style, GraphicsUnit.Point)
      If OldFont IsNot btnA.Font Then OldFont.Dispose() 'btnA's font is the template, still in use
    Next C

  End Sub

  Private Sub CheckLicense()
    Dim TD As New TrialDialog
    Try
      ' Any failure to read the file, such as it being absent, also leads to the trial dialog.
      If My.Computer.FileSystem.ReadAllText(My.Computer.FileSystem.CurrentDirectory & "\license.txt").Trim = "LICENSE_KEY_PLACEHOLDER" Then
        Me.Text = "ABC Fun"
        PanelBottom.Visible = False
      Else
        TD.ShowDialog()
      End If
    Catch
      TD.ShowDialog()
    End Try
  End Sub

  Private Sub CreateButtons()
    For I As Integer = 1 To ButtonCount
      'Create a button for this control
      Button1 = New Button
      ' The hidden btnA serves only as a style template.
      Button1.Font = btnA.Font
      Button1.FlatStyle = btnA.FlatStyle
      Button1.TabStop = False
      Button1.BringToFront()
      Button1.Visible = True
      Button1.FlatAppearance.BorderSize = 0
      ' Chr(64 + I) gives "A" through "Z". Odd letters are Crimson and even ones CornflowerBlue.
      Button1.Text = Chr(64 + I)
      Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gold
      Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
      If I Mod 2 = 0 Then
        Button1.ForeColor = System.Drawing.Color.CornflowerBlue
      Else
        Button1.ForeColor = System.Drawing.Color.Crimson
      End If
      ' A to M go left, N to Z go right, which FormLayout relies on.
      If I <= 13 Then
        Me.PanelLeft.Controls.Add(Button1)
      Else
        Me.PanelRight.Controls.Add(Button1)
      End If
      AddHandler Button1.Click, AddressOf Button1_Click
    Next I
  End Sub

  Public Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
    If LoadMediaFlag = True Then Exit Sub

    LoadMediaFlag = True
    DisplayMedia(sender.Text.ToLower)
    LoadMediaFlag = False

  End Sub

  Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    Try
      LinkLabel1.LinkVisited = True
      ' Drop TopMost so the browser can appear above the form.
      Me.TopMost = False
      System.Diagnostics.Process.Start(PayPalURL)
    Catch ex As Exception
      MessageBox.Show("Unable to connect to http://www.letters-shop.example. Please use your web browser to visit our website for payment info.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try
  End Sub

  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    If ActiveButton Is Nothing Then Exit Sub
    'Deactivate active button... to alternate colors
    If ActiveCounter > 25 Then
      ActiveCounter = 0
      ActiveButton.BackColor = System.Drawing.Color.Gold
      ActiveButton = Nothing
    Else
      If ActiveCounter Mod 2 = 0 Then
        ActiveButton.BackColor = System.Drawing.Color.Gold
      Else
        ActiveButton.BackColor = System.Drawing.Color.Goldenrod
      End If
      ActiveCounter += 1
    End If
  End Sub
End Class
