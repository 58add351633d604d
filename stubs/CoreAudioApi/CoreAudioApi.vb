' Stand-in for the Windows Core Audio API (the default sound output device), which this machine
' lacks: it keeps the mute state and writes one line to standard output whenever it changes.

Public Enum EDataFlow
    eRender
    eCapture
    eAll
End Enum

Public Enum ERole
    eConsole
    eMultimedia
    eCommunications
End Enum

Public Class MMDeviceEnumerator
    Public Function GetDefaultAudioEndpoint(ByVal dataFlow As EDataFlow, ByVal role As ERole) As MMDevice
        Return New MMDevice
    End Function
End Class

Public Class MMDevice
    Public ReadOnly Property AudioEndpointVolume As New AudioEndpointVolume
End Class

Public Class AudioEndpointVolume
    ' One sound device per machine, so every endpoint object shares its state.
    Private Shared muted As Boolean

    Public Property Mute As Boolean
        Get
            Return muted
        End Get
        Set(ByVal value As Boolean)
            If value <> muted Then
                muted = value
                System.Console.WriteLine(If(value, "Sound muted", "Sound unmuted"))
            End If
        End Set
    End Property
End Class
