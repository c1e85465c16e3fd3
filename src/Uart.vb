' COMopen closes the shared port if it is already open and then reopens it; it returns False if
' Open throws. COMclose returns False only when Close throws.
Imports System.IO.Ports
Module Uart

    Public Function COMopen(disp As Boolean) As Boolean
        Dim myp As SerialPort = A.SerialPort1
        Try
            If myp.IsOpen = True Then
                myp.Close()
            End If

            myp.Open()

            Return True
        Catch ex As Exception

        End Try
        myp = Nothing
        Return False

    End Function

    Public Function COMclose() As Boolean
        Dim myp As SerialPort = A.SerialPort1
        Try
            If myp.IsOpen = True Then
                myp.Close()
            End If
        Catch ex As Exception
            Return False
        End Try
        myp = Nothing
        Return True

    End Function


End Module
