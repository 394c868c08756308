' Stand-in for the FSUIPC client library (served by no registry here); the flight simulator is
' not rebuilt. Its "simulator" is a plain text file of offset=value lines (hex offset, then a
' decimal number or text) named by the environment variable FSUIPC_SIM_FILE.
Imports System.IO

Namespace FSUIPC
    Public Class FSUIPCConnection
        Friend Shared ReadOnly Offsets As New List(Of IOffset)
        Private Shared simFile As String

        ''' <summary>Connects to the simulator; throws FSUIPCException where none runs.</summary>
        Public Shared Sub Open()
            Dim name = Environment.GetEnvironmentVariable("FSUIPC_SIM_FILE")
            If String.IsNullOrEmpty(name) OrElse Not File.Exists(name) Then
                Throw New FSUIPCException("FSUIPC: no flight simulator is running.")
            End If
            simFile = name
        End Sub

        Public Shared Sub Close()
            simFile = Nothing
        End Sub

        ''' <summary>Reads the simulator again and sets the Value of every offset made so far.</summary>
        Public Shared Sub Process()
            If simFile Is Nothing OrElse Not File.Exists(simFile) Then
                Throw New FSUIPCException("FSUIPC: the connection is not open.")
            End If
            Dim values As New Dictionary(Of Integer, String)
            For Each line In File.ReadAllLines(simFile)
                Dim cut = line.IndexOf("="c)
                If cut > 0 Then values(Convert.ToInt32(line.Substring(0, cut).Trim(), 16)) = line.Substring(cut + 1).Trim()
            Next
            SyncLock Offsets
                For Each o In Offsets
                    Dim text As String = Nothing
                    values.TryGetValue(o.Address, text)
                    o.SetFrom(text)
                Next
            End SyncLock
        End Sub
    End Class

    Public Class FSUIPCException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class
End Namespace
