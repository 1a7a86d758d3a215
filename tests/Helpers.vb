Imports System.Reflection

' The forms and the current directory are shared by the whole process.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows that the test's own call opens, as a user would, from a timer on the
''' test's thread: a message box is read and the first of the replies that it offers is clicked;
''' any other modal window is handed to the test.
''' </summary>
Friend Class Answers
    Implements IDisposable

    ''' <summary>Each message box answered, as "caption: text".</summary>
    Friend ReadOnly Messages As New List(Of String)
    Private ReadOnly Ticker As New Timer With {.Interval = 100}

    Friend Sub New(ByVal replies As String(), Optional ByVal other As Action(Of Form) = Nothing)
        AddHandler Ticker.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not f.Modal OrElse Not f.Visible Then Continue For
                    Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text Is Nothing Then
                        other?.Invoke(f)
                    Else
                        Messages.Add(f.Text & ": " & CStr(text.GetValue(f)))
                        f.Controls.OfType(Of Button)().First(Function(b) replies.Contains(b.Text)).PerformClick()
                    End If
                Next
            End Sub
        Ticker.Start()
    End Sub

    Friend Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class

Friend Module Helpers
    ''' <summary>
    ''' Makes a new working folder, holding a Media folder with the given files unless there are
    ''' none, and makes it the current directory. Pictures are small bitmaps, WAVs silent.
    ''' </summary>
    Friend Function WorkFolder(ByVal ParamArray media() As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        If media.Length > 0 Then Directory.CreateDirectory(Path.Combine(folder, "Media"))
        For Each name As String In media
            MakeFile(Path.Combine(folder, "Media", name))
        Next
        Environment.CurrentDirectory = folder
        Return folder
    End Function

    ''' <summary>Writes a picture (.gif, .jpg) or a silent PCM sound (.wav) at the path.</summary>
    Friend Sub MakeFile(ByVal file As String, Optional ByVal side As Integer = 20)
        If file.EndsWith(".wav") Then
            Dim data(99) As Byte
            Using w As New BinaryWriter(System.IO.File.Create(file))
                w.Write("RIFF".ToCharArray()) : w.Write(36 + data.Length) : w.Write("WAVEfmt ".ToCharArray())
                w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000)
                w.Write(CShort(1)) : w.Write(CShort(8)) : w.Write("data".ToCharArray()) : w.Write(data.Length) : w.Write(data)
            End Using
        Else
            Using b As New Bitmap(side, side)
                b.Save(file, If(file.EndsWith(".gif"), Imaging.ImageFormat.Gif, Imaging.ImageFormat.Jpeg))
            End Using
        End If
    End Sub

    ''' <summary>Raises a protected On... event method of a control, as the user's action would.</summary>
    Friend Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>Fills an open-file dialog's name box with the file and presses its accept button.</summary>
    Friend Sub ChooseFile(ByVal dialog As Form, ByVal file As String)
        dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
    End Sub
End Module
