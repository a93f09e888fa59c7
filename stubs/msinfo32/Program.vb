' Stand-in for Windows' System Information (msinfo32.exe), which Mono reports as missing: a console
' program that prints this machine's system information. AboutDialog's System Info button starts it
' from the working folder.
Module Program

    Sub Main()
        Console.WriteLine("System Information")
        Console.WriteLine("OS Name: " & Environment.OSVersion.VersionString)
        Console.WriteLine("System Name: " & Environment.MachineName)
        Console.WriteLine("User Name: " & Environment.UserName)
        Console.WriteLine("Processors: " & Environment.ProcessorCount)
        Console.WriteLine("64-bit Operating System: " & Environment.Is64BitOperatingSystem)
        Console.WriteLine("Runtime Version: " & Environment.Version.ToString)
    End Sub

End Module
