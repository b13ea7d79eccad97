''' <summary>
''' Holds one particle fraction's number, mass fraction, size and density; the copy constructor
''' copies all four values, so changing the copy leaves the source unchanged.
''' </summary>
Public Class GravitationalSetting

    Public Sub New()

    End Sub
    Public Sub New(other As GravitationalSetting)

        Me.FractionNumber = other.FractionNumber
        Me.MassFraction = other.MassFraction
        Me.ParticleSize = other.ParticleSize
        Me.ParticleDensity = other.ParticleDensity

    End Sub
    Public Property FractionNumber As Integer
    Public Property MassFraction As Double
    Public Property ParticleSize As Double
    Public Property ParticleDensity As Double

End Class
