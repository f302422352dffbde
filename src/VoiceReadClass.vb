' Plays prerecorded WAV announcements. The constructor preloads fixed clips for low battery, box,
' stop and the 10-minute, 5-minute and 30-second warnings. Lap times are spoken by splicing two
' clips into one WAV in memory. ReadLapTime formats the time with a dot separator. PlaySound then
' picks a seconds clip and a digit clip from a language folder named in the settings, appends the
' digit clip's samples after the first clip's, and patches the RIFF and data sizes before playing.
Imports System.IO
Imports System.Media

Public Class VoiceReadClass

    Private _NowPlay As Boolean = False
    Private Lang As String
    Private PlayerLowBatt As New SoundPlayer
    Private PlayerBox As New SoundPlayer
    Private PlayerStop As New SoundPlayer
    ''' <summary>
    ''' Reused on every lap-time call to play the spliced stream.
    ''' </summary>
    Private PlayerPass As New SoundPlayer
    Private Player10min As New SoundPlayer
    Private Player5min As New SoundPlayer
    Private Player30sec As New SoundPlayer

    Public Sub New()


        Dim soundName As String


        ' Paths are relative, so they resolve against the current directory, and a player is
        ' loaded only when its file exists.
        soundName = "wave/lowBatt.wav"
        If IO.File.Exists(soundName) Then
            PlayerLowBatt.SoundLocation = soundName
            PlayerLowBatt.Load()
        End If

        soundName = "wave/box.wav"
        If IO.File.Exists(soundName) Then
            PlayerBox.SoundLocation = soundName
            PlayerBox.Load()
        End If

        soundName = "wave/stop.wav"
        If IO.File.Exists(soundName) Then
            PlayerStop.SoundLocation = soundName
            PlayerStop.Load()
        End If

        soundName = "wave/10min_to_go.wav"
        If IO.File.Exists(soundName) Then
            Player10min.SoundLocation = soundName
            Player10min.Load()
        End If

        soundName = "wave/5min_to_go.wav"
        If IO.File.Exists(soundName) Then
            Player5min.SoundLocation = soundName
            Player5min.Load()
        End If

        soundName = "wave/0.5min_to_go.wav"
        If IO.File.Exists(soundName) Then
            Player30sec.SoundLocation = soundName
            Player30sec.Load()
        End If

    End Sub


    Private Sub SetRunTime()

    End Sub


    Private Sub SetStartTime()

    End Sub

    Private Sub RemainingTimeRead()
        Static cnt As Integer = 0

    End Sub

    Public Sub ReadLapTime(ByVal pLapTime As Double)
        ' Invariant culture and the "0.00" format guarantee a dot and two decimals, which the
        ' splitting in PlaySound relies on; e.g. 3.456 becomes "3.46".
        PlaySound(pLapTime.ToString("0.00", Globalization.CultureInfo.InvariantCulture))
    End Sub

    Public Sub ReadLowBattery()
            PlayerLowBatt.Play()
    End Sub

    Public Sub ReadBox()
        PlayerBox.Play()
    End Sub
    Public Sub ReadStop()
        PlayerStop.Play()
    End Sub
    ''' <summary>
    ''' With pSync the call blocks until the clip ends; otherwise it returns at once.
    ''' </summary>
    Public Sub Read10mToGo(Optional ByVal pSync As Boolean = False)
        If pSync Then
            Player10min.PlaySync()
        Else
            Player10min.Play()
        End If
    End Sub
    Public Sub Read5mToGo(Optional ByVal pSync As Boolean = False)
        If pSync Then
            Player5min.PlaySync()
        Else
            Player5min.Play()
        End If
    End Sub

    Public Sub Read30sToGo(Optional ByVal pSync As Boolean = False)
        If pSync Then
            Player30sec.PlaySync()
        Else
            Player30sec.Play()
        End If
    End Sub

    Private Sub PlaySound(ByVal pLapTime As String)
        Dim playerJihou As SoundPlayer
        Dim playerNum As SoundPlayer
        Dim wFileNameJihou As String
        Dim wFileNameNum As String
        Dim wTime1 As String
        Dim wTime2 As String
        Dim brJihou As BinaryReader
        Dim brNum As BinaryReader
        Dim bw As BinaryWriter
        Dim fs1 As FileStream
        Dim ChunkJ As Integer
        Dim LenJ As Integer
        Dim fs2 As FileStream
        Dim ChunkN As Integer
        Dim LenN As Integer
        Dim ms As MemoryStream

        Dim LenAll As Integer
        Dim newLen As Integer
        Dim ChunkDat As Integer
        Dim i As Integer

        If pLapTime = "" Then Exit Sub

        Lang = My.Settings.timeReadLang.ToString()

        ' A zero lap is not spoken.
        If pLapTime = "0.00" Then Exit Sub

        _NowPlay = True

        ' Only the last digit of the whole seconds picks the clip, e.g. "23.45" gives "3" and
        ' wave/<lang>/jihou_3byou_01.wav.
        wTime1 = pLapTime.Split(".")(0).Substring(Len(pLapTime.Split(".")(0)) - 1, 1)
        wFileNameJihou = "wave/" & Lang & "/jihou_" & CInt(wTime1).ToString("0") & "byou_01.wav"

        ' Only the first decimal digit is used, zero-padded to three places: "23.45" gives "4" and
        ' num004_01.wav.
        wTime2 = pLapTime.Split(".")(1).Substring(0, 1)
        wFileNameNum = "wave/" & Lang & "/num" & CInt(wTime2).ToString("000") & "_01.wav"

        ' If either clip is missing, nothing plays.
        If File.Exists(wFileNameJihou) And File.Exists(wFileNameNum) Then

            fs1 = New FileStream(wFileNameJihou, FileMode.Open, FileAccess.Read)
            fs2 = New FileStream(wFileNameNum, FileMode.Open, FileAccess.Read)
            ms = New MemoryStream

            ' The copy leaves ms holding the whole first file and fs1 at its end, so the reads
            ' below reposition fs1 explicitly.
            fs1.CopyTo(ms) ' fs1のデータをms全体にコピー

            brJihou = New BinaryReader(fs1)
            brNum = New BinaryReader(fs2)

            ' Offsets assume a 12-byte RIFF header, then the fmt chunk whose size sits at 16, then
            ' the data chunk right after it, with its size at 24 plus the fmt size; for a 16-byte
            ' fmt chunk that size is at 40 and samples start at 44.
            fs1.Position = 16 'Formatチャンクの長さの位置
            ChunkJ = brJihou.ReadInt32 'データチャンクのサイズ 読み込み
            fs1.Position = 24 + ChunkJ 'sample dataチャンクの長さの位置
            LenJ = brJihou.ReadInt32 'sample dataチャンクの長さ 読み込み

            fs2.Position = 16 'Formatチャンクの長さの位置
            ChunkN = brNum.ReadInt32 'データチャンクのサイズ 読み込み
            fs2.Position = 24 + ChunkN 'sample dataチャンクの長さの位置
            LenN = brNum.ReadInt32 'sample dataチャンクの長さ 読み込み

            ' Skips the data size field so fs2 sits on the first sample byte.
            fs2.Position = 24 + ChunkN + 4

            ' Writing starts right after the first clip's samples, overwriting anything that
            ' followed them in the copy.
            ms.Position = 24 + ChunkJ + 4 + LenJ
            For i = 0 To LenN - 1
                ms.WriteByte(CByte(fs2.ReadByte()))
            Next i

            'データサイズをセットする
            bw = New BinaryWriter(ms)
            'ファイルの長さ取得
            LenAll = ms.Length
            'データチャンクのサイズ書き込み
            bw.Seek(4, SeekOrigin.Begin)
            'RIFFチャンクのサイズ (ファイルの長さ - 8) をセット
            bw.Write(LenAll - 8)
            ' The combined sample length replaces the first clip's data size, e.g. 8000 plus 6000
            ' bytes gives 14000.
            ChunkDat = LenJ + LenN
            'sample dataチャンクの長さの位置
            bw.Seek(24 + ChunkJ, SeekOrigin.Begin)
            'sample dataチャンク長さをセット
            bw.Write(ChunkDat)

            ' Rewinds so the player reads the spliced WAV from its header.
            ms.Position = 0
            PlayerPass.Stream = ms
            PlayerPass.Load()

            PlayerPass.Play()

            fs1.Dispose()
            fs2.Dispose()
            ms.Dispose()

            brJihou.Dispose()
            brNum.Dispose()
            bw.Dispose()
        End If
        _NowPlay = False
    End Sub

End Class
