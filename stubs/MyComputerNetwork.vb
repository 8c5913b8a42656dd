' Stand-in for one member of Visual Basic's run-time that fails under Mono, compiled into the program:
' My.Computer.Network.DownloadFile with showUI True throws NullReferenceException there, because its
' progress dialog is never initialised. This Network takes the same call and hands it on to the
' run-time's own DownloadFile with showUI False, so the file is downloaded for real.
Namespace My

    Partial Friend Class MyComputer

        Private ReadOnly DownloadingNetwork As New NetworkWithoutProgressDialog

        Public Shadows ReadOnly Property Network() As NetworkWithoutProgressDialog
            Get
                Return DownloadingNetwork
            End Get
        End Property
    End Class

    Friend Class NetworkWithoutProgressDialog
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean, ByVal onUserCancel As Microsoft.VisualBasic.FileIO.UICancelOption)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite, onUserCancel)
        End Sub
    End Class

End Namespace
