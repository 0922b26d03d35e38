''' <summary>
''' Playback states: nothing loaded, currently playing, or paused.
''' </summary>
Public Enum emPlayState
    Unloaded
    Playing
    Paused
End Enum
