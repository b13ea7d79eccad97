''' <summary>
''' Declares public module-level fields with no initialization or logic; ShortAvgT holds nine
''' Integers (0–8) and LongAvgT three Strings.
''' </summary>
Module Module_AUSMOD
    Public ShortAvgT(8) As Integer
    Public LongAvgT(2) As String
    Public Title1, Title2 As Object, ModelOutput, Depleation, Terrain As String
    Public EmiFac As Double
    Public EmiLbl, Conlbl, Deplbl, BGUnits, EType As String

End Module
