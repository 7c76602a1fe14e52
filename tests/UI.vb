Imports System.Threading
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test's work on one STA thread that holds the program's forms, as its UI thread does,
''' with the main window shown and DataLoad.dat loaded again. Message boxes, file dialogs and a modal
''' AFRW are closed as they show, and the message texts kept in Shown.
''' </summary>
Module UI
    Public Shown As New List(Of String)
    Private Host As Control

    Sub Run(ByVal Work As Action)
        If Host Is Nothing Then
            Dim T As New Thread(AddressOf Host_Loop)
            T.SetApartmentState(ApartmentState.STA)
            T.IsBackground = True
            T.Start()
            Ready.WaitOne()
        End If
        Dim Err As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            Environment.CurrentDirectory = Application.StartupPath
                            If Not Forms.A.Visible Then Forms.A.Show()
                            File_Open(Path.Combine(Application.StartupPath, "DataLoad.dat"))
                            ReadToLoad()
                            Shown.Clear()
                            Work()
                        Catch ex As Exception
                            Err = ex
                        End Try
                    End Sub)
        If Err IsNot Nothing Then Throw New Exception(Err.ToString())
    End Sub

    Private Ready As New ManualResetEvent(False)
    Private Sub Host_Loop()
        Host = New Control()
        Dim H = Host.Handle
        Dim Closer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, AddressOf CloseBoxes
        Closer.Start()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Host.Invoke(New Action(AddressOf Application.ExitThread))
        Ready.Set()
        Application.Run()
    End Sub

    ''' <summary>
    ''' The program's default forms, as its own code reaches them on this thread.
    ''' </summary>
    ReadOnly Property Forms As Analog1.My.MyProject.MyForms
        Get
            Return Analog1.My.MyProject.Forms
        End Get
    End Property

    Private Sub CloseBoxes(sender As Object, e As EventArgs)
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf F Is AFmsg AndAlso F.Visible Then
                Shown.Add(CType(F, AFmsg).Label1.Text)
                F.Close()
            ElseIf TypeOf F Is Acom AndAlso F.Visible Then
                Shown.Add("Acom")
                F.Close()
            ElseIf F.GetType().Name = "MessageBoxForm" Then
                Shown.Add("MessageBox")
                F.Close()
            ElseIf F.GetType().Name = "DialogForm" OrElse TypeOf F Is AFRW AndAlso F.Modal Then
                F.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Links the file COM3 beside the program to a pseudo-terminal, and starts the radio stand-in
    ''' on its other end with a copy of DataLoad.dat changed by Lines (line number, new line),
    ''' unless Lines is Nothing. Returns the image file; Stop_Radio ends both, the stand-in first,
    ''' which otherwise fails, and may exit before it is killed, once socat closes its end.
    ''' </summary>
    Private Procs As New List(Of Process)
    Function Start_Radio(ByVal Lines As Dictionary(Of Integer, String)) As String
        Dim Dir As String = Application.StartupPath
        Dim Image As String = Path.Combine(Dir, "RadioImage.dat")
        Stop_Radio()
        Procs.Add(Process.Start("socat", "pty,raw,echo=0,link=" & Dir & "/COM3 pty,raw,echo=0,link=" & Dir & "/radio.pty"))
        Do Until File.Exists(Dir & "/COM3") And File.Exists(Dir & "/radio.pty")
            Thread.Sleep(50)
        Loop
        If Lines Is Nothing Then Return Image
        Dim Text() As String = File.ReadAllLines(Path.Combine(Dir, "DataLoad.dat"))
        For Each L In Lines
            Text(L.Key) = L.Value
        Next
        File.WriteAllLines(Image, Text)
        Dim P As New ProcessStartInfo("mono", "RadioStandIn.exe radio.pty RadioImage.dat") With {.WorkingDirectory = Dir, .UseShellExecute = False, .RedirectStandardOutput = True}
        Procs.Add(Process.Start(P))
        Procs.Last.StandardOutput.ReadLine()
        Return Image
    End Function

    Sub Stop_Radio()
        Procs.Reverse()
        For Each P In Procs
            P.Kill()
            P.WaitForExit()
        Next
        Procs.Clear()
        File.Delete(Application.StartupPath & "/COM3")
        File.Delete(Application.StartupPath & "/radio.pty")
    End Sub
End Module
