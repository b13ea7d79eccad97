Imports Utilities

Public Class RuleTests
    <Fact>
    Public Sub ConversionTableHoldsOneFactorForEveryUnitPair()
        ' The conversion is called for every pair of emission and concentration units. The results
        ' are ignored, so the loop fails only if some pair throws.
        For Each emission As EmissionRateUnits In [Enum].GetValues(GetType(EmissionRateUnits))
            For Each concentration As ConcentrationUnits In [Enum].GetValues(GetType(ConcentrationUnits))
                ModelControlHelper.CalculateConversionFactor(emission, concentration)
            Next
        Next
        Assert.Equal(1000000.0, ModelControlHelper.CalculateConversionFactor(EmissionRateUnits.GramPerSecond, ConcentrationUnits.MicrogramsPerCubicMetre))
        Assert.Equal(31688.08, ModelControlHelper.CalculateConversionFactor(EmissionRateUnits.TonnesPerYear, ConcentrationUnits.MicrogramsPerSquareMetre))
        Assert.Equal(1.0, ModelControlHelper.CalculateConversionFactor(EmissionRateUnits.OUVperSecond, ConcentrationUnits.OdourUnits))
        ' A mass rate against odour units gives 0, while an odour rate against odour units gives
        ' 1.
        Assert.Equal(0.0, ModelControlHelper.CalculateConversionFactor(EmissionRateUnits.KgPerHour, ConcentrationUnits.OdourUnits))
    End Sub

    <Fact>
    Public Sub EnumIsFoundByDescriptionOrByNameWithoutOne()
        ' SO2 is matched by its description and OdourUnits by the enum name, and an unknown text
        ' gives Nothing.
        Assert.Equal(PollutantType.SO2, EnumUtilities.GetEnumValueFromDescription(GetType(PollutantType), "SO2"))
        Assert.Equal(ConcentrationUnits.OdourUnits, EnumUtilities.GetEnumValueFromDescription(GetType(ConcentrationUnits), "OdourUnits"))
        Assert.Null(EnumUtilities.GetEnumValueFromDescription(GetType(PollutantType), "Radon"))
    End Sub
End Class
