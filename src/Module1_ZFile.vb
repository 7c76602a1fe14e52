' Stores the 12-byte rows of ReadData as lines of hex pairs. File_Open loads a file through
' DAT_Load, checks its bracketed header and parses the remaining lines. FormDataLoad parses
' DataLoad.dat from the startup folder the same way. File_Save writes a header and then the rows
' that SaveDatachang has turned into text.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
Module Module1_ZFile
    Public DAT(2000) As String
    Public DATn As Integer
    Public DATpath As String
    Public StrWrite(1000) As String
    Public StrRead(1000) As String
    Public Function DAT_Load(ByVal FileName As String, ByVal D As String(), ByRef N As Integer, ByVal Disp As Boolean, ByVal Savecode As Boolean) As Boolean
        Try
            If Dir(FileName) = Nothing Then Return False
            Dim Fs As New IO.StreamReader(FileName)
            N = 0
            Do
                Tnow9 = My.Computer.Clock.TickCount
                D(N) = Fs.ReadLine()
                N += 1
            Loop Until D(N - 1) Is Nothing
            Fs.Close()
            ' The loop also stores the Nothing that ends the file, so subtracting one leaves N as
            ' the number of lines actually read.
            N = N - 1
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    Public Function File_Open(ByVal FileName As String) As Boolean
        Dim i, j As Integer
        Dim str1 As String
        Runcode = DAT_Load(FileName, DAT, DATn, False, False)
        If Runcode = False Then
            Runss = LangStr(1220)
            GoTo FF1
        End If
        If UCase(DAT(0)) <> ("[" & DatFirstName & "]").ToUpper Then
            Runss = LangStr(1219)
            GoTo FF1
        End If
        Try
            ' File line i goes to ReadData row i + 4, with spaces removed. A short line yields 0
            ' for each missing pair, because Mid returns an empty string and Val("&H") is 0.
            For i = 1 To DATn - 1
                str1 = Replace(DAT(i), " ", "")
                For j = 0 To 11
                    ReadData(i + 4, j) = Val("&H" & Mid(str1, j * 2 + 1, 2))
                Next
            Next
            Return True
        Catch
            Exit Try
        End Try
FF1:
        FormMsgBox(ProgName, 12, Runss, 300, 160) : Forminit = False
        Return False
    End Function
    Public Sub FormDataLoad()
        Dim i As Integer
        Dim FileName As String
        Dim j As Integer
        FileName = Application.StartupPath & "\DataLoad.dat"
        Dim N As Integer
        Dim LOADSTRss As String

        Try
            Dim Fs As New IO.StreamReader(FileName)
            i = 0
            Do
                StrRead(i) = Fs.ReadLine()
                i = i + 1
            Loop Until StrRead(i - 1) Is Nothing
            Fs.Close()
            N = i - 1
        Catch
            ' If the file is missing, i is 0 and N becomes -1, so the parse loop below does
            ' nothing.
            N = i - 1

        End Try
        For i = 1 To N - 1
            LOADSTRss = Replace(StrRead(i), " ", "")
            For j = 0 To 11
                ReadData(4 + i, j) = Val("&H" & Mid(LOADSTRss, j * 2 + 1, 2))
            Next
        Next i
    End Sub

    Public Sub File_Save(ByVal FileName As String)

        Dim i As Integer
        Dim outFile As IO.StreamWriter
        SaveDatachang(RDstartline, RDstopline)
        outFile = New IO.StreamWriter(FileName)
        outFile.WriteLine(DatFirstName1) : outFile.Flush()
        ' File_Open puts saved line k back at row k + 4, so the rows return to their places only
        ' when RDstartline is 5.
        For i = RDstartline To RDstopline
            outFile.WriteLine(StrWrite(i)) : outFile.Flush()
        Next
        outFile.Close()
    End Sub

    Public Sub SaveDatachang(ByVal L1 As Integer, ByVal L2 As Integer)

        Dim i, j As Integer
        Dim ss As String
        For i = L1 To L2
            ss = ""
            For j = 0 To 11
                ' Each value is passed to HEXss as a Byte, so it must lie between 0 and 255. The
                ' row ends in a trailing space, which the readers remove.
                ss = ss & HEXss(ReadData(i, j)) & " "
            Next
            StrWrite(i) = ss

        Next

    End Sub

End Module
