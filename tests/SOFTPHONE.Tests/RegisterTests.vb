''' <summary>
''' Starts a PBX, starts the phone against it, and checks that the PBX logged a REGISTER and saw the
''' phone's port.
''' </summary>
Public Class RegisterTests
    Implements IDisposable

    Private pbx As Process

    Public Sub Dispose() Implements IDisposable.Dispose
        OnUi(AddressOf StopPhone)
        Kill(pbx)
    End Sub

    <Fact> Public Sub Registers_with_the_pbx()
        pbx = StartPbx(15062, 16062)
        OnUi(Sub() StartPhone(15062))
        Assert.Contains("REGISTER", SippLog(pbx))
        Assert.True(PhonePort(pbx) > 0)
    End Sub
End Class
