' Stands in for the Windows spooler's raw printing API (winspool): the file goes unchanged to a
' CUPS queue through lp.
Public Class RawPrinterHelper

    ' Hands the file's bytes unchanged to the printer queue; True when lp took the job. lp is no
    ' Mono process, so the program's "\" in the path become "/".
    Public Shared Function SendFileToPrinter(ByVal szPrinterName As String, ByVal szFileName As String) As Boolean
        Dim objProcess As New System.Diagnostics.Process
        objProcess.StartInfo.FileName = "lp"
        objProcess.StartInfo.Arguments = "-d """ & szPrinterName & """ -o raw """ & szFileName.Replace("\", "/") & """"
        objProcess.StartInfo.UseShellExecute = False
        objProcess.Start()
        objProcess.WaitForExit()
        Return objProcess.ExitCode = 0
    End Function

End Class
