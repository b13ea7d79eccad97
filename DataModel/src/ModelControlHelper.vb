' Maps each pairing of an emission-rate unit and a concentration unit to a multiplying factor. A
' shared constructor fills a static list of ConversionFactorLookupEntry rows once, before the
' class is first used, and CalculateConversionFactor picks out the single row for a pair;
' ModelControl calls it from its constructor. The table has six emission units by five
' concentration units, 30 rows, one per pair.
Imports System.Collections.Generic
Imports System.Linq
''' <summary>
''' One table row; the constructor sets all three properties together.
''' </summary>
Public Structure ConversionFactorLookupEntry
    Public Property EmissionRateUnit As EmissionRateUnits
    Public Property ConcentrationUnit As ConcentrationUnits

    Public Property ConversionFactor As Double

    Public Sub New(emissionRate As EmissionRateUnits, concentration As ConcentrationUnits, factor As Double)
        Me.ConcentrationUnit = concentration
        Me.EmissionRateUnit = emissionRate
        Me.ConversionFactor = factor
    End Sub


End Structure

Public NotInheritable Class ModelControlHelper

    ''' <summary>
    ''' Filled only by the shared constructor and afterwards only read by CalculateConversionFactor.
    ''' </summary>
    Private Shared s_lookupTable As New List(Of ConversionFactorLookupEntry)
    Shared Sub New()

        ' For every emission unit the per-square-metre targets repeat the per-cubic-metre factors;
        ' gram per second becomes 1,000,000 for micrograms and 1000 for milligrams.
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerSecond, ConcentrationUnits.MicrogramsPerCubicMetre, 1000000))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerSecond, ConcentrationUnits.MilligramsPerCubicMetre, 1000))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerSecond, ConcentrationUnits.MicrogramsPerSquareMetre, 1000000))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerSecond, ConcentrationUnits.MilligramsPerSquareMetre, 1000))
        ' A factor of 0 marks a mass emission unit paired with odour units, and further down an
        ' odour emission unit paired with a mass unit, so any rate multiplied by it becomes 0.
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerSecond, ConcentrationUnits.OdourUnits, 0))

        ' Per-minute rows are the per-second ones divided by 60 and rounded: 1,000,000 / 60 =
        ' 16666.67 stored as 16666.7, and 1000 / 60 = 16.67 stored as 16.7.
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerMinute, ConcentrationUnits.MicrogramsPerCubicMetre, 16666.7))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerMinute, ConcentrationUnits.MilligramsPerCubicMetre, 16.7))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerMinute, ConcentrationUnits.MicrogramsPerSquareMetre, 16666.7))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerMinute, ConcentrationUnits.MilligramsPerSquareMetre, 16.7))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.GramPerMinute, ConcentrationUnits.OdourUnits, 0))

        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.KgPerHour, ConcentrationUnits.MicrogramsPerCubicMetre, 277777.8))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.KgPerHour, ConcentrationUnits.MilligramsPerCubicMetre, 277.8))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.KgPerHour, ConcentrationUnits.MicrogramsPerSquareMetre, 277777.8))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.KgPerHour, ConcentrationUnits.MilligramsPerSquareMetre, 277.8))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.KgPerHour, ConcentrationUnits.OdourUnits, 0))

        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.TonnesPerYear, ConcentrationUnits.MicrogramsPerCubicMetre, 31688.08))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.TonnesPerYear, ConcentrationUnits.MilligramsPerCubicMetre, 31.7))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.TonnesPerYear, ConcentrationUnits.MicrogramsPerSquareMetre, 31688.08))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.TonnesPerYear, ConcentrationUnits.MilligramsPerSquareMetre, 31.7))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.TonnesPerYear, ConcentrationUnits.OdourUnits, 0))

        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperSecond, ConcentrationUnits.MicrogramsPerCubicMetre, 0))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperSecond, ConcentrationUnits.MilligramsPerCubicMetre, 0))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperSecond, ConcentrationUnits.MicrogramsPerSquareMetre, 0))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperSecond, ConcentrationUnits.MilligramsPerSquareMetre, 0))
        ' Odour per second to odour units is an identity factor of 1.
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperSecond, ConcentrationUnits.OdourUnits, 1))

        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperMinute, ConcentrationUnits.MicrogramsPerCubicMetre, 0))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperMinute, ConcentrationUnits.MilligramsPerCubicMetre, 0))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperMinute, ConcentrationUnits.MicrogramsPerSquareMetre, 0))
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperMinute, ConcentrationUnits.MilligramsPerSquareMetre, 0))
        ' Odour per minute is 1 / 60, stored truncated as 0.016666.
        s_lookupTable.Add(New ConversionFactorLookupEntry(EmissionRateUnits.OUVperMinute, ConcentrationUnits.OdourUnits, 0.016666))

    End Sub

    ''' <summary>
    ''' Scans the 30 rows and returns the factor of the one whose units both match; Single throws
    ''' InvalidOperationException when no row matches, for example an enum value absent from the
    ''' table, or when more than one does, so there is no default factor.
    ''' </summary>
    Public Shared Function CalculateConversionFactor(emissionRate As EmissionRateUnits, concentrationUnit As ConcentrationUnits) As Double

        Return (From p In s_lookupTable
                Where p.EmissionRateUnit = emissionRate And p.ConcentrationUnit = concentrationUnit).Single().ConversionFactor


    End Function
End Class
