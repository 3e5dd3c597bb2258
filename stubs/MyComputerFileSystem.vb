' Stand-in for My.Computer.FileSystem (the run-time's FileSystemProxy), for the members this
' program calls. It is a stand-in: under Mono the run-time's CopyFile(source, destination,
' UIOption, UICancelOption) fails even for an existing file, so that overload copies with
' System.IO.File.Copy here; every other member passes straight on to the run-time's object.

Namespace My

    Partial Friend Class MyComputer
        Private fileSystemStandIn As MyComputerFileSystem

        Public Shadows ReadOnly Property FileSystem As MyComputerFileSystem
            Get
                If fileSystemStandIn Is Nothing Then
                    fileSystemStandIn = New MyComputerFileSystem(MyBase.FileSystem)
                End If
                Return fileSystemStandIn
            End Get
        End Property
    End Class

    Friend Class MyComputerFileSystem
        Private ReadOnly runtime As Global.Microsoft.VisualBasic.MyServices.FileSystemProxy

        Friend Sub New(ByVal runtime As Global.Microsoft.VisualBasic.MyServices.FileSystemProxy)
            Me.runtime = runtime
        End Sub

        ''' <summary>Copies the file; an existing destination is not overwritten (an error).</summary>
        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String,
                            ByVal showUI As Global.Microsoft.VisualBasic.FileIO.UIOption,
                            ByVal onUserCancel As Global.Microsoft.VisualBasic.FileIO.UICancelOption)
            System.IO.File.Copy(sourceFileName, destinationFileName)
        End Sub

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String,
                            ByVal overwrite As Boolean)
            runtime.CopyFile(sourceFileName, destinationFileName, overwrite)
        End Sub

        Public Function GetFileInfo(ByVal file As String) As System.IO.FileInfo
            Return runtime.GetFileInfo(file)
        End Function

        Public Function GetDriveInfo(ByVal drive As String) As System.IO.DriveInfo
            Return runtime.GetDriveInfo(drive)
        End Function
    End Class

End Namespace
