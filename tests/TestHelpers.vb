Imports System.Reflection

''' <summary>What the tests share: the program's forms, a fresh data folder, and the user's answers.</summary>
Module TestHelpers
    ''' <summary>The web API stand-in, started in-process; the tests' config points the METAR service at it too.</summary>
    Public Const ServerAddress = "http://127.0.0.1:18090"
    Private startedServer As Global.VaServer.VaServer

    Function Server() As Global.VaServer.VaServer
        If startedServer Is Nothing Then
            startedServer = New Global.VaServer.VaServer(18090, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.json"))
            startedServer.Start()
        End If
        Return startedServer
    End Function

    ''' <summary>Adds an airline at the stand-in with the pilot's key, then chooses it under Select VA.</summary>
    Sub SelectVa(apiKey As String)
        Server()
        FreshDataFolder()
        Forms.FrmMain.Close()
        UiFunctions.AddVA("Zenro Air", ServerAddress, apiKey)
        Forms.FrmMain.Show()
        Forms.FrmMain.SelectVAToolStripMenuItem.DropDownItems(0).PerformClick()
    End Sub

    Function Forms() As Global.ZenroRio.My.MyProject.MyForms
        Return Global.ZenroRio.My.MyProject.Forms
    End Function

    ''' <summary>The data folder as the program's start lays it out, with no airlines.</summary>
    Sub FreshDataFolder()
        If Directory.Exists(UiFunctions.path) Then Directory.Delete(UiFunctions.path, True)
        Global.ZenroRio.My.MyApplication.PrepareDataFolder()
    End Sub

    ''' <summary>Runs the action, pressing OK on each message box it shows; returns their texts.</summary>
    Function AnswerMessageBoxes(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.Close()
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Raises an event of a control or timer as a click, a double click or a tick would.</summary>
    Sub Raise(target As Object, onEvent As String, args As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>Sets the FSUIPC stand-in's simulator: offset=value lines, read again at each Process.</summary>
    Sub Simulate(ParamArray offsets As String())
        Dim simFile = IO.Path.Combine(IO.Path.GetTempPath(), "zenrorio-tests-sim.txt")
        File.WriteAllLines(simFile, offsets)
        Environment.SetEnvironmentVariable("FSUIPC_SIM_FILE", simFile)
    End Sub
End Module
