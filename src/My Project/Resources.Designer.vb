Namespace My.Resources
    ''' <summary>
    ''' The project's resources: LS1 and LS2 hold the numbers of the two languages, and LangN holds
    ''' language N's texts, one "number=text" line each (read by Lang_Load).
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Analog1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property LS1() As String
            Get
                Return ResourceManager.GetString("LS1")
            End Get
        End Property

        Friend ReadOnly Property LS2() As String
            Get
                Return ResourceManager.GetString("LS2")
            End Get
        End Property
    End Module
End Namespace
