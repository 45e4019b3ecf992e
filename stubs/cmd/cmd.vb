' Stand-in for the Windows command shell (cmd.exe) and the matrix printer on LPT1, which this
' machine does not have. The program prints slips with Shell("cmd.exe /c type ""file"" > LPT1");
' built as cmd.exe and found on the PATH that ./iniciar sets, this carries out that one command by
' copying the file's bytes, unchanged, into the folder "impressora" of the current directory (the
' program's folder), one file per print job. Any other command is refused with exit code 1.
Imports System.Text.RegularExpressions

Module Cmd

    Function Main(ByVal args As String()) As Integer
        ' Mono's Shell hands over the words after "cmd.exe" already split, quotes removed.
        Dim linha As String = String.Join(" ", args)
        Dim m As Match = Regex.Match(linha, "^/c\s+type\s+(.+?)\s*>\s*LPT1\s*$", RegexOptions.IgnoreCase)
        If Not m.Success Then
            Console.Error.WriteLine("cmd.exe (stand-in): only ""/c type FILE > LPT1"" is carried out here: " & linha)
            Return 1
        End If
        Dim arquivo As String = m.Groups(1).Value.Trim(""""c).Replace("\"c, "/"c)
        Dim pasta As String = Path.Combine(Environment.CurrentDirectory, "impressora")
        Directory.CreateDirectory(pasta)
        File.WriteAllBytes(Path.Combine(pasta, DateTime.Now.ToString("yyyyMMdd-HHmmss-fffffff") & ".prn"), File.ReadAllBytes(arquivo))
        Return 0
    End Function

End Module
