''' <summary>
''' Runs program startup. It loads language tables for non-empty numeric resource ids, reads
''' commands and settings, prepares form A and its grid, and opens DataLoad.dat beside the program.
''' It then shows A before applying the language and loading data. Last it resolves the serial port,
''' opening the Acom dialog when no usable port is known, and enables debug mode when a marker file
''' exists.
''' </summary>
Module B_FormLoad
    Public Sub FormLoad()
        If My.Resources.LS1 <> "" Then Lang_Load(CInt(My.Resources.LS1))
        If My.Resources.LS2 <> "" Then Lang_Load(CInt(My.Resources.LS2))

        LSid = 0
        CommandLoad()
        SettingINI_set()

        A.ComboBox1.SelectedIndex = 0
        A_Asetup()

        CHnum = CHMax
        DGV_clear(CHMax)

        File_Open(Application.StartupPath + "\DataLoad.dat")
        A.Show()
        LangChanged()
        ReadToLoad()
        FormLoad_ComStatus()
        Debug_init()

    End Sub
    Sub FormLoad_ComStatus()
        With A
            If SaveCompotr <> "" Then .COMStatus.Text = "COM" & SaveCompotr
            If SaveCompotr = "" Then
                Acom.ShowDialog()
            Else
                Get_PortName()
                For Each control As RadioButton In Acom.GroupBox1.Controls
                    If (control.Enabled) Then
                        If (control.Checked) Then
                            If control.Text = "COM" & SaveCompotr Then
                                .COMStatus.Text = control.Text
                                Exit For
                            End If
                        End If
                    Else
                        control.Checked = False
                    End If
                Next
                ' A saved port of 1 gives "COM1", which is handled like no port at all: the status
                ' is blanked and the user must choose again.
                If .COMStatus.Text = "COM1" Or Trim(.COMStatus.Text) = "" Then
                    Acom.COMSet1.Checked = False
                    .COMStatus.Text = "     "
                    Acom.ShowDialog()
                End If
            End If
        End With
    End Sub

    Sub Debug_init()
        Dim FirstFile As String = "C:\debug.txt"  '读取根目录下的文件  
        Dim p As String
        p = Dir(FirstFile)
        ' Dir returns an empty string for a missing file, and VB treats that as equal to Nothing,
        ' so this is true only when the file exists.
        If p <> Nothing Then
            Debug = True
            A.Dopen.Visible = True
        End If

    End Sub
End Module
