Option Explicit On
''' <summary>
''' Converts direction and speed to vector and vice versa with some simple
'''  shortcut functions as well
''' </summary>
''' <remarks></remarks>
Public Class DirectionFuncs
    ''' <summary>
    ''' Figure the difference between two direction readings.
    ''' </summary>
    Public Shared Function HeadingDiff(ByVal head1 As Integer, ByVal head2 As Integer)
        ' Result is the plain absolute difference with no wrap at north; 350 and 10 give 340.
        Dim shifted1, shifted2 As Integer
        shifted1 = head1 - 180
        shifted2 = head2 - 180
        Return Math.Abs(shifted1 - shifted2)
    End Function
    ''' <summary>
    ''' Converts a direction and speed pair for the purposes of getting the u
    '''  component of the vector in meters per second
    ''' </summary>
    Public Shared Function DirectionSpeed_to_UVector(ByVal dir As Integer, ByVal speed As Integer) As Double
        Dim rv As Double
        ' Speed is scaled by 0.5148 toward meters per second; the negated sine makes u the
        ' eastward part of wind coming from dir. 10 from 270 gives u = 5.148.
        rv = ((speed * 0.5148) * -Math.Sin(dir * (Math.PI / 180)))
        Return rv
    End Function
    ''' <summary>
    ''' Converts a direction and speed pair for the purposes of getting the v
    '''  component of the vector in meters per second
    ''' </summary>
    Public Shared Function DirectionSpeed_to_VVector(ByVal dir As Integer, ByVal speed As Integer) As Double
        Dim rv As Double
        ' The negated cosine gives the northward part; 10 from 360 gives v = -5.148.
        rv = ((speed * 0.5148) * -Math.Cos(dir * (Math.PI / 180)))
        Return rv
    End Function
    ''' <summary>
    ''' Takes (u,v) vector pair and converts it to a ddd,ss format string.
    ''' </summary>
    Public Shared Function UV_to_DirSpeedString(ByVal diru As Double, ByVal dirv As Double) As String
        Dim rv As String = Nothing
        Try
            ' Zeros become 0.01 so every pair falls into one sign branch; a calm 0,0 returns
            ' "225,00".
            If diru = 0 Then diru = 0.01
            If dirv = 0 Then dirv = 0.01
            Dim dir As Double
            ' Each quadrant branch turns Atan2 of the absolute values into the compass direction
            ' the wind comes from, and the guards keep it from 0 to under 360.
            If diru < 0 Then
                If dirv < 0 Then
                    dir = Math.Abs(Math.Atan2(-Math.Abs(dirv), -Math.Abs(diru)) * 57.29578 - 180) - 90
                    If dir < 0 Then dir += 360
                    If dir > 359 Then dir -= 360
                    If dir > 179 Then
                        dir -= 180
                    Else
                        dir += 180
                    End If
                    If dir < 0 Then dir += 360
                    If dir > 359 Then dir -= 360
                Else
                    dir = Math.Abs(Math.Atan2(-Math.Abs(diru), -Math.Abs(dirv)) * 57.29578 + 90) - 90
                    If dir < 0 Then dir += 360
                    If dir > 359 Then dir -= 360
                    If dir > 179 Then
                        dir -= 180
                    Else
                        dir += 180
                    End If
                    If dir < 0 Then dir += 360
                    If dir > 359 Then dir -= 360
                End If
            Else
                If dirv < 0 Then
                    dir = Math.Abs(Math.Atan2(-Math.Abs(diru), -Math.Abs(dirv)) * 57.29578 + 90) - 90
                    If dir < 0 Then dir += 360
                    If dir >= 360 Then dir -= 360
                Else
                    dir = Math.Abs(Math.Atan2(-Math.Abs(dirv), -Math.Abs(diru)) * 57.29578 + 0) - 90
                    If dir < 0 Then dir += 360
                    If dir > 359 Then dir -= 360
                    If dir > 179 Then
                        dir -= 180
                    Else
                        dir += 180
                    End If
                    If dir < 0 Then dir += 360
                    If dir > 359 Then dir -= 360
                End If
            End If
            Dim speed As Double
            speed = Math.Sqrt(diru * diru + dirv * dirv)
            ' Dividing by 0.514444 returns knots; u 5.148 with v 0 gives "270,10".
            speed /= 0.514444
            ' Direction is padded to three digits and speed to at least two.
            rv = dir.ToString("000") & "," & speed.ToString("00")
        Catch ex As Exception

        End Try
        ' Nothing when any step above threw.
        Return rv
    End Function
End Class
