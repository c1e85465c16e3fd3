' Shared state for serial exchanges: preset command byte arrays, plus fields that SCsend1
' overwrites on each call with the received bytes, poll count, start tick, hex text and byte
' count.
Imports System.IO.Ports
Imports Analog1.Module1_DataPublic
Module SC
    Public TX1() As Byte = {2, &H46, &H31, &H4F, &H47, &H52, &H41, &H4D}
    Public TX1n As Integer = 1
    Public TX2() As Byte = {2}
    Public TX5() As Byte = {5}
    Public TX6() As Byte = {6}
    Public TX45() As Byte = {&H45}
    Public TX62() As Byte = {&H62}
    Public TX52() As Byte = {&H52, &H0, &H0, &H8}
    Public ReadOD() As Byte
    Public TT1 As Integer
    Public Tnow9 As Long
    Public TnowRW As Long
    Public WWss As String
    Public RRss As String
    Public Runss As String
    Public ReadCount As Integer
End Module
