Imports System.Configuration
Imports System.Reflection
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the test database of tests.dll.config, opened as the host program opens
''' it; the PDS agent replacement answering from history.json; window messages; dialogs answered
''' from a timer.
''' </summary>
Public Module Harness

    Private ReadOnly folder As String = IO.Path.GetDirectoryName(New Uri(GetType(Harness).Assembly.CodeBase).LocalPath)
    Private agentServer As PdsAgent.AgentServer

    ''' <summary>Opens the test database once, and empties the tables named.</summary>
    Public Sub UseDatabase(ParamArray tables As String())
        If myCon Is Nothing Then
            Dim config = ConfigurationManager.OpenExeConfiguration(IO.Path.Combine(folder, "tests.dll"))
            myCon = New MySqlConnection(config.ConnectionStrings.ConnectionStrings("pds").ConnectionString)
            myCon.Open()
            WSREC.DBDir = myCon.Database
        End If
        For Each table In tables
            Sql("DELETE FROM " & table)
        Next
    End Sub

    ''' <summary>Runs the statement with its values as @p0, @p1, ... and returns the rows it gives.</summary>
    Public Function Sql(statement As String, ParamArray values As Object()) As DataTable
        myCon.ChangeDatabase(WSREC.DBDir)
        Using command As New MySqlCommand(statement, myCon)
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable
            Using reader = command.ExecuteReader()
                table.Load(reader)
            End Using
            Return table
        End Using
    End Function

    ''' <summary>
    ''' Makes the agent replacement on this machine (at ip) 사업장 1's PDS service, with doctor D1
    ''' active (licence L1) and D2 stopped, and returns it with no requests yet.
    ''' </summary>
    Public Function UseAgent(Optional ip As String = "127.0.0.1") As PdsAgent.AgentServer
        UseDatabase("pdsservice", "doctor")
        Sql("INSERT INTO pdsservice VALUES (1, @p0, @p1)", "KEY1", ip)
        Sql("INSERT INTO doctor VALUES (@p0, @p1, @p2, ''), (@p3, @p4, @p2, @p5)", "D1", "L1", "의사", "D2", "L2", "20200101")
        If agentServer Is Nothing Then
            agentServer = New PdsAgent.AgentServer(26104, IO.Path.Combine(folder, "history.json"))
            agentServer.Start()
        End If
        SyncLock agentServer.Requests
            agentServer.Requests.Clear()
        End SyncLock
        Return agentServer
    End Function

    ''' <summary>Runs the window messages, as the host program's loop does, until done gives True (10 s at most).</summary>
    Public Sub WaitFor(done As Func(Of Boolean))
        Dim timeout = Date.Now.AddSeconds(10)
        While Not done() AndAlso Date.Now < timeout
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(done())
    End Sub

    Public Function Result(Of T)(task As Task(Of T)) As T
        WaitFor(Function() task.IsCompleted)
        Return task.Result
    End Function

    ''' <summary>
    ''' Runs action while a timer hands the newest open window to each reply in turn, until that
    ''' reply takes it (returns True); then checks that every reply had its window.
    ''' </summary>
    Public Sub Answering(action As Action, ParamArray replies As Func(Of Form, Boolean)())
        Dim taken = 0
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim newest = Application.OpenForms.Cast(Of Form)().LastOrDefault()
                                       If taken < replies.Length AndAlso newest IsNot Nothing AndAlso replies(taken)(newest) Then taken += 1
                                   End Sub
            timer.Start()
            action()
            WaitFor(Function() taken = replies.Length)
        End Using
    End Sub

    ''' <summary>A reply that closes a message box showing text.</summary>
    Public Function Closes(text As String) As Func(Of Form, Boolean)
        Return Function(form)
                   ' Mono's message box keeps its text in the field msgbox_text.
                   Dim field = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                   If field Is Nothing OrElse CStr(field.GetValue(form)) <> text Then Return False
                   form.Close()
                   Return True
               End Function
    End Function

End Module
