' Stand-in for two members of System.IO.Ports.SerialPort that Mono leaves out:
' - DiscardNull throws NotImplementedException on get and set. The value is passed to the runtime
'   and kept here where the runtime throws.
' - DataReceived is never raised on Linux. While the port is open, a thread raises it here each
'   time bytes wait to be read, as .NET raises it on a thread of its own.
' On .NET Framework on Windows both pass through to SerialPort's own.
Imports System.IO.Ports
Imports System.Threading

Public Class SerialPort_Mono
    Inherits SerialPort

    Private Discard_Null As Boolean

    Public Shadows Event DataReceived As SerialDataReceivedEventHandler

    Public Sub New(container As System.ComponentModel.IContainer)
        MyBase.New(container)
        AddHandler MyBase.DataReceived, Sub(sender, e) RaiseEvent DataReceived(sender, e)
    End Sub

    Public Shadows Property DiscardNull As Boolean
        Get
            Try
                Return MyBase.DiscardNull
            Catch ex As NotImplementedException
                Return Discard_Null
            End Try
        End Get
        Set(value As Boolean)
            Discard_Null = value
            Try
                MyBase.DiscardNull = value
            Catch ex As NotImplementedException
            End Try
        End Set
    End Property

    Public Shadows Sub Open()
        MyBase.Open()
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        Dim watcher As New Thread(AddressOf Watch_Received) With {.IsBackground = True}
        watcher.Start()
    End Sub

    Private Sub Watch_Received()
        Try
            Do While IsOpen
                ' The forms' handlers don't read the event's arguments.
                If BytesToRead > 0 Then RaiseEvent DataReceived(Me, Nothing) Else Thread.Sleep(5)
            Loop
        Catch ex As InvalidOperationException
            ' The port was closed between the check and the read.
        End Try
    End Sub
End Class
