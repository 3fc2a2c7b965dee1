Imports AvMath

Public Class AvMathTests

    <Fact>
    Public Sub Conversion_RoundsThroughIntegers()
        Assert.Equal(328, Conversion.MetersToFeet(100))
        Assert.Equal(305, Conversion.FeetToMeters(1000))
        Assert.Equal(54, Conversion.KMHToKT(100))
        Assert.Equal(185, Conversion.KTToKMH(100))
        ' 10 m/s is about 19.4 kt, kept as 19; 10 kt is about 5.1 m/s, kept as 5.
        Assert.Equal(19, Conversion.MPSToKT(10))
        Assert.Equal(5, Conversion.KTToMPS(10))
        Assert.Equal(1609.0F, Conversion.SMToMeters(1))
        ' 1609.4 m is cut to 1609 m, then 5279 whole feet.
        Assert.Equal(5279.0F / 5280, Conversion.MetersToSM(1609.4F))
        Assert.Equal(1013.2, Conversion.InchesToMillibars(29.92F), 1)
        Assert.Equal(29.92, Conversion.MillibarsToInches(1013.2F), 2)
        Assert.Equal(Math.PI, Conversion.LLDecimalToRadians(180), 6)
        Assert.Equal(90.0F, Conversion.LLRadiansToDecimal(Math.PI / 2), 4)
        Assert.Equal(10.0F, Conversion.KMToSM(Conversion.SMToKM(10)), 4)
        Assert.Equal(2.0F, Conversion.FeetToSM(Conversion.SMToFeet(2)))
    End Sub

    <Fact>
    Public Sub DirectionSpeed_ToVectorComponents()
        ' A wind from 270 gives a positive u and no v, and a wind from 360 gives a negative v.
        ' Both scale a speed of 10 to a magnitude of 5.148.
        Assert.Equal(5.148, DirectionFuncs.DirectionSpeed_to_UVector(270, 10), 6)
        Assert.Equal(0.0, DirectionFuncs.DirectionSpeed_to_VVector(270, 10), 6)
        Assert.Equal(-5.148, DirectionFuncs.DirectionSpeed_to_VVector(360, 10), 6)
    End Sub

    <Theory>
    <InlineData(45)>
    <InlineData(135)>
    <InlineData(225)>
    <InlineData(315)>
    <InlineData(270)>
    Public Sub UV_BackToDirectionSpeed_EachQuadrant(dir As Integer)
        Dim u = DirectionFuncs.DirectionSpeed_to_UVector(dir, 20)
        Dim v = DirectionFuncs.DirectionSpeed_to_VVector(dir, 20)
        ' Each direction must come back exactly, written as three digits, a comma and the speed.
        Assert.Equal(dir.ToString("000") & ",20", DirectionFuncs.UV_to_DirSpeedString(u, v))
    End Sub

    <Fact>
    Public Sub UV_JustWestOfNorth_StaysAtNorth()
        ' A magnitude of about 10 corresponds to speed 19. A direction a fraction of a degree west
        ' of north is written as 360, not 000 or 359.
        Assert.Equal("360,19", DirectionFuncs.UV_to_DirSpeedString(0.05, -10))
    End Sub

    <Fact>
    Public Sub UV_Calm_GivesDefaultDirection()
        ' With no wind, the direction is 225 and the speed is written as 00.
        Assert.Equal("225,00", DirectionFuncs.UV_to_DirSpeedString(0, 0))
    End Sub

    <Fact>
    Public Sub HeadingDiff_HasNoWrapAtNorth()
        ' The result is the plain difference 350 − 10 = 340, not the 20 degrees the short way
        ' round.
        Assert.Equal(340, DirectionFuncs.HeadingDiff(350, 10))
        Assert.Equal(20, DirectionFuncs.HeadingDiff(90, 110))
    End Sub
End Class
