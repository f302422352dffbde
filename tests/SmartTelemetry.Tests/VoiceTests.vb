Imports System.Threading

Public Class VoiceTests
    Inherits WorkFolderTest

    <Theory>
    <InlineData("")>
    <InlineData("de-DE")>
    Public Sub NewLapInAutoModePlaysTheSecondsClipJoinedWithTheTenthsClipAlsoWhereTheDecimalSeparatorIsAComma(culture As String)
        WriteClip("wave/1/jihou_3byou_01.wav", 3000)
        WriteClip("wave/1/num004_01.wav", 2000)
        LogRun("current", {23450, 4800, 760, 65, 315, 298})

        Assert.Equal(5000, DataLengthPlayedOnTick(culture))
    End Sub

    <Fact>
    Public Sub LowBatteryInAutoModePlaysTheLowBatteryClip()
        WriteClip("wave/lowBatt.wav", 4000)
        LogRun("current", {23450, 4800, 700, 65, 315, 298})

        Assert.Equal(4000, DataLengthPlayedOnTick())
    End Sub

    <Fact>
    Public Sub CountdownsAreArmedOnTheFirstLapFromTheRunTargetLessThatLapAndNotAtTenSecondsOrLessAndSpeakOnce()
        Program.Settings.RunTimeTgt = 631
        LogRun("current", {21000, 4800, 760, 65, 315, 298})
        Dim form As Form1 = OpenMainWindow()

        Raise(form.TimerUpdate, "OnTick")

        Assert.False(form.Timer10min.Enabled)
        Assert.True(form.Timer5min.Enabled)
        Assert.Equal(310000, form.Timer5min.Interval)
        Assert.True(form.Timer30sec.Enabled)
        Assert.Equal(580000, form.Timer30sec.Interval)

        Raise(form.Timer5min, "OnTick")
        Raise(form.Timer30sec, "OnTick")

        Assert.False(form.Timer5min.Enabled)
        Assert.False(form.Timer30sec.Enabled)
    End Sub

    ''' <summary>
    ''' A silent 8 kHz 16-bit mono PCM clip whose data chunk is dataLength bytes. At this rate Mono's
    ''' player plays whole periods of 1000 bytes and drops a shorter rest, so the tests use whole
    ''' thousands.
    ''' </summary>
    Private Shared Sub WriteClip(name As String, dataLength As Integer)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(name)))
        Using writer As New BinaryWriter(File.Create(name))
            writer.Write("RIFF".ToCharArray())
            writer.Write(36 + dataLength)
            writer.Write("WAVEfmt ".ToCharArray())
            writer.Write(16)
            writer.Write(1S) ' PCM
            writer.Write(1S) ' mono
            writer.Write(8000)
            writer.Write(16000)
            writer.Write(2S)
            writer.Write(16S)
            writer.Write("data".ToCharArray())
            writer.Write(dataLength)
            writer.Write(New Byte(dataLength - 1) {})
        End Using
    End Sub

    ''' <summary>
    ''' Opens the main window on a thread of its own, lets TimerUpdate tick once and closes the
    ''' window, then returns the data length of what was played, which the sound device stand-in
    ''' writes to played.wav. Mono's player keeps its device open, so the file is complete once the
    ''' closed window's players are collected and the device is finalized. Idle pool threads may
    ''' still hold the player they last ran until they run other work. The window thread runs under
    ''' the given culture, the invariant one by default.
    ''' </summary>
    Private Function DataLengthPlayedOnTick(Optional culture As String = "") As Integer
        Dim failure As Exception = Nothing
        Dim window As New Thread(Sub()
                                     Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(culture)
                                     Try
                                         Raise(OpenMainWindow().TimerUpdate, "OnTick")
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                     Dispose()
                                 End Sub)
        window.Start()
        window.Join()
        If failure IsNot Nothing Then Throw failure
        For attempt As Integer = 1 To 100
            RunQueuedPoolWork()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            If File.Exists("played.wav") AndAlso New FileInfo("played.wav").Length > 44 Then
                Dim played() As Byte = File.ReadAllBytes("played.wav")
                If BitConverter.ToInt32(played, 40) = played.Length - 44 Then Return played.Length - 44
            End If
            Thread.Sleep(100)
        Next
        Return 0
    End Function
End Class
