Namespace Scripting

    ''' <summary>
    ''' When a script function runs: the sections a script holds, in the order the program writes
    ''' them (settings, fonts and fills, processing steps, the save line).
    ''' </summary>
    Friend Enum ScriptFunctionProcessingType
        ''' <summary>Sets a processing setting once, before any image.</summary>
        GeneralSetting
        ''' <summary>Creates a named font or fill for later lines.</summary>
        CreateObject
        ''' <summary>Runs on each image in turn.</summary>
        ImageProcessing
        ''' <summary>Saves each processed image.</summary>
        ImageSave
    End Enum

End Namespace
