''' <summary>
''' Serves the requests of the data interfaces on one port, one at a time, on its own thread. Each
''' request is queued with a copy of its telegram and its reply is handed to the requesting client's
''' ServiceResponse. Of the waiting requests the one with the lowest priority number goes first, in
''' the order they came, so the idle poll (99) waits for all others. While the link is restricted to
''' the monitor, the requests of the other clients wait until it is released.
''' </summary>
Public Class clsSerializer
    Implements iCallbackCommunication

    Private Class clsRequest
        Public Client As iCallbackService
        Public TX() As Byte
        Public Prio As Integer
        Public ID As Integer
    End Class

    Public mySender As String
    Public CommInterface As iCommunication

    Private Clients As New List(Of clsDataInterfaceChipCom)
    Private RestrictedTo As clsDataInterfaceChipCom
    Private Requests As New List(Of clsRequest)
    Private Worker As Threading.Thread
    Private ReplyArrived As New Threading.AutoResetEvent(False)
    Private Reply() As Byte
    Private ReplyResult As e_ErrorType

    Public Sub AddClient(client As clsDataInterfaceChipCom)
        SyncLock Requests
            Clients.Add(client)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Serves only monitor's requests until it is called with Nothing.
    ''' </summary>
    Public Sub RestrictCommunicationToMonitor(monitor As clsDataInterfaceChipCom)
        SyncLock Requests
            RestrictedTo = monitor
            If Not IsNothing(monitor) AndAlso Not Clients.Contains(monitor) Then Clients.Add(monitor)
            Threading.Monitor.PulseAll(Requests)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Queues the request and returns Response; a client that was never added is refused.
    ''' </summary>
    Public Function ServiceRequest(client As iCallbackService, TX() As Byte, Prio As Integer, ID As Integer) As e_ErrorType
        SyncLock Requests
            If Not Clients.Contains(client) Then Return e_ErrorType.Communication_not_release
            Requests.Add(New clsRequest With {.Client = client, .TX = CType(TX.Clone, Byte()), .Prio = Prio, .ID = ID})
            If IsNothing(Worker) Then
                Worker = New Threading.Thread(AddressOf Serve)
                Worker.IsBackground = True
                Worker.Start()
            End If
            Threading.Monitor.PulseAll(Requests)
        End SyncLock
        Return e_ErrorType.Response
    End Function

    Private Function NextRequest() As clsRequest
        SyncLock Requests
            Do
                Dim found As clsRequest = Nothing
                For Each r As clsRequest In Requests
                    If (IsNothing(RestrictedTo) OrElse r.Client Is RestrictedTo) AndAlso (IsNothing(found) OrElse r.Prio < found.Prio) Then found = r
                Next
                If Not IsNothing(found) Then
                    Requests.Remove(found)
                    Return found
                End If
                Threading.Monitor.Wait(Requests)
            Loop
        End SyncLock
    End Function

    Private Sub Serve()
        Do
            Dim r As clsRequest = NextRequest()
            Dim result As e_ErrorType = e_ErrorType.InternalError
            Reply = Nothing
            If Not IsNothing(CommInterface) Then
                CommInterface.TX(Me, r.TX)
                If ReplyArrived.WaitOne(5000) Then result = ReplyResult Else result = e_ErrorType.TimeOut
            End If
            Try
                r.Client.ServiceResponse(r.ID, r.TX, Reply, result)
            Catch ex As Exception
                GlobalCatch(ex)
            End Try
        Loop
    End Sub

    Public Sub RX(Daten() As Byte, Result As e_ErrorType) Implements iCallbackCommunication.RX
        Reply = Daten
        ReplyResult = Result
        ReplyArrived.Set()
    End Sub

End Class
