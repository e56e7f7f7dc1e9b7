''' <summary>
''' The device control's event provider in Interop.SymeNo, over the device stand-in.
''' </summary>
Public Class DeviceEventsTests

    <Fact>
    Public Sub RemovingAHandlerThatWasNeverAddedDoesNothing()
        Dim providerType As Type = GetType(SymeNo._DTalleraCETPxEvents_Event).Assembly.GetType("SymeNo._DTalleraCETPxEvents_EventProvider")
        Dim provider As SymeNo._DTalleraCETPxEvents_Event = Activator.CreateInstance(providerType, New Stubs.TalleraCETPxDevice)

        provider.remove_PullInfo(Sub(count As Integer)
                                 End Sub)
    End Sub

End Class
