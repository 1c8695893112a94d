' Stand-in for Windows' `net` command as the player starts it: `net use X: "\\server\share"
' /user:"name" password` maps a drive, `net use X:` shows its mapping, `net use X: /DELETE` removes
' it. The script `net` beside this file runs it under Mono, so that a PATH holding this folder
' finds it by name. The mapping is recorded for the WScript stand-in (stubs/WScript); no real
' mount is made.
Imports WScript

Module Net
    Function Main(args As String()) As Integer
        If args.Length < 2 OrElse Not args(0).Equals("use", StringComparison.OrdinalIgnoreCase) Then
            Console.Error.WriteLine("The syntax of this command is: NET USE [devicename [\\computername\sharename [password]] [/USER:username]]")
            Return 1
        End If
        Dim mapped = NetDrives.Find(args(1))
        If args.Length = 2 Then
            If mapped Is Nothing Then
                Console.Error.WriteLine("The network connection could not be found.")
                Return 2
            End If
            Console.WriteLine(mapped)
            Return 0
        End If
        If args(2).Equals("/DELETE", StringComparison.OrdinalIgnoreCase) Then
            If NetDrives.Remove(args(1)) Then Console.WriteLine(args(1) & " was deleted successfully.") : Return 0
            Console.Error.WriteLine("The network connection could not be found.")
            Return 2
        End If
        ' Mono starts a process by POSIX shell rules, which turn the quoted "\\server" into "\server".
        Dim target = If(args(2).StartsWith("\") AndAlso Not args(2).StartsWith("\\"), "\" & args(2), args(2))
        If Not target.StartsWith("\\") Then
            Console.Error.WriteLine("The network name cannot be found: " & target)
            Return 2
        End If
        If mapped IsNot Nothing Then
            Console.Error.WriteLine("The local device name is already in use.")
            Return 2
        End If
        Dim user = args.Skip(3).FirstOrDefault(Function(a) a.StartsWith("/user:", StringComparison.OrdinalIgnoreCase))
        NetDrives.Add(args(1), target, If(user Is Nothing, "", user.Substring(6)))
        Console.WriteLine("The command completed successfully.")
        Return 0
    End Function
End Module
