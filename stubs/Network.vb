' STAND-IN for one member of the Visual Basic runtime: under Mono, My.Computer.Network.DownloadFile
' with showUI True throws a NullReferenceException in its progress dialog. The program's downloads
' (patterns, tutorial video) ask for that dialog, so this Network hands each call on to the
' runtime's own DownloadFile without the dialog; everything else is the runtime's.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property Network As DownloadOhneDialog
            Get
                Return New DownloadOhneDialog()
            End Get
        End Property

    End Class

    Friend Class DownloadOhneDialog
        Inherits Global.Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean, ByVal onUserCancel As Global.Microsoft.VisualBasic.FileIO.UICancelOption)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite, onUserCancel)
        End Sub

    End Class

End Namespace
