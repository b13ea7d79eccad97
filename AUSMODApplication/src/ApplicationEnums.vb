''' <summary>
''' Result of an editor form: Ok saves the project, anything else reloads it. Cancel comes first so
''' that an unset result reloads.
''' </summary>
Public Enum FormResult
    Cancel
    Ok
End Enum

''' <summary>
''' Help topics; ContextSensitiveHelp.ShowHelp passes the member name as the topic id.
''' </summary>
Public Enum HelpId
    Overview
    HelpDesk
    ModelControl
    InputMeteorology
    SourceInformation
    SourceGrouping
    BPIPInterface
    Receptors
    OutputOptions
    ModelRun
    AusplumeRun
    PlotOutput
    MyDomain
    TerrainProcessing
End Enum

''' <summary>
''' What talriRel opens after the AERMOD run form closes.
''' </summary>
Public Enum RunFormExitOption
    None
    Plot
    Top100
End Enum

Public Enum GridAxisType
    X
    Y
    R
    Theta
End Enum

''' <summary>
''' Meteorological file shown by SurfaceProfileFileViewer: surface (.SFC) or profile (.PFL).
''' </summary>
Public Enum SurfaceProfileFileType
    SurfaceFile
    ProfileFile
End Enum
