Imports CoreAudioApi

Module mod_VolumeControl

    Public Sub MuteSystemSound()

        Dim DevEmr As New MMDeviceEnumerator
        ' The default render device is fetched on every call, so a change of output device is
        ' picked up.
        Dim device As MMDevice = DevEmr.GetDefaultAudioEndpoint(EDataFlow.eRender, ERole.eMultimedia)

        device.AudioEndpointVolume.Mute = True

        ' Records that this module set mute. UnMuteSystemSound clears it.
        WeMutedSound = True
    End Sub

    Public Sub UnMuteSystemSound()

        Dim DevEmr As New MMDeviceEnumerator
        Dim device As MMDevice = DevEmr.GetDefaultAudioEndpoint(EDataFlow.eRender, ERole.eMultimedia)

        device.AudioEndpointVolume.Mute = False

        WeMutedSound = False

    End Sub

    Public WeMutedSound As Boolean = False
End Module
