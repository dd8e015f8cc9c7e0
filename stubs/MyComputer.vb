' Stand-in for one member of Mono's Visual Basic runtime: My.Computer.FileSystem.CopyFile with a
' UIOption throws DirectoryNotFoundException under Mono. My.Computer.FileSystem here holds the two
' members the program calls: CreateDirectory is the runtime's own, CopyFile copies the file itself.
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As MyFileSystem
            Get
                Return New MyFileSystem(MyBase.FileSystem)
            End Get
        End Property
    End Class

    Friend Class MyFileSystem
        Private ReadOnly Runtime As Microsoft.VisualBasic.MyServices.FileSystemProxy

        Friend Sub New(ByVal runtime As Microsoft.VisualBasic.MyServices.FileSystemProxy)
            Me.Runtime = runtime
        End Sub

        Public Sub CreateDirectory(ByVal directory As String)
            Runtime.CreateDirectory(directory)
        End Sub

        ''' <summary>
        ''' Copies the file, replacing one already at the destination. Mono shows no progress dialog,
        ''' so there is no cancel for onUserCancel to act on.
        ''' </summary>
        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal showUI As FileIO.UIOption, ByVal onUserCancel As FileIO.UICancelOption)
            Global.System.IO.File.Copy(sourceFileName, destinationFileName, True)
        End Sub
    End Class

End Namespace
