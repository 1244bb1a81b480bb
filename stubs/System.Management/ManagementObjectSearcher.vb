' Stand-in for WMI (System.Management), a Windows host service that Mono does not implement: only the
' members that modBrilanex.COMS calls. Every query answers with this machine's serial ports, each as an
' entity whose Caption holds the port's own name in parentheses and whose DeviceID is that name.
Namespace Global.System.Management

    Public Class ManagementObjectSearcher
        ' Every query is answered alike, so the query text is not kept.
        Public Sub New(queryString As String)
        End Sub

        Public Function [Get]() As ManagementObject()
            Return Global.System.Array.ConvertAll(Global.System.IO.Ports.SerialPort.GetPortNames(),
                                                  Function(portName) New ManagementObject(portName))
        End Function
    End Class

    Public Class ManagementObject
        Private ReadOnly portName As String

        Public Sub New(portName As String)
            Me.portName = portName
        End Sub

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                If propertyName = "Caption" Then Return "Serial port (" & portName & ")"
                If propertyName = "DeviceID" Then Return portName
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
