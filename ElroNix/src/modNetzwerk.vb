' Looks up the machine's own network addresses. Local ones come from resolving the host or
' computer name through DNS, and the public one is taken as the plain-text body downloaded from a
' web service. Failures are either shown in a message box or, in GetLocalIPs, replaced by a
' one-element placeholder array.
Option Compare Text

Module modNetzwerk
    Function fctIPLesen() As String
        Dim hostname As String
        hostname = System.Net.Dns.GetHostName()

        Dim ipadress As System.Net.IPAddress()
        ipadress = System.Net.Dns.GetHostEntry(hostname).AddressList

        Dim i As System.Net.IPAddress


        For Each i In ipadress
        Next

        Return 0
    End Function

    Sub subAlleAdapter()
        Dim computerProperties As System.Net.NetworkInformation.IPGlobalProperties = System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties()
        Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        If nics Is Nothing OrElse nics.Length < 1 Then
            Return
        End If

        Dim adapter As System.Net.NetworkInformation.NetworkInterface
        For Each adapter In nics
        Next
    End Sub

    Function fctLocalIP() As String
        Try
            ' GetValue(1) takes the second entry of the host's address list, so a host with a
            ' single address throws here and the Catch shows the exception text.
            Return System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList.GetValue(1).ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
            Return 0
        End Try
    End Function

    Public Function fctWANIp() As String
        Dim objWebClient As Net.WebClient

        objWebClient = New Net.WebClient

        Try
            ' The response body is returned exactly as received, so whatever the service sends
            ' becomes the result.
            Return objWebClient.DownloadString("http://whatismyip.com/automation/n09230945.asp")

        Catch ex As Exception
            'Handle error(s).
            MessageBox.Show(ex.ToString())
            Return 0
        End Try
    End Function


    Public Function GetLocalIPs(Optional ByVal GenerateIP As Boolean = False) As String()
        Try
            ' Resolves the computer name; the list can hold IPv4 and IPv6 entries, each turned
            ' into its string form in the order DNS returns them.
            Dim localIPs As Array = System.Net.Dns.GetHostEntry(System.Windows.Forms.SystemInformation.ComputerName.ToString()).AddressList

            If localIPs.Length > 0 Then
                Dim rtn(localIPs.Length - 1) As String
                For i As Integer = 0 To localIPs.Length - 1
                    Dim ip As System.Net.IPAddress = localIPs.GetValue(i)
                    rtn(i) = ip.ToString()
                Next i
                Return rtn
            End If
        Catch
        End Try
        ' Reached when the lookup fails, since the empty Catch drops the error, or when it yields
        ' no addresses. The caller then gets a one-element array whose entry depends on
        ' GenerateIP.
        Dim temp As String() = New String(0) {}
        If GenerateIP Then
            temp(0) = "192.168.1.1"
        Else
            temp(0) = "0.0.0.0"
        End If
        Return temp
    End Function
End Module
