' Stand-in for NAudio.WinMM's WaveOut, the winmm.dll sound-output device: one device, nothing audible.
Namespace NAudio.Wave

    Public Class WaveOutCapabilities
        Public ReadOnly Property ProductName As String = "Saída de som"
    End Class

    Public Class WaveOut
        Implements IDisposable

        Public Property DeviceNumber As Integer
        Public Property Volume As Single = 1

        Public Shared ReadOnly Property DeviceCount As Integer
            Get
                Return 1
            End Get
        End Property

        ''' <summary>
        ''' devNumber is ignored and every number gets this one fixed name, where NAudio asks winmm
        ''' for that device.
        ''' </summary>
        Public Shared Function GetCapabilities(devNumber As Integer) As WaveOutCapabilities
            Return New WaveOutCapabilities()
        End Function

        Public Sub Init(waveProvider As IWaveProvider)
        End Sub

        Public Sub Play()
        End Sub

        Public Sub [Stop]()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
