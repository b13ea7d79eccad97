''' <summary>
''' Holds the run-wide model options: titles, output type, depletion and deposition switches,
''' background, pollutant with its averaging periods, units, terrain, low-wind settings and NOx
''' conversion. The constructor presets defaults and derives ConversionFactor from the two unit
''' properties through ModelControlHelper. GetConcentrationUnitString turns ConcentrationUnit into
''' the text shown beside results.
''' </summary>
Public Class ModelControl
#Region "Properties"

    Public Property SimulationTitle1 As String

    Public Property SimulationTitle2 As String

    Public Property Version As String

    Public Property OutputType As DataModel.ModelOutputType

    Public Property IsDepletionDry As Boolean

    Public Property IsDepletionWet As Boolean

    ''' <summary>
    ''' Total deposition flux
    ''' </summary>
    Public Property IsDepositionTotal As Boolean

    Public Property IsDepositionDry As Boolean

    Public Property IsDepositionWet As Boolean

    Public Property BackgroundType As DataModel.ModelBackgroudType

    Public Property VariableBackgroundFilename As String

    Public Property BackgroundConstant As Double

    Public Property Pollutant As DataModel.PollutantType

    Public Property IsPolutantPeriod1Hour As Boolean

    Public Property IsPolutantPeriod2Hour As Boolean

    Public Property IsPolutantPeriod3Hour As Boolean

    Public Property IsPolutantPeriod4Hour As Boolean

    Public Property IsPolutantPeriod6Hour As Boolean

    Public Property IsPolutantPeriod8Hour As Boolean

    Public Property IsPolutantPeriod12Hour As Boolean

    Public Property IsPolutantPeriod24Hour As Boolean

    Public Property IsPolutantPeriodMonth As Boolean

    Public Property IsPolutantPeriod As Boolean

    Public Property IsPolutantYear As Boolean



    Public Property PollutantUnits As DataModel.PollutantUnits

    Public Property EmissionRateUnit As DataModel.EmissionRateUnits

    Public Property ConcentrationUnit As DataModel.ConcentrationUnits

    ''' <summary>
    ''' Factor for converting emission rate units to concentration units.
    ''' </summary>
    Public Property ConversionFactor As Double

    Public Property TerrainType As DataModel.TerrainTypes

    Public Property UseLowWind As Boolean

    Public Property LowWindType As DataModel.LowWindTypes

    Public Property MinWindSpeed As Double

    Public Property SigmaV As Double

    Public Property MaxMeandar As Double

    Public Property IsNoxConversionUsed As Boolean

    ''' <summary>
    ''' Created inline, so this is not Nothing after construction unless a caller replaces it, and
    ''' it arrives with its own preset ratios of 0.1 and 0.9.
    ''' </summary>
    Public Property NoxConversionInfo As New NoxConversionInfo

    Public Property IsAdjustFrictionVelocity As Boolean


    ''' <summary>
    ''' Maps each of the five known concentration units to a display string; any other value, such
    ''' as an integer cast to the enum, throws ArgumentOutOfRangeException instead of returning an
    ''' empty label.
    ''' </summary>
    Public Function GetConcentrationUnitString() As String
        Select Case ConcentrationUnit
            Case ConcentrationUnits.MicrogramsPerCubicMetre
                Return "µg/m³"
            Case ConcentrationUnits.MilligramsPerCubicMetre
                Return "mg/m³"
            Case ConcentrationUnits.MicrogramsPerSquareMetre
                Return "µg/m²"
            Case ConcentrationUnits.MilligramsPerSquareMetre
                Return "mg/m²"
            ' Odour gets a descriptive label rather than a unit symbol.
            Case ConcentrationUnits.OdourUnits
                Return "Odour Units (OU)"
            Case Else
                Throw New ArgumentOutOfRangeException
        End Select
    End Function


#End Region

#Region "Constructor"

    Sub New()
        ' The factor is derived once, from whatever the unit properties hold at construction,
        ' which is their enum default values since nothing has set them yet; both are plain
        ' auto-properties, so later changes to either unit leave ConversionFactor as computed
        ' here.
        ConversionFactor = ModelControlHelper.CalculateConversionFactor(Me.EmissionRateUnit, Me.ConcentrationUnit)

        ''' set default values
        Me.IsPolutantPeriod1Hour = True
        ' Low-wind values are preset even though UseLowWind itself starts False.
        Me.MinWindSpeed = 0.3
        Me.SigmaV = 0.2
        Me.MaxMeandar = 0.95
    End Sub


#End Region


End Class
