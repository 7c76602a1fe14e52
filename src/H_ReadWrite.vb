' Reads from or writes to the radio over A.SerialPort1. It first tries the current port name, then
' each enabled radio button in Acom.GroupBox1, until Connect1 succeeds. SendStart1 then checks the
' password. Only when PassWordFlag is set does the read run (ReadFQData, copy into ReadData,
' ReadToLoad) or the write run (WriteData). Results are shown through FormMsgBox.
Option Strict Off
Option Explicit On

Module H_读写频
    ''' <summary>
    ''' RorW True reads from the radio and False writes to it.
    ''' </summary>
    Public Sub Read_Comport(ByVal RorW As Boolean)

        Dim portOpened As Boolean
        portOpened = False

        If A.SerialPort1.PortName <> Nothing Then

            If COMopen(True) = False Then
                Acom.ShowDialog()
                Exit Sub
            End If
            TnowRW = My.Computer.Clock.TickCount
            If Connect1() Then GoTo Portopen

        End If

        Get_PortName()
        ' Each enabled button's text becomes the port name, and the part after its third character
        ' is kept in SaveCompotr, so "COM12" stores "12".
        For Each RadTX2 As RadioButton In Acom.GroupBox1.Controls
            ' Any port left open by an earlier attempt is closed before PortName changes, since an
            ' open SerialPort rejects a new name.
            If A.SerialPort1.IsOpen Then A.SerialPort1.Close()

            If RadTX2.Enabled Then
                A.COMStatus.Text = RadTX2.Text
                A.SerialPort1.PortName = RadTX2.Text
                If RadTX2.Text.Length > 3 Then
                    SaveCompotr = Mid(RadTX2.Text, 4, RadTX2.Text.Length - 3)
                End If

                UART_Init()

                A.SerialPort1.Open()

                If COMopen(True) = False Then
                    Acom.ShowDialog()
                    Exit Sub
                End If
                TnowRW = My.Computer.Clock.TickCount
                If Connect1() Then GoTo Portopen

            End If
        Next
        If Not Runcode Then GoTo Def0

Portopen:
        portOpened = True

        SendStart1()

        Select Case PassWordFlag
            Case True

            Case False
                ' Runcode separates a password mismatch after a completed exchange from a failed
                ' exchange.
                If Runcode Then
                    '认证失败
                    MsgBox(LangStr(1422))
                Else
                    FormMsgBox(ProgName, 2, LangStr(1417), 300, 160)
                End If

                AFRW.Close()
                A.SerialPort1.Close()
                AFRW.Button1.Enabled = True
                AFRW.Button1.Focus()
                Exit Sub

        End Select


        Try
            Select Case RorW
                '写数据

                Case False
                    ReadData(RDP, 4) = ReadData(RDP, 4) And &HEF
                    If WriteData(RDstartline, RDstopline) Then
                        FormMsgBox(ProgName, 2, LangStr(1420), 300, 160)
                        If MIMACLEAR Then
                            With A
                                .TextBox1.Text = "" : .TextBox2.Text = ""
                            End With
                        End If

                    Else
                        FormMsgBox(ProgName, 2, LangStr(1421), 300, 160)
                    End If
                    AFRW.Close()
                    '读数据
                Case True

                    If ReadFQData(RDstartline, RDstopline) Then
                        Dim i As Integer
                        ' Data is copied only after a successful read, so a failed read leaves
                        ' ReadData untouched. Rows 73 to 120, which ReadFQData does not fetch,
                        ' keep their values.
                        For i = RDstartline To RDstopline
                            If i > 72 And i < 121 Then

                            Else
                                Dim J As Integer
                                For J = 0 To 11
                                    ReadData(i, J) = CopyReadData(i, J)
                                Next
                            End If

                        Next

                        FormMsgBox(ProgName, 2, LangStr(1418), 300, 160)
                        ' ReadToLoad runs after the copy so that the grid shows the newly read
                        ' table.
                        ReadToLoad()
                        AFRW.Close()

                    Else

                        FormMsgBox(ProgName, 2, LangStr(1419), 300, 160)
                        AFRW.Close()

                    End If


            End Select
            AFRW.Button1.Enabled = True
            AFRW.Button1.Focus()
            A.SerialPort1.Close()
            ' MsgKey 1 or 8 closes the progress dialog, and 2 resets its bar.
            Select Case MsgKey

                Case 1, 8
                    AFRW.Close()
                Case 2
                    AFRW.PG.Value = 0

            End Select
        Catch ex As Exception
            FormMsgBox(ProgName, 2, LangStr(1431), 300, 160)
            A.SerialPort1.Close()
            GoTo errEXC
        End Try

errEXC:

Def0:
        ' The failure message appears only when no port reached Portopen.
        If Not portOpened Then
            FormMsgBox(ProgName, 2, LangStr(1417), 300, 160)
            AFRW.Button1.Enabled = True
            AFRW.Button1.Focus()
        End If

    End Sub

End Module
