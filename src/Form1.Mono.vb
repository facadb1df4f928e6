' Mono's SerialPort never raises DataReceived. Under Mono only, this timer hands the bytes that
' wait on the open SerialPort1 to SerialPort1_DataReceived, as the event would; on Windows it
' stays off and the event works as it is. A port whose device is gone raises no event either.
Partial Class Form1
    Private WithEvents Read_T1 As New Timer With {.Interval = 50, .Enabled = Type.GetType("Mono.Runtime") IsNot Nothing}

    Private Sub Read_T1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Read_T1.Tick
        Try
            If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then
                SerialPort1_DataReceived(SerialPort1, Nothing)
            End If
        Catch ex As IO.IOException
        End Try
    End Sub
End Class
