Imports System.Data.SQLite
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs in a new working folder holding a loggerData.db made from the shipped schema,
''' with the settings at their defaults, and closes the main window at its end.
''' </summary>
Public MustInherit Class WorkFolderTest
    Implements IDisposable

    Protected Sub New()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Sql(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "loggerData.sql")))
        Program.Settings.Reset()
    End Sub

    ''' <summary>
    ''' Closes the main window. Sounds start on pool threads, a missing clip's beep one hop later,
    ''' and each opens its played.wav in the folder that is current then; letting the queued pool
    ''' work run keeps the test's sounds in its own folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Forms.Form1 = Nothing
        For round As Integer = 1 To 3
            Thread.Sleep(50)
            RunQueuedPoolWork()
        Next
    End Sub

    ''' <summary>Returns once the pool work queued before the call has started.</summary>
    Protected Shared Sub RunQueuedPoolWork()
        Dim poolRuns As New CountdownEvent(4)
        For i As Integer = 1 To 4
            ThreadPool.QueueUserWorkItem(Sub(state) poolRuns.Signal())
        Next
        poolRuns.Wait()
    End Sub

    ''' <summary>The main window as MyApplication makes it, shown.</summary>
    Protected Function OpenMainWindow() As Form1
        Program.Forms.Form1.Show()
        Return Program.Forms.Form1
    End Function

    Protected Shared Function Sql(text As String, ParamArray values() As Object) As Object
        Using connection As New SQLiteConnection("Data Source=loggerData.db"), command As New SQLiteCommand(text, connection)
            connection.Open()
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Starts a run as the data logger does and logs its laps, each {lap_time ms, rpm_sum, ave_v,
    ''' ave_c, temp_1, temp_2}. Returns the run number.
    ''' </summary>
    Protected Shared Function LogRun(title As String, ParamArray laps()() As Object) As Integer
        Sql("update sys_id_seq set value = value + 1 where id_name = 'run_no'")
        Dim run As Integer = Sql("select value from sys_id_seq where id_name = 'run_no'")
        Sql("insert into t_run_info values (@p0, '2026-12-15 10:3' || @p0 || ':00', @p1, 'memo ' || @p0)", run, title)
        For Each lap() As Object In laps
            LogLap(run, lap)
        Next
        Return run
    End Function

    Protected Shared Sub LogLap(run As Integer, lap() As Object)
        Sql("insert into t_logdata select @p0, count(*) + 1, @p1, @p2, @p3, @p4, @p5, @p6 from t_logdata where run_no = @p0",
            run, lap(0), lap(1), lap(2), lap(3), lap(4), lap(5))
    End Sub

    ''' <summary>Raises a timer's Tick or a control's event as Windows Forms does.</summary>
    Protected Shared Sub Raise(target As Object, onEvent As String)
        target.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs answer once the dialog is shown modally, after its own Shown handler.</summary>
    Protected Shared Sub WhenShown(dialog As Form, answer As Action)
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      RemoveHandler dialog.Shown, handler
                      dialog.BeginInvoke(answer)
                  End Sub
        AddHandler dialog.Shown, handler
    End Sub

    ''' <summary>
    ''' Runs answer with the text of the next message box once it is shown, then closes the box.
    ''' Mono draws that text itself and keeps it in the box's msgbox_text field.
    ''' </summary>
    Protected Shared Sub WhenMessageShown(answer As Action(Of String))
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      For Each box As Form In Application.OpenForms
                          If box.Modal Then
                              RemoveHandler Application.Idle, handler
                              answer(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
                              box.Close()
                              Return
                          End If
                      Next
                  End Sub
        AddHandler Application.Idle, handler
    End Sub
End Class
