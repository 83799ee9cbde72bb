' Stand-in for My.Computer.FileSystem, not the real one: under Mono, Visual Basic's runtime sends
' DeleteFile(file, UIOption, RecycleOption) to DeleteDirectory, which throws DirectoryNotFoundException.
' It shadows the runtime's FileSystem with just the two members the program calls.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As FileSystemStandIn
            Get
                Return New FileSystemStandIn()
            End Get
        End Property
    End Class

    Friend Class FileSystemStandIn
        Public Function FileExists(ByVal file As String) As Boolean
            Return System.IO.File.Exists(file)
        End Function

        ' Deletes the file itself; with no dialog, neither option changes anything here.
        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            System.IO.File.Delete(file)
        End Sub
    End Class
End Namespace
