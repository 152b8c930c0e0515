<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Listens on 127.0.0.1 for what a form sends, sends to a form, and pumps the forms' messages
''' while it waits. Its first use points every send of the program at this machine.
''' </summary>
Friend Class Wire
    Implements IDisposable
    ReadOnly Clients As New Dictionary(Of Integer, UdpClient)
    ReadOnly Got As New Dictionary(Of Integer, List(Of String))

    Shared Sub New()
        Environment.SetEnvironmentVariable("UNITIMER_ADDRESS", "127.0.0.1")
    End Sub
    Sub New(ParamArray ports() As Integer)
        For Each port In ports
            Clients(port) = New UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, port))
            Got(port) = New List(Of String)
        Next
    End Sub
    ''' <summary>Waits until the port has received Last, then hands over all it received.</summary>
    Function Take(port As Integer, last As String) As String()
        Pump(Function()
                 Do While Clients(port).Client.Poll(0, SelectMode.SelectRead)
                     Got(port).Add(Text.Encoding.UTF8.GetString(Clients(port).Receive(Nothing)))
                 Loop
                 Return Got(port).Contains(last)
             End Function)
        Dim taken = Got(port).ToArray()
        Got(port).Clear()
        Return taken
    End Function
    Shared Sub Send(port As Integer, msg As String)
        Using udp As New UdpClient()
            Dim bytes = Text.Encoding.UTF8.GetBytes(msg)
            udp.Send(bytes, bytes.Length, "127.0.0.1", port)
        End Using
    End Sub
    ''' <summary>Runs the forms until Done holds or the seconds pass; returns Done.</summary>
    Shared Function Pump(done As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim until = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return done()
    End Function
    ''' <summary>Lets what the form still sends land here, not in the next test's listener.</summary>
    Sub Dispose() Implements IDisposable.Dispose
        Pump(Function() False, 0.2)
        For Each udp In Clients.Values
            udp.Close()
        Next
    End Sub
End Class
