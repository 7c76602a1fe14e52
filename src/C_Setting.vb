' Loads and saves the program's key = value settings file and a one-line path log, keeping the
' parsed values in module-level fields that the rest of the program reads. SettingINI_set parses
' the lines that DAT_Load places in SetLang, matches keys without regard to case, and pushes some
' values straight into controls. Setting_Resave rewrites fixed slots of that same array, so it
' relies on SettingINI_set having filled it first. LOADPATHL and LOADPATHL1 read and write the
' Path entry in LRT.log, and RWTime_Resave writes the buffered DAT1 entries to RWTime.txt.
Imports System.IO
Module C_Setting
    Public FileLong As Integer
    Public PathLong As Integer
    Public AllKey As String
    Public HANDSRT As String
    ''' <summary>
    ''' Raw lines of the settings file; Setting_Resave writes them back, so any line it does not
    ''' overwrite keeps the text it was loaded with.
    ''' </summary>
    Dim SetLang(1000) As String
    Dim PathLines(100) As String
    ''' <summary>
    ''' Entry Z holds the raw fqvalueZ text, and SetRXFQMin and SetRXFQMax at Z hold the bounds that
    ''' SetRXFQ_Get parses from it.
    ''' </summary>
    Public FREQSELECT(100) As String
    Public SetRXFQMax(100) As Double
    Public SetRXFQMin(100) As Double
    Public DatFirstName As String = "M31_Analog_Redio"
    Public DatFirstName1 As String
    Public SaveCompotr As String
    Public PathLoad As String
    Sub SettingINI_set()
        Try
            DAT_Load(SettingPath, SetLang, FileLong, True, False)
        Catch ex As Exception
        End Try

        For I = 0 To FileLong
            Dim ST As String = SetLang(I)
            Dim L As Integer
            ' Each line splits at its first "=": "Language = Chinese" gives key "language" and
            ' value "Chinese"; lines without "=" are skipped.
            L = InStr(ST, "=")
            If L > 0 Then
                Dim ST1 As String = Trim(Mid(ST, L + 1, ST.Length - L))
                Dim st2 As String = Trim(Mid(ST, 1, L - 1)).ToLower
                Select Case st2
                    Case "path"
                        PathLoad = Trim(ST1)
                    Case "language"
                        ' LSid becomes the list index: 1 for Chinese, 0 for any other value.
                        If ST1.ToLower = "chinese" Then
                            LangFlag = True
                            LSid = 1
                        Else
                            LangFlag = False
                            LSid = 0
                        End If
                        Forminit = True
                        AFLang.ListBox1.SelectedIndex = LSid
                        Forminit = False
                    Case "comport"
                        Try
                            ST1 = Trim(ST1)
                            If ST1 <> "" Then
                                ' Val reads the leading number, so "3" selects COM3, while "0" or
                                ' text with no leading digit stores 0 and leaves the port name as
                                ' it was.
                                SaveCompotr = Val(ST1)
                                If SaveCompotr > 0 Then
                                    A.COMStatus.Text = "COM" & ST1.ToUpper
                                    A.SerialPort1.PortName = "COM" & ST1.ToUpper
                                Else
                                    SaveCompotr = 0
                                    A.COMStatus.Text = "   "
                                End If
                            Else
                                SaveCompotr = 0
                            End If

                        Catch ex As Exception

                        End Try
                    Case "radioname" '机器型号设置
                        Dim B1 As Integer = InStr(ST1, "[")
                        Dim EE As Integer = InStr(ST1, "]")
                        If B1 > 0 And EE > 0 Then

                            ' "Model [uv5]" gives DatFirstName "UV5" and DatFirstName1 "[UV5]";
                            ' text without both brackets leaves the default name.
                            DatFirstName = Mid(ST1, B1 + 1, EE - B1 - 1).ToUpper
                            DatFirstName1 = "[" + DatFirstName + "]"
                            Forminit = True
                            Forminit = False
                        End If
                    Case "masterkey" '密码
                        AllKey = ST1
                    Case "communication" '状态
                        HANDSRT = ST1
                    Case "channel"
                        Try
                            CHMax = Val(ST1)
                        Catch ex As Exception
                            CHMax = CHMax0
                        End Try
                    Case "saveencrypt"


                    Case "fqvalue0"
                        FREQSELECT(0) = ST1
                        SetRXFQ_Get(ST1, 0)
                    Case "fqvalue1"
                        FREQSELECT(1) = ST1
                        SetRXFQ_Get(ST1, 1)
                    Case "fqvalue2"
                        FREQSELECT(2) = ST1
                        SetRXFQ_Get(ST1, 2)
                    Case "datamin0"
                    Case "datamax0"

                    Case "readwritelatency"
                        RWLatency = ST1
                    Case "readwritesave"
                        RWSave = ST1
                End Select
            End If
        Next
    End Sub
    Public Sub SetRXFQ_Get(ByVal s As String, ByVal Z As Integer)
        ' "[136-174M]" gives K = 1, C = 5 and b = 9, so p1 = "136" and p2 = "174".
        Dim K = InStr(s, "[")
        Dim b = InStr(s, "M")
        Dim C = InStr(s, "-")
        Dim p1, p2 As String
        Try
            p1 = Mid(s, K + 1, C - K - 1)
            p2 = Mid(s, C + 1, b - C - 1)
        Catch ex As Exception
            p1 = "136"
            p2 = "470"
        End Try
        FREQSELECT(Z) = s
        Try
            SetRXFQMin(Z) = p1
            SetRXFQMax(Z) = p2
            With A.ComboBox1
                Dim A1 = .Items.Count
                ' A list shorter than Z + 1 gets one item added, so slot Z exists for the
                ' assignment when entries arrive in order 0, 1, 2.
                If A1 < Z + 1 Then .Items.Add(Z + 1 - A1)
                .Items(Z) = s
            End With
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Setting_Resave()
        Dim FS As New StreamWriter(SettingPath)
        If LangFlag = True Then
            SetLang(0) = "Language = Chinese"
        Else
            SetLang(0) = "Language = English"
        End If
        SetLang(1) = "Comport = " & SaveCompotr
        SetLang(4) = "ReadWriteLatency = " & RWLatency
        SetLang(5) = "ReadWriteSave = " & RWSave
        SetLang(15) = "Path = " & PathLoad
        ' Writes at least 16 lines, so slot 15 with the Path entry is written even when the loaded
        ' file was shorter.
        If FileLong < 16 Then FileLong = 16
        For I = 0 To FileLong - 1
            FS.WriteLine(SetLang(I))
            FS.Flush()
        Next
        FS.Close()
    End Sub
    Public Sub RWTime_Resave()
        Dim Pathtime As String = Application.StartupPath + "\RWTime.txt"
        Dim FS As New StreamWriter(Pathtime)
        For I = 0 To RWCount - 1
            FS.WriteLine(DAT1(I))
            FS.Flush()
        Next
        ' The counter is reset after writing, so the next batch fills DAT1 from index 0 again.
        RWCount = 0
        FS.Close()
    End Sub
    Public Sub LOADPATHL()
        Dim INICFG As String = Application.StartupPath + "\LRT.log"
        Dim F As StreamReader
        Dim LX As Integer
        Try
            F = New StreamReader(INICFG)
            LX = 0
            Do
                PathLines(LX) = F.ReadLine()
                LX += 1
                ' LX also counts the Nothing that ends the file: a two-line file gives PathLong 3,
                ' and a missing file leaves 0.
                If PathLines(LX - 1) Is Nothing Then Exit Do
            Loop
            F.Close()
            PathLong = LX
        Catch
            PathLong = LX
        End Try
        Dim I As Integer
        For I = 0 To PathLong
            ' Spaces are removed only for matching, so "Path = C:\x" matches; the value is what
            ' follows "=", trimmed, with the spaces inside it kept.
            If Mid(Replace(PathLines(I), " ", ""), 1, 4).ToLower = "path" Then
                PathLoad = Trim(Mid(PathLines(I), InStr(PathLines(I), "=") + 1))
                Exit For
            End If
        Next
    End Sub
    Public Sub LOADPATHL1()
        Dim INICFG As String = Application.StartupPath + "\LRT.log"
        Dim F As New StreamWriter(INICFG)
        ' Writes the single line that LOADPATHL reads back.
        F.WriteLine("Path = " & PathLoad)
        F.Flush()
        F.Close()
    End Sub
End Module
