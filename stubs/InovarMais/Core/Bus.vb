' Stand-in for the shared core library's message bus (InovarMais.Core.Bus): handlers held by weak reference, one per identity and message type.
Namespace Global.InovarMais.Core.Bus

    Public Interface IHandle(Of T)
        Inherits Bus.IHandleIdentity
        Sub React(message As T)
    End Interface

    Public Class Bus
        Public Interface IHandleIdentity
            ReadOnly Property Identity As String
        End Interface

        Public Shared Sub Register(Of T)(handler As IHandle(Of T))
            WeakReferenceBus.Instance().Register(handler)
        End Sub

        Public Shared Sub Publish(Of T)(message As T)
            WeakReferenceBus.Instance().Publish(message)
        End Sub
    End Class

    Public Class WeakReferenceBus
        Private Shared ReadOnly _instance As New WeakReferenceBus
        Private ReadOnly _handlers As New Dictionary(Of Type, List(Of WeakReference))

        Public Shared Function Instance() As WeakReferenceBus
            Return _instance
        End Function

        ''' <summary>Adds the handler for messages of type T; an earlier live handler with the same identity is replaced.</summary>
        Public Sub Register(Of T)(handler As IHandle(Of T))
            SyncLock _handlers
                Dim list As List(Of WeakReference) = Nothing
                If Not _handlers.TryGetValue(GetType(T), list) Then
                    list = New List(Of WeakReference)
                    _handlers(GetType(T)) = list
                End If
                list.RemoveAll(Function(w)
                                   Dim h = TryCast(w.Target, IHandle(Of T))
                                   Return h Is Nothing OrElse h Is handler OrElse (h.Identity IsNot Nothing AndAlso h.Identity = handler.Identity)
                               End Function)
                list.Add(New WeakReference(handler))
            End SyncLock
        End Sub

        ''' <summary>Hands the message to every live handler of its type; handlers that were collected are dropped.</summary>
        Public Sub Publish(Of T)(message As T)
            Dim live As New List(Of IHandle(Of T))
            SyncLock _handlers
                Dim list As List(Of WeakReference) = Nothing
                If Not _handlers.TryGetValue(GetType(T), list) Then Return
                list.RemoveAll(Function(w) w.Target Is Nothing)
                live.AddRange(list.Select(Function(w) TryCast(w.Target, IHandle(Of T))).Where(Function(h) h IsNot Nothing))
            End SyncLock
            For Each h In live
                h.React(message)
            Next
        End Sub
    End Class

    ''' <summary>The messages the programs hand each other over the bus.</summary>
    Public Class BusMessages

        ''' <summary>A notice for the user of the session that sent it, shown once.</summary>
        Public Class ShowNotification
            Private ReadOnly _chamadoPor As New HashSet(Of String)

            Public ReadOnly Property SessionId As String
            Public ReadOnly Property message As String
            Public ReadOnly Property Valor As Integer

            Public Sub New(sessionId As String, message As String, valor As Integer)
                Me.SessionId = sessionId
                Me.message = message
                Me.Valor = valor
            End Sub

            ''' <summary>True for another session's handler, or when this session already took the notice; the first call marks it taken.</summary>
            Public Function AlreadyCalledBy(sessionId As String) As Boolean
                SyncLock _chamadoPor
                    Return sessionId <> Me.SessionId OrElse Not _chamadoPor.Add(sessionId)
                End SyncLock
            End Function
        End Class
    End Class

End Namespace
