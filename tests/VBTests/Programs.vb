''' <summary>Runs a program of the build under Mono, as its users start it, and gives back what it printed.</summary>
Public Module Programs

    Public Function Run(ByVal exe As String, ByVal ParamArray args() As String) As String
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exe) & """ " &
                                         String.Join(" ", Array.ConvertAll(args, Function(a) """" & a & """")))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using p As Process = Process.Start(info)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    Public Function LANwriterValue(ByVal name As String) As Object
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\LANwriter")
            Return If(key Is Nothing, Nothing, key.GetValue(name))
        End Using
    End Function

End Module
