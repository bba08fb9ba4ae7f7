Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The machine id that frmFlexActivate stores with a licence key (CurrentSysID) and compares on a
''' later validation, so a single-user key stays on the computer it was first activated on.
''' </summary>
Public Class FingerPrint
    Private Shared MachineId As String = ""

    ''' <summary>
    ''' The same text on every call and every start of the program on this computer. It is built
    ''' from the processor id and board serial read through WMI; where WMI is not available (Mono)
    ''' it falls back to the network adapters' hardware addresses and the machine name.
    ''' </summary>
    Public Shared Function Value() As String
        If MachineId <> "" Then Return MachineId
        Dim Source As String = WmiValue("Win32_Processor", "ProcessorId") & WmiValue("Win32_BaseBoard", "SerialNumber")
        If Source = "" Then Source = MacAddresses() & Environment.MachineName
        Dim Hash As Byte() = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(Source))
        Dim HexText As String = BitConverter.ToString(Hash).Replace("-", "")
        ' Five groups of four, e.g. 3F2A-91C0-...
        Dim Groups As New List(Of String)
        For i As Integer = 0 To 16 Step 4
            Groups.Add(HexText.Substring(i, 4))
        Next
        MachineId = String.Join("-", Groups)
        Return MachineId
    End Function

    Private Shared Function WmiValue(ByVal WmiClass As String, ByVal PropertyName As String) As String
        Dim Result As String = ""
        Try
            Using Searcher As New ManagementObjectSearcher("select " & PropertyName & " from " & WmiClass)
                For Each Item As ManagementObject In Searcher.Get()
                    If Item(PropertyName) IsNot Nothing Then Result = Result & Item(PropertyName).ToString.Trim
                Next
            End Using
        Catch ex As Exception
            Result = ""
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Hardware addresses of the adapters other than loopback, sorted so the order the system lists
    ''' them in does not change the result.
    ''' </summary>
    Private Shared Function MacAddresses() As String
        Dim Addresses As New List(Of String)
        Try
            For Each Adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If Adapter.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
                Dim Mac As String = Adapter.GetPhysicalAddress().ToString()
                If Mac <> "" AndAlso Mac.Trim("0"c) <> "" Then Addresses.Add(Mac)
            Next
        Catch ex As Exception
        End Try
        Addresses.Sort(StringComparer.Ordinal)
        Return String.Join("", Addresses)
    End Function
End Class
