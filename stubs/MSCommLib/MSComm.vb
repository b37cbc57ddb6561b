' Stand-in for the MSComm serial ActiveX control, which needs COM and is not to be had here.
' It keeps only the members PICMax calls. Port n is the file "COM<n>" in the working directory,
' a pseudo-terminal that the board stand-in (stubs/PICMaxBoard) makes; it is read and written
' as a plain file, one byte per character.
Imports System.IO
Imports System.Threading

Namespace MSCommLib

    Public Enum CommEventConstants As Short
        comEventOverrun = 1006
        comEventRxOver = 1008
    End Enum

    Public Enum OnCommConstants As Short
        comEvReceive = 2
    End Enum

    Public Class MSComm
        Public Event OnComm()

        Public Property CommPort As Short
        Public Property Settings As String
        Public Property RThreshold As Short
        Public Property InputLen As Short
        Public Property CommEvent As Short

        Private ReadOnly buffer As New List(Of Byte)
        Private ReadOnly lockObj As New Object
        Private context As SynchronizationContext
        Private reader, writer As FileStream
        Private openPort As Short = -1
        Private isOpen As Boolean

        ' A reader once started stays with its port, so that no second thread ever reads the same
        ' terminal; while the port is closed its bytes are dropped.
        Public Property PortOpen As Boolean
            Get
                Return isOpen
            End Get
            Set(value As Boolean)
                If value = isOpen Then Return
                If value Then
                    context = If(SynchronizationContext.Current, New SynchronizationContext())
                    If openPort <> CommPort Then
                        Dim name As String = Path.Combine(Directory.GetCurrentDirectory(), "COM" & CommPort)
                        writer = New FileStream(name, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
                        reader = New FileStream(name, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
                        openPort = CommPort
                        Dim t As New Thread(AddressOf ReadLoop)
                        t.IsBackground = True
                        t.Start(reader)
                    End If
                End If
                SyncLock lockObj
                    buffer.Clear()
                    isOpen = value
                End SyncLock
            End Set
        End Property

        ' Returns every buffered byte, Chr of each, and empties the buffer.
        Public ReadOnly Property Input As String
            Get
                SyncLock lockObj
                    Dim s As New System.Text.StringBuilder
                    For Each b As Byte In buffer
                        s.Append(Chr(b))
                    Next
                    buffer.Clear()
                    Return s.ToString()
                End SyncLock
            End Get
        End Property

        ' Sends each character as one byte, Asc of it, at once.
        Public WriteOnly Property Output As String
            Set(value As String)
                If Not isOpen Then Throw New InvalidOperationException("Port is not open")
                Dim data(value.Length - 1) As Byte
                For i As Integer = 0 To value.Length - 1
                    data(i) = CByte(Asc(value(i)))
                Next
                writer.Write(data, 0, data.Length)
                writer.Flush()
            End Set
        End Property

        Private Sub ReadLoop(state As Object)
            Dim stream As FileStream = CType(state, FileStream)
            Dim chunk(511) As Byte
            Do
                Dim n As Integer
                Try
                    n = stream.Read(chunk, 0, chunk.Length)
                Catch ex As IOException
                    Thread.Sleep(50)
                    Continue Do
                End Try
                If n <= 0 Then
                    Thread.Sleep(10)
                    Continue Do
                End If
                SyncLock lockObj
                    If isOpen Then
                        For i As Integer = 0 To n - 1
                            buffer.Add(chunk(i))
                        Next
                    End If
                End SyncLock
                context.Post(AddressOf CheckReceive, Nothing)
            Loop
        End Sub

        ' Runs on the thread that opened the port, from its message loop (DoEvents included).
        Private Sub CheckReceive(state As Object)
            Dim enough As Boolean
            SyncLock lockObj
                enough = isOpen AndAlso RThreshold > 0 AndAlso buffer.Count >= RThreshold
            End SyncLock
            If enough Then
                CommEvent = OnCommConstants.comEvReceive
                RaiseEvent OnComm()
            End If
        End Sub
    End Class
End Namespace
