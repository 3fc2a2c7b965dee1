Option Explicit On
''' <summary>
''' Some standard conversions. I got tired of doing these manually Constants, etc, etc
''' </summary>
''' <remarks></remarks>
Public Class Conversion

    ''' <summary>
    ''' Degrees to radians; 180 gives pi.
    ''' </summary>
    Public Shared Function LLDecimalToRadians(ByVal input As Single) As Double
        Return input * Math.PI / 180
    End Function
    ''' <summary>
    ''' The Double result is narrowed to Single on return, so precision beyond about seven digits is
    ''' lost.
    ''' </summary>
    Public Shared Function LLRadiansToDecimal(ByVal input As Double) As Single
        Return input * 180 / Math.PI
    End Function
    ''' <summary>
    ''' Convert inches to millibars
    ''' </summary>
    Public Shared Function InchesToMillibars(ByVal input As Single) As Single
        ' 33.864 millibars per inch of mercury; 29.92 gives about 1013.2.
        Return input * 33.864
    End Function
    Public Shared Function MillibarsToInches(ByVal input As Single) As Single
        Return input / 33.864
    End Function
    ''' <summary>
    ''' Converts meters to feet. Takes an integer
    ''' </summary>
    Public Shared Function MetersToFeet(ByVal input As Integer) As Integer
        ' The product is rounded back to Integer on return, with halves going to the even number,
        ' and a result beyond the Integer range throws an overflow. 100 gives 328.
        Return input * 3.2808
    End Function
    ''' <summary>
    ''' Converts feet to meters. Takes an integer
    ''' </summary>
    Public Shared Function FeetToMeters(ByVal input As Integer) As Integer
        ' Rounded to whole meters; 1000 gives 305.
        Return input / 3.2808
    End Function
    ''' <summary>
    ''' Converts kilometers per hour to knots
    ''' </summary>
    Public Shared Function KMHToKT(ByVal input As Integer) As Integer
        ' 100 km/h gives 53.96, returned as 54.
        Return input / 1.8532
    End Function
    ''' <summary>
    ''' Converts knots to kilometers per hour
    ''' </summary>
    Public Shared Function KTToKMH(ByVal input As Integer) As Integer
        Return input * 1.8532
    End Function
    ''' <summary>
    ''' Meters per second to knots
    ''' </summary>
    Public Shared Function MPSToKT(ByVal input As Integer) As Integer
        ' 10 m/s gives 19.44, returned as 19.
        Return input * 1.944
    End Function
    ''' <summary>
    ''' Knots to meters per second
    ''' </summary>
    Public Shared Function KTToMPS(ByVal input As Integer) As Integer
        Return input / 1.944
    End Function
    ''' <summary>
    ''' Converts kilometers to statute miles
    ''' </summary>
    Public Shared Function KMToSM(ByVal input As Single) As Single
        Return input / 1.6094
    End Function
    ''' <summary>
    ''' Converts statute miles to kilometers
    ''' </summary>
    Public Shared Function SMToKM(ByVal input As Single) As Single
        Return input * 1.6094
    End Function
    ''' <summary>
    ''' Converts meters to statute miles
    ''' </summary>
    Public Shared Function MetersToSM(ByVal input As Single) As Single
        ' The Single input is rounded to whole meters when passed to MetersToFeet, and the feet
        ' come back whole, so fractions are lost before dividing.
        Return MetersToFeet(input) / 5280
    End Function
    ''' <summary>
    ''' Converts statute miles to meters. Returns an integer
    ''' </summary>
    Public Shared Function SMToMeters(ByVal input As Single) As Single
        ' Goes through an Integer conversion, so the result is always a whole number of meters; 1
        ' gives 1609.
        Return FeetToMeters(input * 5280)
    End Function
    ''' <summary>
    ''' Converts feet to statute miles
    ''' </summary>
    Public Shared Function FeetToSM(ByVal input As Single) As Single
        Return input / 5280
    End Function
    ''' <summary>
    ''' Converts statute miles to feet
    ''' </summary>
    Public Shared Function SMToFeet(ByVal input As Single) As Single
        Return input * 5280
    End Function

End Class
