Imports System.Net

Public Class Nabaztag

    Enum VoicesEnum
        AU_Colleen
        AU_Jon
        UK_Edwin
        UK_Leonard
        UK_Mistermuggles
        UK_Penelope
        UK_Shirley
        US_Bethany
        US_Billye
        US_Clarence
        US_Darleen
        US_Liberty
        US_Lilian
    End Enum

    Private WithEvents _client As New WebClient
    Private _reader As System.IO.StreamReader

    Dim _urlTemplate As String = "http://api.nabaztag.com/vl/FR/api.jsp?sn=YOUR_SERIAL_NUMBER&token=YOUR_API_TOKEN&nabcasttitle={0}&tts={1}&voice={2}"


    Public Sub SendMessage(ByVal Title As String, ByVal Message As String, ByVal Voice As VoicesEnum)
        ' build request from template; title and message are escaped so "&" or "#" stay in their own values
        Dim destinationURL As String = String.Format(_urlTemplate, Uri.EscapeDataString(Title), Uri.EscapeDataString(Message), Voice.ToString().Replace("_"c, "-"c))
        Dim targetURL As New Uri(destinationURL)
        ' A WebClient runs one request at a time, so a message sent while one is pending gets its own
        If _client.IsBusy Then _client = New WebClient
        _client.DownloadDataAsync(targetURL)
    End Sub

    Private Sub _client_DownloadDataCompleted(ByVal sender As System.Object, ByVal e As System.Net.DownloadDataCompletedEventArgs) Handles _client.DownloadDataCompleted

    End Sub
End Class
