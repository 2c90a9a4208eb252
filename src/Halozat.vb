' Stand-in for two members of the VB runtime's My.Computer.Network: under Mono,
' UploadFile and DownloadFile given an "ftp://user:password@host/..." address with an empty user
' name and password log in as anonymous. This Network hands the address's user and password on to
' the runtime's own members; all else is the runtime's Network.
Namespace My
    Partial Class MyComputer
        Private ReadOnly _halozat As New Halozat

        Public Shadows ReadOnly Property Network As Halozat
            Get
                Return _halozat
            End Get
        End Property
    End Class

    Friend Class Halozat
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Shadows Sub UploadFile(ByVal sourceFileName As String, ByVal address As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer)
            cimbol(address, userName, password)
            MyBase.UploadFile(sourceFileName, address, userName, password, showUI, connectionTimeout)
        End Sub

        Public Shadows Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean)
            cimbol(address, userName, password)
            MyBase.DownloadFile(address, destinationFileName, userName, password, showUI, connectionTimeout, overwrite)
        End Sub

        ''' <summary>With no user name given, the user and password written in the address.</summary>
        Private Sub cimbol(ByVal address As String, ByRef userName As String, ByRef password As String)
            Dim adat() As String = New Uri(address).UserInfo.Split(New Char() {":"c}, 2)
            If userName = "" And adat(0) <> "" Then
                userName = Uri.UnescapeDataString(adat(0))
                password = If(adat.Length > 1, Uri.UnescapeDataString(adat(1)), "")
            End If
        End Sub
    End Class
End Namespace
