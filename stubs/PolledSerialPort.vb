' Stand-in for one member of System.IO.Ports.SerialPort: Mono declares DataReceived and never
' raises it. This class raises it (sender Me, e Nothing) from a 10 ms timer whenever the open port
' has bytes waiting; everything else is the real SerialPort.
Public Class PolledSerialPort
    Inherits System.IO.Ports.SerialPort

    Public Shadows Event DataReceived As System.IO.Ports.SerialDataReceivedEventHandler
    Private WithEvents Poll As System.Windows.Forms.Timer

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyBase.New(container)
        Poll = New System.Windows.Forms.Timer(container) With {.Interval = 10, .Enabled = True}
    End Sub

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        If IsOpen AndAlso BytesToRead > 0 Then RaiseEvent DataReceived(Me, Nothing)
    End Sub

End Class
