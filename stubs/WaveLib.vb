' Stand-in for WaveLib's sound-card input. The sound card is a device and is not rebuilt:
' each input device here is a 16-bit mono PCM WAV file, listed in the environment variable
' WAVELIB_DEVICES (paths separated by the system's path separator). A recorder plays its file
' in a loop, in real time, handing buffers of samples to its callback on a background thread.
' A sample rate other than the file's is refused, as a card refuses a rate it cannot take.
Namespace WaveLib

    Public Delegate Sub BufferDoneEventHandler(ByVal Samples As Short(), ByVal Count As Integer)

    Public Class WaveInRecorder
        Implements IDisposable

        Private ReadOnly Samples As Short()
        Private ReadOnly BufferSamples As Integer
        Private ReadOnly SamplesPerSec As Integer
        Private ReadOnly Callback As BufferDoneEventHandler
        Private ReadOnly Worker As Threading.Thread
        Private Running As Boolean = True

        Private Shared Function Devices() As String()
            Dim list As String = Environment.GetEnvironmentVariable("WAVELIB_DEVICES")
            If String.IsNullOrEmpty(list) Then Return New String() {}
            Return list.Split(IO.Path.PathSeparator)
        End Function

        Public Shared ReadOnly Property DeviceCount As Integer
            Get
                Return Devices().Length
            End Get
        End Property

        Public Sub New(ByVal Device As Integer, ByVal SamplesPerSec As Integer, ByVal BufferSamples As Integer, ByVal Callback As BufferDoneEventHandler)
            If Device < 0 OrElse Device >= DeviceCount Then Throw New ArgumentException("No input device " & Device)
            Using r As New IO.BinaryReader(IO.File.OpenRead(Devices()(Device)))
                If New String(r.ReadChars(4)) <> "RIFF" Then Throw New IO.InvalidDataException("Not a WAV file")
                r.ReadBytes(8)
                Dim rate As Integer = 0
                Do
                    Dim id As String = New String(r.ReadChars(4))
                    Dim size As Integer = r.ReadInt32
                    If id = "fmt " Then
                        Dim fmt As Short = r.ReadInt16, channels As Short = r.ReadInt16
                        rate = r.ReadInt32
                        r.ReadBytes(6)
                        Dim bits As Short = r.ReadInt16
                        r.ReadBytes(size - 16)
                        If fmt <> 1 OrElse channels <> 1 OrElse bits <> 16 Then Throw New IO.InvalidDataException("Not 16-bit mono PCM")
                    ElseIf id = "data" Then
                        Samples = New Short(size \ 2 - 1) {}
                        For i As Integer = 0 To Samples.Length - 1
                            Samples(i) = r.ReadInt16
                        Next
                        Exit Do
                    Else
                        r.ReadBytes(size + (size And 1))
                    End If
                Loop
                If rate <> SamplesPerSec Then Throw New ArgumentException("Sample rate " & SamplesPerSec & " refused")
            End Using
            Me.SamplesPerSec = SamplesPerSec
            Me.BufferSamples = BufferSamples
            Me.Callback = Callback
            Worker = New Threading.Thread(AddressOf Play) With {.IsBackground = True}
            Worker.Start()
        End Sub

        Private Sub Play()
            Dim buffer(BufferSamples - 1) As Short
            Dim pos As Integer = 0
            Dim played As Long = 0
            Dim clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew
            While Running
                For i As Integer = 0 To BufferSamples - 1
                    buffer(i) = Samples(pos)
                    pos = (pos + 1) Mod Samples.Length
                Next
                played += BufferSamples
                Dim due As Long = played * 1000 \ SamplesPerSec - clock.ElapsedMilliseconds
                If due > 0 Then Threading.Thread.Sleep(CInt(due))
                If Running Then Callback(buffer, BufferSamples)
            End While
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Running = False
            Worker.Join()
        End Sub
    End Class

End Namespace
