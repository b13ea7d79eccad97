''' <summary>
''' Lists the four NOx conversion methods chosen through NoxConversionInfo.NoxConversionType.
''' </summary>
Public Enum NoxConversionTypes
    FullConversion
    PartialConversionMethod
    SeasonLosKeyword
    SeasonHourKeyword
End Enum
