' Computes spoke-wheel quantities: the length of a spoke from rim, flange and hub measurements,
' its axial elasticity and stretch under tension, the wheel's torsional stiffness, the hub's
' center-to-flange distance and the rim diameter. The methods share the Error_Code field. Each
' calculation does its work only while Error_Code is zero, so the first failure makes every later
' call return 0 until the caller clears it. Results chain through parameters: CenterToFlange can
' feed SpokeLength, SpokeLength feeds TorsionalElasticity, and that feeds SpokeStretch and
' TorsionalStiffness. SpokeHoleDiameter, AsymmetricalOffset and ModulusOfElasticity must be set
' before the methods that read them.
Option Explicit On 
Option Strict On
Friend Class Calculations
    Friend SpokeHoleDiameter As Double
    Friend AsymmetricalOffset As Double
    Friend ModulusOfElasticity As Double
    ''' <summary>
    ''' Zero means no error. Any other value makes every calculation skip its work and return 0.
    ''' Nothing in this class sets it back to zero.
    ''' </summary>
    Friend Error_Code As Long
    Private Const _PI = 3.14159265358979
    ''' <summary>
    ''' Divides tension by elasticity. For example, 1000 / 250 gives 4. A zero elasticity sets 99006
    ''' instead of dividing.
    ''' </summary>
    Friend Function SpokeStretch(ByVal SpokeTension As Double, ByVal TorsionalElasticity As Double) As Double
        Try
            If Error_Code = 0 Then
                If TorsionalElasticity = 0 Then
                    Error_Code = 99006
                Else
                    SpokeStretch = SpokeTension / TorsionalElasticity
                End If
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function
    Friend Function SpokeLength(ByVal RimDiameter As Double, ByVal FlangeDiameter As Double, ByVal CenterToFlange As Double, ByVal LacingPattern As Double, ByVal SpokeCount As Integer) As Double
        Try
            If Error_Code = 0 Then
                ' A zero spoke count would divide by zero in the cosine angle below.
                If SpokeCount = 0 Then
                    Error_Code = 99001
                ElseIf RimDiameter = 0 Then
                    ' A zero rim diameter returns 0 without raising an error.
                    Error_Code = 0
                ElseIf FlangeDiameter >= RimDiameter Then
                    Error_Code = 99002
                ElseIf CenterToFlange < 0 Then
                    ' A negative distance is reported as 99007 when an asymmetrical offset is set,
                    ' and as 99003 otherwise.
                    If AsymmetricalOffset = 0 Then
                        Error_Code = 99003
                    Else
                        Error_Code = 99007
                    End If
                Else
                    ' Uses the law of cosines between a rim hole at radius Rim/2 and a flange hole
                    ' at radius Flange/2, offset sideways by CenterToFlange, at an angle of
                    ' 4π·cross/count. Half the spoke hole is then subtracted. Example: rim 600,
                    ' flange 40, offset 35, cross 3, 36 spokes gives angle π/3 and cos 0.5. That
                    ' is sqrt(90000+400+1225−6000) ≈ 292.6, minus hole/2.
                    SpokeLength = Math.Sqrt((RimDiameter / 2) ^ 2 + (FlangeDiameter / 2) ^ 2 + CenterToFlange ^ 2 - RimDiameter * FlangeDiameter / 2 * Math.Cos(4 * _PI * LacingPattern / SpokeCount)) - SpokeHoleDiameter / 2
                End If
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function
    Friend Function TorsionalElasticity(ByVal SpokeLength As Double, ByVal SpokeDiameter As Double) As Double
        Try
            If Error_Code = 0 Then
                If SpokeLength = 0 Then
                    Error_Code = 99005
                Else
                    ' Cross-section area π(d/2)² times the modulus, over the length. Example: d 2,
                    ' E 210000, length 290 gives ≈ 2275.
                    TorsionalElasticity = _PI * (SpokeDiameter / 2) ^ 2 * ModulusOfElasticity / SpokeLength
                End If
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function
    Friend Function TorsionalStiffness(ByVal FlangeDiameter As Double, ByVal LacingPattern As Double, ByVal SpokeCount As Integer, ByVal TorsionalElasticity As Double) As Double
        Try
            If Error_Code = 0 Then
                ' Uses the same angle as SpokeLength. The sine turns negative once the angle
                ' passes π, that is, when the cross count exceeds a quarter of the spoke count.
                TorsionalStiffness = (FlangeDiameter / 2) * Math.Sin((4 * _PI) * LacingPattern / SpokeCount) * _PI / 180 * (SpokeCount / 2) * (FlangeDiameter / 2) * TorsionalElasticity / 1000
                If TorsionalStiffness < 0 Then 'Lacing pattern is to high or flange is to large
                    ' Example: 36 spokes at cross 10 gives an angle of 10π/9, a negative sine, so
                    ' the result is clamped to 0 and 99008 is set.
                    TorsionalStiffness = 0
                    Error_Code = 99008
                End If
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function
    Friend Function CenterToFlange(ByVal rOverLocknuts As Double, ByVal rLocknutToFlange As Double) As Double
        Try
            If Error_Code = 0 Then
                If rLocknutToFlange > rOverLocknuts / 2 Then
                    Error_Code = 99003
                Else
                    ' Example: 100 over locknuts and 20 from locknut to flange gives 50 − 20 = 30.
                    CenterToFlange = rOverLocknuts / 2 - rLocknutToFlange
                End If
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function
    Friend Function RimDiameter(ByVal Measurement1 As Double, ByVal Measurement2 As Double, ByVal MeasurementMethodID As Integer) As Double
        Try
            If Error_Code = 0 Then
                ' Any other method ID leaves the result at 0 without setting an error.
                Select Case MeasurementMethodID
                    Case 0 'measured directly diameter
                        RimDiameter = ((Measurement1 + Measurement2) / 2)
                    Case 1
                        If Measurement2 / _PI < 2 * Measurement1 Then
                            Error_Code = 99004
                        Else
                            ' Measurement2 is turned into a diameter by dividing by π, then twice
                            ' Measurement1 is taken off. Example: 1900/π ≈ 604.8, minus 2×5, gives
                            ' 594.8. The guard above rejects a negative result with 99004.
                            RimDiameter = Measurement2 / _PI - 2 * Measurement1
                        End If
                    Case 2
                        If 2 * Measurement2 < Measurement1 Then
                            Error_Code = 99004
                        Else
                            ' Guarded above so the result cannot go negative. Example: 2×300 − 10
                            ' = 590.
                            RimDiameter = Measurement2 * 2 - Measurement1
                        End If
                End Select
            End If
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function
    ''' <summary>
    ''' Reads Error_Code without clearing it. Codes it does not know are shown as "Error: " followed
    ''' by the number.
    ''' </summary>
    Friend Function Error_Description() As String
        Try
            Select Case Error_Code
                Case 0
                    Error_Description = "No errors in calculations"
                Case 99001
                    Error_Description = "Spoke count is zero"
                Case 99002
                    Error_Description = "Rim smaller than flange diameter"
                Case 99003
                    Error_Description = "Center to flange less than zero"
                Case 99004
                    Error_Description = "Rim diameter less than zero"
                Case 99005
                    Error_Description = "Spoke length is zero"
                Case 99006
                    Error_Description = "Torsional elasticity is zero"
                Case 99007
                    Error_Description = "Asymmetrical offset is to large"
                Case 99008
                    Error_Description = "Lacing pattern will overlap the hub"
                Case Else
                    Error_Description = "Error: " & CStr(Error_Code)
            End Select
        Catch ex As Exception
            ErrorEx.Handler(ex, Err.Number, Err.Description, Err.Source)
        End Try
    End Function

End Class
