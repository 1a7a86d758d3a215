' Stand-in for part of Visual Basic's run-time library, built into AddContent only where that
' library is Mono's (see AddContent.vbproj). Mono's My.Computer.FileSystem.DeleteFile(file,
' UIOption, RecycleOption) calls DeleteDirectory and throws "Could not find directory". This
' FileSystem has just the members AddContent.vb calls, each handing on to
' Microsoft.VisualBasic.FileIO.FileSystem, whose DeleteFile works there.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly m_FileSystem As New MyFileSystem

        Public Shadows ReadOnly Property FileSystem() As MyFileSystem
            Get
                Return m_FileSystem
            End Get
        End Property
    End Class

    Friend Class MyFileSystem
        Public ReadOnly Property CurrentDirectory() As String
            Get
                Return FileIO.FileSystem.CurrentDirectory
            End Get
        End Property

        Public Function GetFiles(ByVal directory As String, ByVal searchType As FileIO.SearchOption, ByVal ParamArray wildcards() As String) As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            Return FileIO.FileSystem.GetFiles(directory, searchType, wildcards)
        End Function

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String)
            FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName)
        End Sub

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        End Sub
    End Class
End Namespace
