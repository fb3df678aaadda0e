''' <summary>
''' Holds shared, process-wide settings: an image-library flag (off), multi-core script processing
''' (on) and a parallel image limit (four).
''' </summary>
Public NotInheritable Class Configuration

    Public Shared Property UsingFreeImageLibrary As Boolean = False

    'multithreading
    Public Shared Property EnableMultiCoreCpuScriptProcessing As Boolean = True

    Public Shared Property MaximumParallelImagesForScriptProcessing As Integer = 4

End Class
