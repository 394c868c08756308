' Stand-in for the FSUIPC client library's Offset(Of T): one value at a simulator offset,
' refreshed by FSUIPCConnection.Process. See FSUIPCConnection.vb.
Imports System.Globalization

Namespace FSUIPC
    Friend Interface IOffset
        ReadOnly Property Address As Integer
        Sub SetFrom(text As String)
    End Interface

    Public Class Offset(Of T)
        Implements IOffset

        Private ReadOnly offsetAddress As Integer
        Public Property Value As T

        Public Sub New(address As Integer)
            offsetAddress = address
            SyncLock FSUIPCConnection.Offsets
                FSUIPCConnection.Offsets.Add(Me)
            End SyncLock
        End Sub

        ''' <summary>A text offset; the length is the size of the simulator's field.</summary>
        Public Sub New(address As Integer, length As Integer)
            Me.New(address)
        End Sub

        Private ReadOnly Property Address As Integer Implements IOffset.Address
            Get
                Return offsetAddress
            End Get
        End Property

        ''' <summary>An offset the file does not name reads 0, or empty for text.</summary>
        Private Sub SetFrom(text As String) Implements IOffset.SetFrom
            If GetType(T) Is GetType(String) Then
                Value = CType(CObj(If(text, "")), T)
            ElseIf String.IsNullOrEmpty(text) Then
                Value = Nothing
            Else
                Value = CType(Convert.ChangeType(Decimal.Parse(text, CultureInfo.InvariantCulture), GetType(T), CultureInfo.InvariantCulture), T)
            End If
        End Sub
    End Class
End Namespace
