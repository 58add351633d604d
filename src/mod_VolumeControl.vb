Imports CoreAudioApi

Module mod_VolumeControl

    Public Sub MuteSystemSound()

        Dim DeviceEnumerator As New MMDeviceEnumerator
        ' The default render device is fetched on every call, so a change of output device is
        ' picked up.
        Dim device As MMDevice = DeviceEnumerator.GetDefaultAudioEndpoint(EDataFlow.eRender, ERole.eMultimedia)

        ' Records whether this module set mute, so a user's own mute is not undone later.
        ' UnMuteSystemSound clears it.
        WeMutedSound = Not device.AudioEndpointVolume.Mute

        device.AudioEndpointVolume.Mute = True
    End Sub

    Public Sub UnMuteSystemSound()

        Dim DeviceEnumerator As New MMDeviceEnumerator
        Dim device As MMDevice = DeviceEnumerator.GetDefaultAudioEndpoint(EDataFlow.eRender, ERole.eMultimedia)

        device.AudioEndpointVolume.Mute = False

        WeMutedSound = False

    End Sub

    Public WeMutedSound As Boolean = False
End Module
