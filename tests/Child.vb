''' <summary>
''' Runs a test body in a process of its own, so that the program's Command() is the command line
''' the test chooses (the test host's own arguments would otherwise be taken as a project path)
''' and an End statement ends only that process. The body is a Shared Sub of this assembly named
''' "Class.Method"; it runs on the UI thread of Ui.
''' </summary>
Public Module Child
    Private Const Marker As String = "CHILD-OK"

    ''' <summary>Runs the body in a child process and fails the test when the body failed.</summary>
    Public Function Run(ByVal body As String, Optional ByVal commandLine As String = "") As String
        Dim output As String = Start(body, commandLine)
        Assert.True(output.Contains(Marker), output)
        Return output
    End Function

    ''' <summary>Runs the body in a child process and gives all it printed.</summary>
    Public Function Start(ByVal body As String, Optional ByVal commandLine As String = "") As String
        Dim exe As String = New Uri(GetType(Child).Assembly.CodeBase).LocalPath
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ " & commandLine)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("FENDEBEX_CHILD") = body
        Using p As Process = Process.Start(psi)
            Dim err = p.StandardError.ReadToEndAsync()
            Dim out = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(180000) Then p.Kill()
            Return out.Result & err.Result
        End Using
    End Function

    Public Sub Main()
        Dim body As String = Environment.GetEnvironmentVariable("FENDEBEX_CHILD")
        Dim dot As Integer = body.LastIndexOf("."c)
        Dim method = GetType(Child).Assembly.GetType("FendeBex.Tests." & body.Substring(0, dot)).GetMethod(body.Substring(dot + 1))
        Try
            Ui.Run(Sub() method.Invoke(Nothing, Nothing))
            Console.WriteLine(Marker)
        Catch ex As Reflection.TargetInvocationException
            Console.WriteLine("CHILD-FAIL " & ex.InnerException.ToString())
        Catch ex As Exception
            Console.WriteLine("CHILD-FAIL " & ex.ToString())
        End Try
        Console.Out.Flush()
        Environment.Exit(0)
    End Sub
End Module
