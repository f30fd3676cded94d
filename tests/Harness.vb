Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' What each test needs: the store and settings as seeded for the run, the main window opened as
''' the program opens it on a thread of the test's own, its message boxes answered, and the record
''' that the stand-ins in stubs/ keep.
''' </summary>
Friend Module Harness

    Friend Const PrefetchParameters As String = "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters"
    Friend Const MemoryManagement As String = "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management"
    Friend Const FileSystem As String = "SYSTEM\CurrentControlSet\Control\FileSystem"
    Friend Const Services As String = "SYSTEM\CurrentControlSet\Services\"

    ''' <summary>Every value under HKLM\SYSTEM as stubs/seed-registry wrote it, read at the first test.</summary>
    Private ReadOnly Seeded As New List(Of Tuple(Of String, String, Object))

    Private Sub Collect(path As String)
        Using key = Registry.LocalMachine.OpenSubKey(path)
            For Each name In key.GetValueNames()
                Seeded.Add(Tuple.Create(path, name, key.GetValue(name)))
            Next
            For Each child In key.GetSubKeyNames()
                Collect(path & "\" & child)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Puts back the seeded store (through the registry, which this process caches, and on disk,
    ''' where stubs/sc.exe looks for the services) and empties the program's settings and the
    ''' stand-ins' record; then runs prepare, shows My.Forms.frmSSD with its refresh timer stopped,
    ''' and runs steps on it. Those run on a new thread, whose default instances are new, and the
    ''' forms they opened are closed after them.
    ''' </summary>
    Friend Sub WithMain(steps As Action(Of frmSSD), Optional prepare As Action = Nothing)
        If Seeded.Count = 0 Then Collect("SYSTEM")
        Registry.LocalMachine.DeleteSubKeyTree("SYSTEM", False)
        For Each value In Seeded
            Using key = Registry.LocalMachine.CreateSubKey(value.Item1)
                key.SetValue(value.Item2, value.Item3)
                key.Flush()
            End Using
        Next
        Try
            DeleteSetting("SSDMan")
        Catch ex As ArgumentException
        End Try
        File.WriteAllText(RecordFile, "")

        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         If prepare IsNot Nothing Then prepare()
                                         steps(ShowMain())
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         For Each open In Application.OpenForms.Cast(Of Form)().ToArray()
                                             open.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Shows the main window of this thread as the program does, and stops its refresh.</summary>
    Friend Function ShowMain() As frmSSD
        Dim main = Global.SSDTweaker.My.MyProject.Forms.frmSSD
        main.Show()
        Application.DoEvents()
        main.TimerGetSettings.Stop()
        Return main
    End Function

    Friend Function Dword(path As String, name As String) As Integer
        Return DirectCast(Registry.LocalMachine.OpenSubKey(path).GetValue(name), Integer)
    End Function

    Friend Sub Store(path As String, name As String, value As Integer)
        Registry.LocalMachine.OpenSubKey(path, True).SetValue(name, value)
    End Sub

    ''' <summary>
    ''' Runs steps while a timer answers each message box that opens with the next of answers (OK
    ''' once they run out), and returns the texts of the boxes in the order they opened.
    ''' </summary>
    Friend Function Answering(steps As Action, ParamArray answers As DialogResult()) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().ToArray()
                        If box.GetType().Name = "MessageBoxForm" AndAlso box.DialogResult = DialogResult.None Then
                            texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                            box.DialogResult = If(texts.Count <= answers.Length, answers(texts.Count - 1), DialogResult.OK)
                        End If
                    Next
                End Sub
            timer.Start()
            steps()
        End Using
        Return texts
    End Function

    ''' <summary>The file that stubs/sc.exe and stubs/control.exe append each of their calls to.</summary>
    Friend ReadOnly RecordFile As String = Environment.GetEnvironmentVariable("STUBS_RECORD")

    ''' <summary>
    ''' Returns the stand-ins' record once it holds every one of lines, or after ten seconds: Shell
    ''' does not wait for the program it starts.
    ''' </summary>
    Friend Function Recorded(ParamArray lines As String()) As String()
        Dim record = File.ReadAllLines(RecordFile)
        For tries = 1 To 100
            If lines.All(Function(line) record.Contains(line)) Then Exit For
            Thread.Sleep(100)
            record = File.ReadAllLines(RecordFile)
        Next
        Return record
    End Function

    ''' <summary>Asserts that the stand-ins record every one of lines, within ten seconds.</summary>
    Friend Sub AssertRecorded(ParamArray lines As String())
        Dim record = Recorded(lines)
        For Each line In lines
            Assert.Contains(line, record)
        Next
    End Sub

End Module
