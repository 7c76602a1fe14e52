' Opens and closes SerialPort1 and reports success as a Boolean instead of raising errors.
Imports System.IO.Ports
Imports Microsoft.Win32
Module Uart

#Region "一、打开串行端口"
    Function COMopen(ByVal disp As Boolean) As Boolean
        Dim serialPort As System.IO.Ports.SerialPort = A.SerialPort1
        Try
            ' An open port is closed first, so COMopen reopens it.
            If serialPort.IsOpen Then
                serialPort.Close()
            End If
            serialPort.Open()
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function

    Function COMclose() As Boolean
        Dim serialPort As System.IO.Ports.SerialPort = A.SerialPort1
        Try
            ' Closing a port that is already closed still returns True.
            If serialPort.IsOpen Then
                serialPort.Close()
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

#End Region


End Module
