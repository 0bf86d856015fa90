Imports System.Net.NetworkInformation

''' <summary>
''' Reads this machine's serial from its hardware: the physical address of the first network
''' adapter that has one.
''' </summary>
Public Class hardwareid
    Public Function getSerial() As String
        For Each adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            Dim address As String = adapter.GetPhysicalAddress().ToString()
            If address.Length > 0 Then
                Return address
            End If
        Next
        Return ""
    End Function
End Class
