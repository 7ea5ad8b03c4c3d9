' Simulates a single-degree-of-freedom spring, mass and damper under a load, stepping through time
' with a linear-acceleration scheme and writing each step into a response table supplied by the
' caller. CalculateResponse drives the system with an interpolated load history and an
' elastic-perfectly-plastic spring that clamps at the compression and tension limits.
' CalculateForcingFunctionResponse applies a sine load with a purely elastic spring. Both fill the
' table row by row from the previous row, then record the spring force extremes and the peak
' ductility. Mass, stiffness and damping must be set before either run.
Imports Blast_analysis.MathFunctions
Friend Class cOscillator

    'Structural properties
    Private mvarMass As Double
    Private mvarStiffness As Double
    Private mvarDampingRatio As Double
    Private mvarDampingC As Double
    Private mvarPeriod As Double

    Private mvarElasticLoadLimitComp As Double
    Private mvarElasticLoadLimitTens As Double

    Private mvarRecordTmin As Double
    Private mvarResponse() As Double
    Private mvarRecordTmax As Double
    ''' <summary>
    ''' Load history read from row 1 on: column 1 holds ascending times and column 2 the force. Row
    ''' 0 is not read.
    ''' </summary>
    Private mLoadTimeHistory(,) As Double
    Private mvarTimestep As Double
    ''' <summary>
    ''' These flags are only ever set to True, so once a limit is reached they stay set for later
    ''' runs on the same object.
    ''' </summary>
    Private mHavePositiveYield As Boolean
    Private mHaveNegativeYield As Boolean
    Private mMaxSpringForce As Double
    Private mMinSpringForce As Double
    Private mTimeToMaxResponse As Double
    ''' <summary>
    ''' Column indices of the response table: time, applied force, acceleration, velocity,
    ''' displacement, plastic offset and spring force.
    ''' </summary>
    Private Const RA_T As Short = 1
    Private Const RA_FT As Short = 2
    Private Const RA_XA As Short = 3
    Private Const RA_XV As Short = 4
    Private Const RA_XD As Short = 5
    Private Const RA_XP As Short = 6
    Private Const RA_FS As Short = 7
    Private mMaxPlasticDisplacement As Double
    Private mMaxDuctility As Double

    Public ReadOnly Property Period() As Double
        Get
            Return mvarPeriod
        End Get

    End Property


    Public ReadOnly Property HavePositiveYield() As Boolean
        Get
            Return mHavePositiveYield
        End Get
    End Property

    Public ReadOnly Property HaveNegativeYield() As Boolean
        Get
            Return mHaveNegativeYield
        End Get
    End Property

    Public ReadOnly Property MaxSpringForce() As Double
        Get
            Return mMaxSpringForce
        End Get
    End Property

    Public ReadOnly Property MinSpringForce() As Double
        Get
            Return mMinSpringForce
        End Get
    End Property

    Public Property ElasticLoadLimitC() As Double
        Get
            Return mvarElasticLoadLimitComp
        End Get
        Set(ByVal Value As Double)
            mvarElasticLoadLimitComp = Value
        End Set
    End Property

    Public Property ElasticLoadLimitT() As Double
        Get
            Return mvarElasticLoadLimitTens
        End Get
        Set(ByVal Value As Double)
            mvarElasticLoadLimitTens = Value
        End Set
    End Property

    Public Property DampingC() As Double
        Get
            Return mvarDampingC
        End Get
        Set(ByVal Value As Double)
            mvarDampingC = Value
        End Set
    End Property

    Public Property DampingRatio() As Double
        Get
            Return mvarDampingRatio
        End Get
        Set(ByVal Value As Double)
            mvarDampingRatio = Value
            ' The coefficient is derived from mass and stiffness only at this moment, so set those
            ' first. Changing them afterwards leaves DampingC unchanged.
            mvarDampingC = DampingValue(mvarDampingRatio, mvarStiffness, mvarMass)
        End Set
    End Property

    Public Property Stiffness() As Double
        Get
            Return mvarStiffness
        End Get
        Set(ByVal Value As Double)
            mvarStiffness = Value
        End Set
    End Property

    Public Property mass() As Double
        Get
            Return mvarMass
        End Get
        Set(ByVal Value As Double)
            mvarMass = Value
        End Set
    End Property
    ''' <summary>
    ''' CalculateForcingFunctionResponse always overwrites this value. CalculateResponse keeps a
    ''' positive value and otherwise picks one, which then persists for later runs.
    ''' </summary>
    Public Property TimeStep() As Double
        Get
            Return mvarTimestep
        End Get
        Set(ByVal value As Double)
            mvarTimestep = value
        End Set
    End Property
    ''' <summary>
    ''' The assigned array must be a two-dimensional Double array, because it is stored directly in
    ''' a Double(,) field.
    ''' </summary>
    Public WriteOnly Property LoadTimeHistoryArray() As System.Array
        Set(ByVal valueIn As System.Array)
            mLoadTimeHistory = valueIn
        End Set
    End Property

    Public ReadOnly Property Ductility() As Double
        Get
            Return mMaxDuctility
        End Get
    End Property

    Public ReadOnly Property PlasticDisplacementMax() As Double
        Get
            Return mMaxPlasticDisplacement
        End Get
    End Property

    Sub New()
        Debug.Print("cOscillator initialized at " & Now)
    End Sub

    Public Sub CalculateForcingFunctionResponse(ByVal ForcingF As Double, ByVal ForcingT As Double, ByRef response(,) As Double)
        Dim t As Double
        Dim i As Integer
        Dim YieldForce As Double
        Dim ForcingOmega As Double
        Dim NaturalOmega As Double
        Dim TimeToSimulate As Double

        ' Example: stiffness 400 and mass 1 give a natural omega of 20 and a period of about 0.314
        ' s. A forcing period of 1 s then gives 3 s of simulation and a 0.012 s step, so the table
        ' has rows 0 to 250.
        ForcingOmega = (2 * Math.PI) / ForcingT
        NaturalOmega = Math.Sqrt(mvarStiffness / mvarMass)
        mvarPeriod = (2 * Math.PI) / NaturalOmega
        TimeToSimulate = Math.Max(mvarPeriod, ForcingT) * 3
        mvarTimestep = TimeToSimulate / 250

        ' Row 0 holds the at-rest initial state. Columns 1 to 10 exist, but only indices up to 7
        ' are written.
        ReDim response(CInt(TimeToSimulate / mvarTimestep), 10)


        For i = 1 To 10
            response(0, i) = 0
        Next
        response(0, RA_FT) = 0
        response(0, RA_XA) = 0

        For i = 1 To UBound(response)

            t = i * mvarTimestep
            response(i, RA_T) = t
            response(i, RA_FT) = ForcingF * Math.Sin(t * ForcingOmega)
            response(i, RA_XA) = AccelElastic(response(i, RA_FT), response(i - 1, RA_XD), response(i - 1, RA_XV), response(i - 1, RA_XA), response(i - 1, RA_XP))
            response(i, RA_XD) = Displacement(response(i - 1, RA_XD), response(i - 1, RA_XV), response(i - 1, RA_XA), response(i, RA_XA), mvarTimestep)
            response(i, RA_XV) = response(i - 1, RA_XV) + 0.5 * (response(i - 1, RA_XA) + response(i, RA_XA)) * mvarTimestep
            response(i, RA_XP) = response(i - 1, RA_XP)
            response(i, RA_FS) = mvarStiffness * (response(i, RA_XD) - response(i - 1, RA_XP))
            YieldForce = response(i, RA_FS)

            If (YieldForce >= mvarElasticLoadLimitComp) Or (YieldForce <= mvarElasticLoadLimitTens) Then
                'NO CORRECT
            End If

        Next i

        ' Extremes are taken from row 1 to the last row, which leaves out the zeroed initial row.
        mMaxSpringForce = gMaximumArrayValue(response, RA_FS, 1, UBound(response))
        mMinSpringForce = gMinimumArrayValue(response, RA_FS, 1, UBound(response))

        Call GetDuctility(response)

    End Sub
    Public Sub CalculateResponse(ByRef response(,) As Double)

        Dim i As Integer
        Dim t As Double
        Dim YieldForce As Double

        Dim NaturalOmega As Double

        Dim stepbytime As Double
        Dim stepbyperiod As Double
        Dim TimeToSimulate As Double


        'NaturalFrequency
        NaturalOmega = Math.Sqrt(mvarStiffness / mvarMass)
        'Period of free vibration as function of frequency
        mvarPeriod = (2 * 3.14159) / NaturalOmega
        'Choose the time step if none was given
        If mvarTimestep > 0 Then
        Else
            stepbytime = mLoadTimeHistory(UBound(mLoadTimeHistory), RA_T) / 20
            stepbyperiod = mvarPeriod / 20
            mvarTimestep = Math.Min(stepbytime, stepbyperiod)
        End If
        ' The run covers twice the longer of the load duration and the period. Continuing the
        ' example, 0.4 s at a 0.0025 s step gives rows 0 to 160.
        TimeToSimulate = Math.Max(2 * mLoadTimeHistory(UBound(mLoadTimeHistory), RA_T), 2 * mvarPeriod)
        ReDim response(CInt(TimeToSimulate / mvarTimestep), 10)


        For i = 1 To 10
            response(0, i) = 0
        Next
        response(0, RA_FT) = GetPtByArray(0, mLoadTimeHistory)
        ' At rest neither the spring nor the damper carries force, so the initial acceleration is
        ' just the load at time zero divided by mass.
        response(0, RA_XA) = GetPtByArray(0, mLoadTimeHistory) / mvarMass
        For i = 1 To UBound(response)

            t = i * mvarTimestep
            response(i, RA_T) = t
            response(i, RA_FT) = GetPtByArray(t, mLoadTimeHistory)

            ' Each step first assumes the spring stays elastic, measuring its force from the
            ' previous plastic offset. The step is redone only if that force reaches a limit.
            response(i, RA_XA) = AccelElastic(response(i, RA_FT), response(i - 1, RA_XD), response(i - 1, RA_XV), response(i - 1, RA_XA), response(i - 1, RA_XP))
            response(i, RA_XD) = Displacement(response(i - 1, RA_XD), response(i - 1, RA_XV), response(i - 1, RA_XA), response(i, RA_XA), mvarTimestep)
            response(i, RA_XV) = response(i - 1, RA_XV) + 0.5 * (response(i - 1, RA_XA) + response(i, RA_XA)) * mvarTimestep
            response(i, RA_XP) = response(i - 1, RA_XP)
            response(i, RA_FS) = mvarStiffness * (response(i, RA_XD) - response(i - 1, RA_XP))
            YieldForce = response(i, RA_FS)

            ' The tension limit is tested with <=, so it has to be the lower (negative) bound for
            ' the two limits to enclose the elastic range.
            If (YieldForce >= mvarElasticLoadLimitComp) Or (YieldForce <= mvarElasticLoadLimitTens) Then
                If YieldForce >= mvarElasticLoadLimitComp Then
                    response(i, RA_FS) = mvarElasticLoadLimitComp
                    ' With the spring force fixed at the limit, acceleration is recomputed against
                    ' a constant resistance instead of stiffness.
                    response(i, RA_XA) = AccelPlastic(response(i, RA_FT), response(i - 1, RA_XD), response(i - 1, RA_XV), response(i - 1, RA_XA), mvarElasticLoadLimitComp)
                    mHavePositiveYield = True
                ElseIf YieldForce <= mvarElasticLoadLimitTens Then
                    response(i, RA_FS) = mvarElasticLoadLimitTens
                    response(i, RA_XA) = AccelPlastic(response(i, RA_FT), response(i - 1, RA_XD), response(i - 1, RA_XV), response(i - 1, RA_XA), mvarElasticLoadLimitTens)
                    mHaveNegativeYield = True
                End If
                'recalc displacment and velocity at i
                'Here we assume that the spring has not yet reverted to an elastic state
                'when testing for additional yield force (reversal past the pull-down force in response record)
                response(i, RA_XD) = Displacement(response(i - 1, RA_XD), response(i - 1, RA_XV), response(i - 1, RA_XA), response(i, RA_XA), mvarTimestep)
                ' The new permanent set is the displacement minus its elastic part (force divided
                ' by stiffness), so the next elastic step measures from this shifted origin.
                ' Example: displacement 0.3, limit 100 and stiffness 400 give an offset of 0.05.
                response(i, RA_XP) = response(i, RA_XD) - response(i, RA_FS) / mvarStiffness
                response(i, RA_XV) = response(i - 1, RA_XV) + 0.5 * (response(i - 1, RA_XA) + response(i, RA_XA)) * mvarTimestep
            End If

        Next i

        mMaxSpringForce = gMaximumArrayValue(response, RA_FS, 1, UBound(response))
        mMinSpringForce = gMinimumArrayValue(response, RA_FS, 1, UBound(response))

        Call GetDuctility(response)

    End Sub
    ''' <summary>
    ''' Returns the first force for times before the first row and the last force for times after
    ''' the last row, and otherwise interpolates within the bracketing pair. Example: rows (0, 0)
    ''' and (0.01, 100) give 50 at t = 0.005. With fewer than two data rows the loop never runs and
    ''' the result is 0.
    ''' </summary>
    Private Function GetPtByArray(ByRef ts As Double, ByRef v As Double(,)) As Double
        'Takes time series array v and returns interpolated value for t
        ' used for times between data points
        Dim i As Short
        Dim c0 As Short
        Dim c1 As Short
        Dim t As Double

        t = ts

        c0 = 1
        c1 = UBound(v) - 1
        For i = c0 To c1
            If t < (v(1, 1)) Then
                GetPtByArray = v(1, 2)
                Exit For
            ElseIf (t >= v(i, 1)) And (t <= v(i + 1, 1)) Then
                GetPtByArray = LinearInterp(v(i, 1), v(i, 2), v(i + 1, 1), v(i + 1, 2), t)
            ElseIf t > v(UBound(v), 1) Then
                GetPtByArray = v(UBound(v), 2)
            End If
        Next i

    End Function
    ''' <summary>
    ''' Only descending motion sets a flag: 3 while the motion is still within twice the elastic
    ''' displacement below the peak, and 2 once it is past that. Any other case returns the default
    ''' 0. Example: a peak of 10 and an elastic displacement of 1 give 3 at 9 and 2 at 7.
    ''' </summary>
    Public Function DispFlag(ByRef Y As Double, ByRef y_1 As Double, ByRef Ymax As Double, ByRef yel As Double) As Double

        'Description
        '* Returns numbered flag indicating current state of motion
        '*    0     No movement
        '*    1     Movement upward
        '*    2     Movement downward
        '*    3     Rebound - or upward movement at any point in time
        'Parameters
        '* Current Y value (output of displacement function)
        '* Last Y value
        '* Maximum Y value in motion (peak of upward or downward movement prior to start of rebound)
        '* Elastic displacement allowed in either direction from maximum value

        'Assumptions
        '* For the spring to be in tension, it must first be in compression.  Thus, the way is prepared
        '*  to adaptation to shear.  The enabling assumption is that shear resistance will work in either
        '*  direction

        If Y < y_1 Then
            'Descending
            If Y > Ymax - 2 * yel Then
                DispFlag = 3
            Else
                DispFlag = 2
            End If
        End If

    End Function
    ''' <summary>
    ''' Solves mass times acceleration, plus damping times velocity, plus stiffness times
    ''' (displacement minus plastic offset), equal to the load. The new velocity and displacement
    ''' are first written in their linear-acceleration forms. The new-acceleration terms then
    ''' collect into kstar, and the known terms into p1 and P2.
    ''' </summary>
    Public Function AccelElastic(ByRef Pt As Double, ByRef X As Double, ByRef xdot As Double, ByRef x2dot As Double, ByRef xplastic As Double) As Double

        Dim m As Double
        Dim c As Double
        Dim K As Double
        Dim dt As Double
        Dim p1 As Double
        Dim P2 As Double
        Dim kstar As Double

        m = mvarMass
        c = mvarDampingC
        K = mvarStiffness
        dt = mvarTimestep

        'C*(xm-1dot+dt * 2m-1dot / 2)
        p1 = c * (xdot + dt * x2dot / 2)

        'K*(xm-1 + dt * xm-1dot + dt ^2 * xm-1dot2/3 - xplastic
        P2 = K * (X + xdot * dt + dt ^ 2 * x2dot / 3 - xplastic)

        'Kstar = m + c*dt/2 + k*dt^2/6
        kstar = m + c * dt / 2 + K * dt ^ 2 / 6


        AccelElastic = (Pt - p1 - P2) / kstar

    End Function
    ''' <summary>
    ''' Same solution with the spring force held at Rs, so the stiffness term drops out of kstar and
    ''' Rs replaces P2.
    ''' </summary>
    Public Function AccelPlastic(ByRef Pt As Double, ByRef X As Double, ByRef xdot As Double, ByRef x2dot As Double, ByRef Rs As Double) As Double

        Dim m As Double
        Dim c As Double
        Dim K As Double
        Dim dt As Double
        Dim p1 As Double
        Dim kstar As Double

        m = mvarMass
        c = mvarDampingC
        K = mvarStiffness
        dt = mvarTimestep

        'C*(xm-1dot+dt * 2m-1dot / 2)
        p1 = c * (xdot + dt * x2dot / 2)

        'Kstar = m + c*dt/2
        kstar = m + c * dt / 2

        AccelPlastic = (Pt - p1 - Rs) / kstar
    End Function

    Private Function DampingValue(ByRef damping_ratio As Double, ByRef k As Double, ByRef mass As Double) As Double
        ' Example: damping ratio 0.05, stiffness 400 and mass 1 give 2 × 0.05 × 20 = 2.
        DampingValue = (2 * damping_ratio * Math.Sqrt(k * mass))
    End Function
    Private Function Displacement(ByRef Xm As Double, ByRef Xdotm As Double, ByRef X2dotm As Double, ByRef X2dotn As Double, ByRef dt As Double) As Double
        'Displaced from following formula using acceleration determined for Xn instead of Xm
        'Displacement(Xn) = Displacement(Xm) + Velocity(Xm) * dt + (acceleration(Xm)/3 + acceleration(Xn)/6)*dt^2

        Displacement = Xm + Xdotm * dt + (X2dotm / 3 + X2dotn / 6) * dt ^ 2

    End Function
    ''' <summary>
    ''' Ductility is the peak displacement divided by the elastic limit displacement in each
    ''' direction, keeping the larger magnitude, and row 0 is included. Example: a compression limit
    ''' of 100 with stiffness 400 gives 0.25, so a peak of 0.75 gives 3. A zero limit or stiffness
    ''' gives an infinite or undefined ratio.
    ''' </summary>
    Private Sub GetDuctility(ByRef response(,) As Double)

        Dim maxDisp As Double
        Dim minDisp As Double
        Dim lowerBound As Integer
        Dim upperBound As Integer
        Dim posUnitDisp As Double
        Dim negUnitDisp As Double
        Dim negDuctility As Double
        Dim posDuctility As Double

        lowerBound = LBound(response)
        upperBound = UBound(response)
        maxDisp = gMaximumArrayValue(response, RA_XD, lowerBound, upperBound)
        minDisp = gMinimumArrayValue(response, RA_XD, lowerBound, upperBound)

        posUnitDisp = mvarElasticLoadLimitComp / mvarStiffness
        negUnitDisp = mvarElasticLoadLimitTens / mvarStiffness

        negDuctility = minDisp / negUnitDisp
        posDuctility = maxDisp / posUnitDisp

        mMaxDuctility = Math.Max(Math.Abs(posDuctility), Math.Abs(negDuctility))

    End Sub

End Class
