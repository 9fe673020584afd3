' Stands in for My.Computer.FileSystem, the Visual Basic run-time's FileSystemProxy, under Mono: there
' its CopyFile with UI options takes the file for a folder and throws. The members that the program
' calls hand on to Microsoft.VisualBasic.FileIO.FileSystem, which does the work.
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem() As FileSystemStandIn
            Get
                Return New FileSystemStandIn()
            End Get
        End Property
    End Class

    Friend Class FileSystemStandIn
        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal showUI As FileIO.UIOption, ByVal onUserCancel As FileIO.UICancelOption)
            FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, showUI, onUserCancel)
        End Sub

        Public Sub CopyDirectory(ByVal sourceDirectoryName As String, ByVal destinationDirectoryName As String, ByVal showUI As FileIO.UIOption, ByVal onUserCancel As FileIO.UICancelOption)
            FileIO.FileSystem.CopyDirectory(sourceDirectoryName, destinationDirectoryName, showUI, onUserCancel)
        End Sub

        Public Sub DeleteDirectory(ByVal directory As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption, ByVal onUserCancel As FileIO.UICancelOption)
            FileIO.FileSystem.DeleteDirectory(directory, showUI, recycle, onUserCancel)
        End Sub

        Public Function FileExists(ByVal file As String) As Boolean
            Return FileIO.FileSystem.FileExists(file)
        End Function
    End Class

End Namespace
