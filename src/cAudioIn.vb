''' <summary>
''' Reads the sound-card input, finds the pulses and counts their heights into Bins.
''' Samples are 16 bit: full scale 32768 is 1000 mV.
''' </summary>
Public Class cAudioIn

    Friend Enabled As Boolean                   ' pulses are counted only while True (Run)
    Friend InputDevice As Int32
    Friend SamplesPerSec As Int32 = 48000
    Friend TriggerLevel_mV As Single
    Friend DeadTime_uS As Single
    Friend AudioGain As Single
    Friend NegPulses As Boolean

    Friend Bins(MAX_BIN_INDEX) As Int32
    Friend TotalPulses As Int32
    Friend Counter As Int32                     ' pulses since start, kept by a new measurement

    Friend VuMeter As Single                    ' max - min of the last buffer, full scale 65536
    Friend PeakMeter As Single                  ' highest sample since the form cleared it
    Friend NoiseMeter As Single                 ' mean absolute sample of the last buffer

    Friend ScopeSamples As Int16() = {}         ' the last pulse from its start, for Form2
    Friend Const SCOPE_LENGTH As Int32 = 48

    Private Recorder As WaveLib.WaveInRecorder
    Private InPulse As Boolean
    Private WasAbove As Boolean
    Private PulseMax As Int32
    Private SinceStart As Int64 = Int64.MaxValue \ 2
    Private Pulse As New List(Of Int16)

    '=======================================================================================
    '  START RECORDING
    '=======================================================================================
    Friend Function RecordStart() As Boolean
        If Recorder IsNot Nothing Then Recorder.Dispose()
        Recorder = Nothing
        Try
            Recorder = New WaveLib.WaveInRecorder(InputDevice, SamplesPerSec, SamplesPerSec \ 20, AddressOf ProcessSamples)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>The trigger level as a sample value: 1000 mV is full scale, 32768.</summary>
    Friend Function TriggerSample() As Single
        Return TriggerLevel_mV * 32.768F
    End Function

    Friend Sub Scope_Clear()
        ScopeSamples = New Int16() {}
    End Sub

    '=======================================================================================
    '  ONE BUFFER OF SAMPLES
    '=======================================================================================
    Friend Sub ProcessSamples(ByVal Samples As Int16(), ByVal Count As Int32)
        Dim trigger As Single = TriggerSample()
        Dim deadSamples As Int64 = CLng(DeadTime_uS * SamplesPerSec / 1000000.0F)
        Dim min As Int32 = Int32.MaxValue, max As Int32 = Int32.MinValue
        Dim noise As Int64 = 0
        For i As Int32 = 0 To Count - 1
            Dim s As Int32 = Samples(i)
            If NegPulses Then s = -s
            If s > max Then max = s
            If s < min Then min = s
            noise += Math.Abs(s)
            If Enabled Then FindPulse(s, trigger, deadSamples)
        Next
        If Count > 0 Then
            VuMeter = max - min
            NoiseMeter = CSng(noise / Count)
            If max > PeakMeter Then PeakMeter = max
        End If
    End Sub

    ''' <summary>
    ''' A pulse starts where a sample rises above the trigger, at least the dead time after the
    ''' previous start; its height is its highest sample before it falls back under the trigger.
    ''' </summary>
    Private Sub FindPulse(ByVal s As Int32, ByVal trigger As Single, ByVal deadSamples As Int64)
        Dim above As Boolean = s > trigger
        SinceStart += 1
        If Pulse.Count > 0 AndAlso Pulse.Count < SCOPE_LENGTH Then
            Pulse.Add(CShort(Math.Min(s, 32767)))
            If Pulse.Count = SCOPE_LENGTH Then ScopeSamples = Pulse.ToArray
        End If
        If InPulse Then
            If s > PulseMax Then PulseMax = s
            If Not above Then
                InPulse = False
                Bins(CInt(PulseMax * AudioGain)) += 1
                TotalPulses += 1
                Counter += 1
            End If
        ElseIf above AndAlso Not WasAbove AndAlso SinceStart >= deadSamples Then
            InPulse = True
            PulseMax = s
            SinceStart = 0
            Pulse.Clear()
            Pulse.Add(CShort(Math.Min(s, 32767)))
        End If
        WasAbove = above
    End Sub

End Class
