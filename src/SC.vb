' Holds state shared by the serial routines: the poll counter, timing values, the last bytes sent
' and received as hex text, the receive buffer and its length, and fixed command byte arrays.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
Module SC
    Public TT1 As Integer

    Public Tnow9, TnowRW As Long
    Public WWss, RRss, Runss As String
    Public RR() As Byte
    Public RRn As Integer

    Public TX1() As Byte = {02, 70, 49, 79, 71, 82, 65, 77}
    Public TX1n As Integer = 1

    Public TX2() As Byte = {2}
    Public TX5() As Byte = {5}
    Public TX6() As Byte = {6}
    Public TX45() As Byte = {&H45}
    Public TX62() As Byte = {&H62}
    Public TX52() As Byte = {&H52, 0, 0, 8}
End Module
