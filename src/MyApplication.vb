Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ZenroRio.FrmMain
        End Sub

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            PrepareDataFolder()
        End Sub

        ''' <summary>
        ''' Puts the empty airline list shipped beside the program and the reports folder into the
        ''' data folder where they are not there yet.
        ''' </summary>
        Friend Shared Sub PrepareDataFolder()
            IO.Directory.CreateDirectory(UiFunctions.path & "reports")
            IO.Directory.CreateDirectory(UiFunctions.path & "AirlineData")
            If Not IO.File.Exists(UiFunctions.path & "AirlineData\AirlineData.xml") Then
                IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AirlineData", "AirlineData.xml"),
                             UiFunctions.path & "AirlineData\AirlineData.xml")
            End If
        End Sub
    End Class
End Namespace
