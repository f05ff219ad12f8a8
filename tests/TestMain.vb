Imports System.Threading
Imports Xunit.Runners

''' <summary>
''' The test exe runs its own tests (dotnet test does not work for net48 under Mono). PM_TESTCLASS
''' names the one class to run; without it every class runs except the command-line ones, which
''' need a command line of their own (run.sh gives it).
''' </summary>
Module TestMain
    Function Main() As Integer
        Dim passed, failed As Integer
        Dim done As New ManualResetEvent(False)
        Dim only As String = Environment.GetEnvironmentVariable("PM_TESTCLASS")
        Using runner As AssemblyRunner = AssemblyRunner.WithoutAppDomain(GetType(TestMain).Assembly.Location)
            Dim current As String = ""
            runner.OnTestStarting = Sub(info) current = info.TestDisplayName
            runner.OnTestPassed = Sub(info) Interlocked.Increment(passed)
            runner.OnTestFailed = Sub(info)
                                      Interlocked.Increment(failed)
                                      Console.WriteLine("FAILED " & info.TestDisplayName & ": " & info.ExceptionMessage & vbLf & info.ExceptionStackTrace)
                                  End Sub
            runner.OnExecutionComplete = Sub(info) done.Set()
            If String.IsNullOrEmpty(only) Then
                runner.TestCaseFilter = Function(tc) Not tc.TestMethod.TestClass.Class.Name.Contains(".CommandLine")
                runner.Start(parallel:=False)
            Else
                runner.Start("PlotManager.Tests." & only, parallel:=False)
            End If
            ' A dialog that nothing answers would hold a run for good: it fails after five minutes.
            If Not done.WaitOne(TimeSpan.FromMinutes(5)) Then
                Console.WriteLine("FAILED " & current & ": did not finish in five minutes")
                Console.WriteLine(passed & " passed, " & failed + 1 & " failed")
                Environment.Exit(1)
            End If
            Thread.Sleep(100)
        End Using
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed > 0 OrElse passed = 0, 1, 0)
    End Function
End Module
