' Enumerations and one structure shared by the data model for dispersion-model options, emission
' sources, discrete receptors and terrain data files. Many members carry a System.ComponentModel
' Description attribute with a short uppercase code or unit label, which stays readable through
' reflection while the member name serves code; members without the attribute have only their
' name. Values follow declaration order from zero, so inserting a member in the middle shifts the
' numbers of every member after it.
Imports System.ComponentModel

#Region "Modelling Enums"

Public Enum BuildingProcesses
    <Description("P")>
    P
End Enum

Public Enum EmissionRateUnits
    <Description("g/s")>
    GramPerSecond
    <Description("g/minute")>
    GramPerMinute
    <Description("kg/h")>
    KgPerHour
    <Description("tonnes/year")>
    TonnesPerYear
    <Description("OUV/s")>
    OUVperSecond
    <Description("OUV/minute")>
    OUVperMinute
End Enum

Public Enum ExitType
    Vertical
    Capped
    Horizontal
End Enum

Public Enum PollutantUnits
    <Description("PPB")>
    PPB
    <Description("PPM")>
    PPM
    <Description("UG/M3")>
    MicrogramsPerCubicMetre
End Enum

Public Enum ConcentrationUnits
    <Description("μg/m³")>
    MicrogramsPerCubicMetre
    <Description("mg/m³")>
    MilligramsPerCubicMetre

    <Description("μg/m²")>
    MicrogramsPerSquareMetre
    <Description("mg/m²")>
    MilligramsPerSquareMetre

    ''' <summary>
    ''' OdourUnits is the only member of this enum without a Description, so an attribute lookup
    ''' finds none for it.
    ''' </summary>
    OdourUnits
End Enum

Public Enum RunPeriodType
    RunAll
    SpecifyPeriod
End Enum

Public Enum GridCoordinateZone
    <Description("UTMY")>
    UTM
    <Description("UTMN")>
    Local
End Enum

Public Enum GridRegularity
    Regular
    Irregular
End Enum

Public Enum TemperatureType
    Fixed
    Ambient
End Enum

Public Enum LowWindTypes
    <Description("LOWWIND1")>
    LowWind1
    <Description("LOWWIND2")>
    LowWind2
    <Description("LOWWIND3")>
    LowWind3
End Enum

Public Enum ModelBackgroudType
    None
    Constant
    Variable
End Enum

Public Enum ModelOutputType
    <Description("CONC")>
    Concentration
    <Description("DEPOS")>
    Deposition
End Enum

Public Enum NoxConversionTypes
    OzoneLimiting
    Other
End Enum

Public Enum OzoneBackgroundTypes
    Constant
    HourlyVarying
End Enum

Public Enum OutputPlotFileType
    OutputFileWith100Table
    OutputFileWithExceedances
    OutputFileWithAllCalculations
    PlotFileWith9Highest
    PlotFileWithHighest
    PlotFileWithPeriodAnnual
    ExtraPlotFile
End Enum

Public Enum PollutantType
    <Description("SO2")>
    SO2
    <Description("NO2")>
    NO2
    <Description("NOX")>
    NOX
    <Description("CO")>
    CO
    <Description("PM10")>
    PM10
    <Description("ODOUR")>
    Odour
    <Description("TSP")>
    TSP
    <Description("OTHER")>
    Other
End Enum

Public Enum TerrainTypes
    <Description("FLAT")>
    Flat
    <Description("ELEV")>
    Elevated
End Enum

#End Region

#Region "Source Enums"

Public Enum SourceTypes
    <Description("POINT")>
    Point
    <Description("VOLUME")>
    Volume
    <Description("AREA")>
    Area
    <Description("OPENPIT")>
    OpenPit
    <Description("LINE")>
    Line
    <Description("BUOYLINE")>
    BLine
End Enum

Public Enum EmissionType
    Constant
    HourOfDay
    HourAndSeason
    Month
    HourAndWindCat
    HourDayOfWeek
    Variable
End Enum

#End Region

#Region "DiscreteReceptor Enums"

Public Enum DiscreteReceptorType
    <Description("DISCCART")>
    Cartesian
    <Description("DISCPOLR")>
    Polar
    ''' <summary>
    ''' SiteBoundary reuses the DISCCART description of Cartesian, so that text alone cannot tell
    ''' the two members apart.
    ''' </summary>
    <Description("DISCCART")>
    SiteBoundary
End Enum

Public Enum Shapes
    <Description("POLY")>
    Polygon
    <Description("CIRC")>
    Circle
End Enum

#End Region

''' <summary>
''' Particle data split into fractions, with each array holding one value per fraction. Because Scav
''' is a Structure, assigning it copies NumbFract and the array references, so both copies share the
''' same arrays. The arrays are Nothing until they are set.
''' </summary>
Public Structure Scav

    Public NumbFract As Integer
    Public Proportion() As Single       ' // Fraction of plume in this section
    Public ParticleSize() As Single     ' // Particle size in meters
    Public ParticleDensity() As Single  ' // Particle density in kg/cubic metres
    Public WaterScav() As Single        ' // Scavenging coefficient due to rain
    Public IceScav() As Single          ' // Scavenging coefficient due to ice

End Structure

''' <summary>
''' Which kind of terrain data source is in use, as held in TerrainInfo.DataFileType.
''' </summary>
Public Enum DataFileTypes
    SingleFile
    MultipleFiles
    UserSpecified
    ProcessedFile
End Enum
