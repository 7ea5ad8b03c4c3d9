#Const DEBUG = True

''' <summary>
''' Single-degree-of-freedom oscillator with separate compression and tension yield limits and no
''' stiffness once yielded. Each Calculate method sizes and fills the array it is given and updates
''' the peak spring forces, ductility and yield flags.
''' </summary>
Friend Class cOscillatorASCE
    ' Represents a cOscillatorASCE.

    Private mvarMass As Double  ' microseconds
    Private mvarStiffness As Double ' bars/microsecond
    Private mvarDampingRatio As Double ' dimensionless percent of critical
    Private mvarDampingC As Double ' bars
    Private mvarPeriod As Double ' microseconds
    Private mvarElasticLoadLimitComp As Double ' bars
    Private mvarElasticLoadLimitTens As Double ' bars
    Private mvarRecordTmin As Double
    Private mvarResponse As Double(,)
    Private mvarRecordTmax As Double
    Private mLoadTimeHistory As Double(,)
    Private mDeltaT As Double
    ''' <summary>
    ''' Set only to True inside the calculation loops and never cleared, so once set they stay True
    ''' through later calculations on the same object.
    ''' </summary>
    Private mHavePositiveYield As Boolean
    Private mHaveNegativeYield As Boolean
    Private mMaxSpringForce As Double
    Private mMinSpringForce As Double
    Private mTimeToMaxResponse As Double
    Private Const RA_T As Short = 1
    Private Const RA_FT As Short = 2
    Private Const RA_XA As Short = 3
    Private Const RA_XV As Short = 4
    Private Const RA_XD As Short = 5
    Private Const RA_XP As Short = 6
    Private Const RA_FS As Short = 7
    Private mMaxPlasticDisplacement As Double
    Private mMaxDuctility As Double
    Private mForcingF As Double
    Private mForcingT As Double
    Private mForcing_w As Double


    Public Sub New()
        ' Initialize a cOscillatorASCE object

        Debug.Print("cOscillatorASCE initialized at " & Now)
    End Sub

    Public ReadOnly Property Period() As Double
        ' Returns Oscillator Period in microseconds
        Get
            Period = mvarPeriod
        End Get
    End Property

    Public ReadOnly Property HavePositiveYield() As Boolean
        Get
            HavePositiveYield = mHavePositiveYield
        End Get
    End Property

    Public ReadOnly Property HaveNegativeYield() As Boolean
        Get
            HaveNegativeYield = mHaveNegativeYield
        End Get
    End Property

    Public ReadOnly Property MaxSpringForce() As Double
        Get
            MaxSpringForce = mMaxSpringForce
        End Get
    End Property

    Public ReadOnly Property MinSpringForce() As Double
        Get
            MinSpringForce = mMinSpringForce
        End Get
    End Property

    Public Property ElasticLoadLimitC() As Double
    '(in compression) of pressure in bar
        Get
            ElasticLoadLimitC = mvarElasticLoadLimitComp
        End Get
        Set(ByVal Value As Double)
            mvarElasticLoadLimitComp = Value

        End Set
    End Property

    Public Property ElasticLoadLimitT() As Double
        '(in tension) of pressure in bar
        ' This is seldom ever different than ELLC
        Get
            ElasticLoadLimitT = mvarElasticLoadLimitTens
        End Get
        Set(ByVal Value As Double)
            mvarElasticLoadLimitTens = Value

        End Set
    End Property


    Public Property DampingC() As Double
        ' Propery for damping expressed in bars
        Get
            DampingC = mvarDampingC
        End Get
        Set(ByVal Value As Double)
            mvarDampingC = Value

        End Set
    End Property

    Public Property DampingRatio() As Double
        'Property for Damping expressed as a ratio of critical
        '     damping, dimensionless
        '     This is referred to interchangably as "percent of critical"
        Get
            DampingRatio = mvarDampingRatio
        End Get
        Set(ByVal Value As Double)
            mvarDampingRatio = Value
            ' DampingC is computed from the stiffness and mass current when this is set, so
            ' Stiffness and mass must be set first; later changes to them do not update DampingC,
            ' and setting DampingC does not update DampingRatio. The ratio is a fraction: 0.05
            ' with k = 0.01 and m = 100 gives c = 2 * 0.05 * 1 = 0.1.
            mvarDampingC = DampingValue(mvarDampingRatio, _
                mvarStiffness, mvarMass)

        End Set
    End Property


    Public Property Stiffness() As Double
        ' Propery for stiffness expressed in bars per microsecond
        Get
            Stiffness = mvarStiffness
        End Get
        Set(ByVal Value As Double)
            mvarStiffness = Value

        End Set
    End Property

    Public Property mass() As Double
        ' Propery for mass of the oscillator in microseconds
        Get
            mass = mvarMass
        End Get
        Set(ByVal Value As Double)
            mvarMass = Value

        End Set
    End Property

    Public Property TimeStep() As Double
        ' Propery for response time used in response analysis (seconds)
        Get
            TimeStep = mDeltaT
        End Get
        Set(ByVal Value As Double)
            mDeltaT = Value

        End Set
    End Property


    ''' <summary>
    ''' Rows from 1 hold time in column 1, ascending, and load in column 2. Any Array other than a
    ''' Double(,) fails on assignment.
    ''' </summary>
    Public WriteOnly Property LoadTimeHistoryArray As Array
        ' Sets property with a 2-D array dimensioned (n, 2) containing the tx load
        '     time history of the base loading
        Set(value As Array)
            mLoadTimeHistory = value
        End Set
    End Property

    Public ReadOnly Property Ductility() As Double
        ' Retrieves the "Ductility" of the oscillator given its maximum plastic displacement.
        Get
            Ductility = mMaxDuctility
        End Get
    End Property

    Public ReadOnly Property PlasticDisplacementMax() As Double
        ' Retrieves maximum plastic displacement of spring
        Get
            PlasticDisplacementMax = mMaxPlasticDisplacement
        End Get
    End Property

    ''' <summary>
    ''' Rows are read from 1 and column 1 times must ascend. Times before the first row return its
    ''' value and times after the last return the last value. With an upper bound below 2 the loop
    ''' never runs and 0 is returned; the Short index limits the upper bound to 32767.
    ''' </summary>
    Private Function GetPtByArray(ByRef ts As Double, _
                                  ByRef v As Double(,)) As Double

        ' Uses MathFunctions.Linear Interp to extract a value from a L-T data array at
        '   time ts
        ' array dimensioned as v(n, 2). v(i, 1) is time and v(i, 2) is the value to be interpolated

        Dim i As Short
        Dim value, ta As Double

        ta = ts

        ' Find the right interval for this forcing function time
        '
        For i = 1 To UBound(v) - 1
            If ta < v(1, 1) Then
                value = v(1, 2)
                Exit For
            ElseIf ta >= v(i, 1) And ta <= v(i + 1, 1) Then
                value = MathFunctions.LinearInterp(v(i, 1), v(i, 2), v(i + 1, 1), v(i + 1, 2), ta)
                Exit For
            ElseIf ta > v(UBound(v), 1) Then
                'Not within bounds: Return the last value
                value = v(UBound(v), 2)
            End If
        Next i

        GetPtByArray = value

    End Function


    ''' <summary>
    ''' Needs mass, Stiffness, both load limits, damping and LoadTimeHistoryArray set first. Fills
    ''' response by the RA_ columns: 1 time, 2 load, 3 acceleration, 4 velocity, 5 displacement, 6
    ''' plastic displacement, 7 spring force; columns 8 to 10 and column 0 stay 0.
    ''' </summary>
    Public Sub CalculateResponse(ByRef response As Double(,))
        'Begin Dim statements
        Dim au As Double
        Dim au_n1 As Double
        Dim deltaP As Double
        Dim xudotdot As Double
        Dim deltaXu As Double
        Dim i_c As Double
        Dim i_e As Double
        Dim Fs_n As Double
        Dim P_n1 As Double
        Dim i As Integer
        Dim KU As Double
        Dim CurrentSpringCondition As Short
        Dim NextSpringCondition As Short
        Dim Ke As Double
        Dim i_g As Double
        Dim i_h As Double
        Dim i_i As Double
        Dim w As Double
        Dim Fs_n1 As Double
        Dim knew As Double
        Dim fnew As Double
        Dim xudot As Double
        Dim xup_n As Double
        Dim vnew As Double
        Dim vnew_n1 As Double
        Dim Xu_n As Double
        Dim xu_n1 As Double
        Dim Xpnew As Double
        Dim Xpnew_n1 As Double
        Dim NewSpringCondition As Short
        'End Dim statements
        '

        ' Calculate the time-step and period based on the highest (currently) ELLC
        '
        w = Math.Sqrt(mvarStiffness / mvarMass)
        ' 6.28318 stands in for 2 * pi here, while CalculateForcingFunctionResponse uses Math.PI,
        ' so Period differs slightly between the two.
        mvarPeriod = 6.28318 / w
        ' mDeltaT is kept between calls, and CalculateForcingFunctionResponse overwrites it with
        ' its own step, so a later call here reuses whatever step was left unless TimeStep is set
        ' back to zero first.
        If mDeltaT > 0 Then
            ' Time increment was set earlier. Don't set it here

        Else
            ' Set time increment initially in accordance with period (Simulation must be completed in at least 20 time-steps)
            i_c = mLoadTimeHistory(UBound(mLoadTimeHistory), 1) / 20
            ' Both the load duration and one period span at least 20 steps. Example: load ending
            ' at 2000 with period 500 gives min(100, 25) = 25.
            i_e = (mvarPeriod) / 20
            mDeltaT = Math.Min(i_c, i_e)

        End If

        ' Determine the later of 2 times the loading or 2 times the response period
        i_g = 2 * mLoadTimeHistory(UBound(mLoadTimeHistory), 1)
        i_h = 2 * mvarPeriod
        ' With those numbers the run lasts max(4000, 1000) = 4000, so ReDim gives rows 0 to 160; a
        ' fractional bound is rounded to the nearest integer, ties to even.
        i_i = Math.Max(i_g, i_h)

        ' Allocate space for response array (currently only 1 oscillator)
        ReDim response(i_i / mDeltaT, 10)
        ' Give the response array its intial value
        For i = 1 To 10
            response(0, i) = 0.0#
        Next i
        fnew = mvarElasticLoadLimitTens
        knew = mvarElasticLoadLimitComp
        KU = mvarStiffness
        ' Xpnew and vnew bound the elastic band: leaving it above vnew yields in compression,
        ' below Xpnew yields in tension. The tension limit is used with its sign, so with a
        ' positive ElasticLoadLimitT any displacement below fnew/KU, including the start, already
        ' counts as tension yield.
        Xpnew = fnew / KU
        vnew = knew / KU
        CurrentSpringCondition = 0
        Xu_n = 0.0#
        xudot = 0.0#
        ' The oscillator starts at rest with no spring force, so the load alone drives the first
        ' acceleration.
        au = (GetPtByArray(0, mLoadTimeHistory)) / (mvarMass)

        ' Initialize initial acceleration
        '
        response(0, RA_XA) = au

        ' Initialize initial force
        '
        response(0, RA_FT) = GetPtByArray(response(0, RA_T), mLoadTimeHistory)

        ' Initialize plastic displacement for time zero
        response(0, RA_XP) = 0.0#

        ' Loop thru all times upto new end time (Loading was extended above to the maximum response time)
        For i = 0 To UBound(response) - 1

            response(i, RA_T) = i * mDeltaT
            ' Must be written before EffectiveForce, which subtracts this load from the load at i
            ' + 1.
            response(i, RA_FT) = GetPtByArray(response(i, RA_T), mLoadTimeHistory)

            '  Set up effective stiffness
            '
            Ke = EffectiveStiffness(CurrentSpringCondition)

            'call EffectiveForce to get effective load
            '
            deltaP = EffectiveForce(i, response)

            ' Calculate delta-x-u = deltaP/Ke
            '
            deltaXu = deltaP / Ke

            Xu_n = response(i, RA_XD)
            xudot = response(i, RA_XV)
            ' xudotdot holds the velocity increment over the step, not an acceleration, and xup_n
            ' is stored as the velocity of row i + 1. The 3/dt and dt/2 factors belong to the
            ' incremental linear-acceleration step and must stay matched with EffectiveStiffness
            ' and EffectiveForce.
            xudotdot = 3.0 / mDeltaT * deltaXu - 3 * response(i, RA_XV) - mDeltaT / 2 * response(i, RA_XA)

            xu_n1 = Xu_n + deltaXu
            xup_n = xudot + xudotdot
            If i > 0 Then

                ' Set the value of the plastic displacement

                If (CurrentSpringCondition = -1) Then
                    ' Yield in compression
                    mHavePositiveYield = True
                    ' Compression plastic displacement is taken as displacement beyond knew/KU,
                    ' while tension accumulates increments; both use the state left by the
                    ' previous step, so row i shows the condition entered at the end of step i -
                    ' 1.
                    response(i, RA_XP) = Xu_n - knew / KU

                ElseIf (CurrentSpringCondition = 1) Then
                    'Yield in Tension
                    mHaveNegativeYield = True
                    response(i, RA_XP) = response(i - 1, RA_XP) + deltaXu

                Else
                    ' Stay at the last state
                    response(i, RA_XP) = response(i - 1, RA_XP)
                End If
            End If

            ' Step 1: Define state of new displacement
            '       1 = NEW state is No Yield and Plastic Curve is Zero
            '       2, 3 = NEW state is on an unloading leg
            '       5 = NEW state is yielded in compression
            '       6 = NEW State is yielded in tension
            '       4 = NEW state is an unchanged (elastic) state
            If ((CurrentSpringCondition < 0) And (xup_n < 0.0#)) Then
                ' Check to see if xup_n < 0 when system is yielded in compression
                NewSpringCondition = 1 '' No plastic deformation

            ElseIf (CurrentSpringCondition < 0) Then
                 ' See if system is on unloading leg
                 NewSpringCondition = 2
            ElseIf ((CurrentSpringCondition > 0) And (xup_n > 0.0#)) Then
                ' Check to see if xup_n > 0 when system is yielded in tension
                NewSpringCondition = 1 '' No plastic deformation

            ElseIf (CurrentSpringCondition > 0) Then
                 ' See if system is on unloading leg
                 NewSpringCondition = 3
            ElseIf (xu_n1 > vnew) Then
                ' System new response state = yielded in compression
                NewSpringCondition = 5
            ElseIf (xu_n1 < Xpnew) Then
                '  system new response state = yielded in tension
                NewSpringCondition = 6
            Else
                ' system No new response state = An unchanged elastic state
                NewSpringCondition = 4
            End If

            ' Step 2: State of displacement from t to t+1
            'If NextSpringCondition < 0 = Yielded in compression
            'If NextSpringCondition > 0 = Yielded in tension
            'an 0 = elastic
            If ((NewSpringCondition = 2) Or (NewSpringCondition = 3)) Then
                ' Keep the current condition
                NextSpringCondition = CurrentSpringCondition
            ElseIf (NewSpringCondition = 5) Then
                ' have yielded in compression
                NextSpringCondition = -1
            ElseIf (NewSpringCondition = 6) Then
                'have yielded in tension
                NextSpringCondition = 1
            Else
                ' elastic
                NextSpringCondition = 0
            End If

            ' Step 3: Set the new yield displacement limits
            If ((NewSpringCondition = 2) Or (NewSpringCondition = 5)) Then
                ' Codes 2 and 3 arise when a yielded spring keeps moving the same way; a velocity
                ' reversal gives code 1 and returns it to elastic. While yielding the band is
                ' shifted so its width (knew - fnew)/KU stays fixed. Example: knew = 2, fnew = -2,
                ' KU = 0.01 give a width of 400; at Xu_n = 600 the lower limit moves to 200.
                Xpnew_n1 = Xu_n + (fnew - knew) / KU
            ElseIf (NewSpringCondition = 3) Then
                Xpnew_n1 = xu_n1
            Else
                Xpnew_n1 = Xpnew
            End If

            If (NewSpringCondition = 2) Then
                ' In continued compression yield the upper limit follows the new displacement, so
                ' a later reversal reloads elastically from there.
                vnew_n1 = xu_n1
            ElseIf ((NewSpringCondition = 3) Or (NewSpringCondition = 6)) Then
                ' Mirror of the compression case: the upper limit sits one band width above Xu_n.
                ' With the numbers above, Xu_n = -600 gives -200.
                vnew_n1 = Xu_n - (fnew - knew) / KU
            Else
                vnew_n1 = vnew
            End If

            ' Spring force at the next time step
            If (NextSpringCondition = 0) Then
                ' The elastic force advances by KU times the displacement increment from the
                ' previous force, so the offset left by earlier yielding is carried forward.
                Fs_n1 = response(i, RA_FS) - (Xu_n - xu_n1) * KU
            ElseIf (NextSpringCondition = 1) Then
                ' A yielded spring force is held at the signed limit: fnew in tension, knew in
                ' compression.
                Fs_n1 = fnew
            Else
                Fs_n1 = knew
            End If

            '   calculate acceleration at time i+1
            '
            au = response(i, RA_XA)
            Fs_n = response(i, RA_FS)
            P_n1 = GetPtByArray((i + 1) * mDeltaT, mLoadTimeHistory)
            ' The acceleration at i + 1 comes from equilibrium with the new velocity and the held
            ' or updated spring force, not from the integration formula.
            au_n1 = (P_n1 - mvarDampingC * xup_n - Fs_n1) / mvarMass

            response(i + 1, RA_FS) = Fs_n1
            response(i + 1, RA_XD) = xu_n1
            response(i + 1, RA_XV) = xup_n
            response(i + 1, RA_XA) = au_n1

            ' The new state and shifted limits take effect only here, after the step's outputs are
            ' stored, so the next Ke uses them.
            CurrentSpringCondition = NextSpringCondition
            Xpnew = Xpnew_n1
            vnew = vnew_n1
        Next i

        ' After the For loop i equals UBound(response), so this fills time and load for the last
        ' row; the loop never writes its plastic displacement, which stays 0 from ReDim.
        response(i, RA_T) = i * mDeltaT
        response(i, RA_FT) = GetPtByArray(response(i, RA_T), mLoadTimeHistory)

        ' Rows from 1 are passed; the spring force of row 0 is always 0.
        mMaxSpringForce = MathFunctions.gMaximumArrayValue(response, RA_FS, 1, UBound(response))
        mMinSpringForce = MathFunctions.gMinimumArrayValue(response, RA_FS, 1, UBound(response))

        GetDuctility(response)

    End Sub

    ''' <summary>
    ''' Same stepping as CalculateResponse, but the load is ForcingF * sin(2 * pi * t / ForcingT),
    ''' which is 0 at the start, so the initial acceleration is 0.
    ''' </summary>
    Public Sub CalculateForcingFunctionResponse(ForcingF As Double, ForcingT As Double, ByRef response As Double(,))
        ' Provides a response time-history of the oscillator (within the oscillator class) given all the values
        '     of the oscillator are given, for a sinusoidal forcing function

        ' --    ts = absolute time t = (i) * deltaT
        Dim ta As Double
        Dim au As Double
        Dim au_n1 As Double
        Dim deltaP As Double
        Dim xudotdot As Double
        Dim deltaXu As Double
        Dim Fs_n As Double
        Dim P_n1 As Double
        Dim i As Integer
        Dim KU As Double
        Dim CurrentSpringCondition As Short
        Dim NextSpringCondition As Short
        Dim Ke As Double
        Dim w As Double
        Dim Fs_n1 As Double
        Dim knew As Double
        Dim fnew As Double
        Dim MaxTime As Double
        Dim xudot As Double
        Dim xup_n As Double
        Dim vnew As Double
        Dim vnew_n1 As Double
        Dim Xu_n As Double
        Dim xu_n1 As Double
        Dim Xpnew As Double
        Dim Xpnew_n1 As Double
        Dim NewSpringCondition As Short

        mForcingT = ForcingT
        mForcingF = ForcingF

        ' A ForcingT of zero makes the angular frequency infinite and the load NaN.
        mForcing_w = 2.0# * Math.PI / ForcingT
        w = Math.Sqrt(mvarStiffness / mvarMass)
        mvarPeriod = 2 * Math.PI / w

        ' Run the analysis for a the greater of 3 times the system's period, or three times the forcing function time
        '
        MaxTime = Math.Max(mvarPeriod, ForcingT) * 3
        ' Always 250 steps over three times the longer of the natural and forcing periods.
        ' Example: period 400 and ForcingT 1000 give MaxTime 3000, step 12, rows 0 to 250.
        mDeltaT = MaxTime / 250

        ' Allocate space for response array
        '
        ReDim response(MaxTime / mDeltaT, 10)

        ' Give the response array its intial value
        '
        For i = 1 To 10
            response(0, i) = 0.0#
        Next i

        fnew = mvarElasticLoadLimitTens

        knew = mvarElasticLoadLimitComp

        KU = mvarStiffness

        Xpnew = fnew / KU

        vnew = knew / KU

        CurrentSpringCondition = 0

        Xu_n = 0.0#

        xudot = 0.0#

        au = 0.0#

        ' Initialize initial acceleration
        '
        response(0, RA_XA) = au

        ' Initialize initial force
        '
        response(0, RA_FT) = 0

        ' Initialize plastic displacement for time zero
        response(0, RA_XP) = 0.0#

        ' Loop thru all times to new end time (above)

        For i = 0 To UBound(response) - 1

            ta = i * mDeltaT
            response(i, RA_T) = i * mDeltaT

            ' Must be written before EffectiveForce, which subtracts this load from the sine value
            ' at i + 1.
            response(i, RA_FT) = ForcingF * Math.Sin(ta * mForcing_w)

            '  Set up effective stiffness
            '
            Ke = EffectiveStiffness(CurrentSpringCondition)

            'call EffectiveForce to get effective load
            '
            deltaP = EffectiveForce(i, response, True)

            ' Calculate delta-x-u = deltaP/Ke
            '
            deltaXu = deltaP / Ke

            Xu_n = response(i, RA_XD)

            xudot = response(i, RA_XV)

            xudotdot = 3.0 / mDeltaT * deltaXu - 3 * response(i, RA_XV) - mDeltaT / 2 * response(i, RA_XA)

            xu_n1 = Xu_n + deltaXu

            xup_n = xudot + xudotdot

            If i > 0 Then

                ' Set the value of the plastic displacement

                If (CurrentSpringCondition = -1) Then
                    ' Yield in compression
                    mHavePositiveYield = True
                    response(i, RA_XP) = Xu_n - knew / KU

                ElseIf (CurrentSpringCondition = 1) Then
                    'Yield in Tension
                    mHaveNegativeYield = True

                    response(i, RA_XP) = response(i - 1, RA_XP) + deltaXu

                Else
                    ' Stay at the last state
                    response(i, RA_XP) = response(i - 1, RA_XP)
                End If

            End If

            '+ ====================================================
            '+          OK, OSCILLATOR RESPONSE                   =
            '+ ====================================================

            '+       Step 1: Define state of new displacement
            '
            '       1 = NEW state is No Yield and Plastic Curve is Zero
            '       2, 3 = NEW state is on an unloading leg
            '       5 = NEW state is yielded in compression
            '       6 = NEW State is yielded in tension
            '       4 = NEW state is an unchanged (elastic) state

            If ((CurrentSpringCondition < 0) And (xup_n < 0.0#)) Then

                ' Check to see if xup_n < 0 when system is yielded in compression
                NewSpringCondition = 1 '' No plastic deformation

            ElseIf (CurrentSpringCondition < 0) Then
                ' See if system is on unloading leg
                NewSpringCondition = 2
            ElseIf ((CurrentSpringCondition > 0) And (xup_n > 0.0#)) Then
                ' Check to see if xup_n > 0 when system is yielded in tension
                NewSpringCondition = 1 '' No plastic deformation

            ElseIf (CurrentSpringCondition > 0) Then
                ' See if system is on unloading leg
                NewSpringCondition = 3

            ElseIf (xu_n1 > vnew) Then
                ' System new response state = yielded in compression
                NewSpringCondition = 5

            ElseIf (xu_n1 < Xpnew) Then
                '  system new response state = yielded in tension
                NewSpringCondition = 6

            Else
                ' system No new response state = An unchanged elastic state
                NewSpringCondition = 4
            End If

            '+ ====================================================
            '+        Step 2: State of displacement from t to t+1
            '+ ====================================================
            'If NextSpringCondition < 0 = Yielded in compression
            'If NextSpringCondition > 0 = Yielded in tension
            'an 0 = elastic
            If ((NewSpringCondition = 2) Or (NewSpringCondition = 3)) Then
                ' Keep the current condition
                NextSpringCondition = CurrentSpringCondition
            ElseIf (NewSpringCondition = 5) Then
                ' have yielded in compression
                NextSpringCondition = -1
            ElseIf (NewSpringCondition = 6) Then
                'have yielded in tension
                NextSpringCondition = 1
            Else
                ' elastic
                NextSpringCondition = 0
            End If

            '+ ====================================================
            '+        Step 3: Setting the new yield displacement limits
            '+ ====================================================
            If ((NewSpringCondition = 2) Or (NewSpringCondition = 5)) Then
                Xpnew_n1 = Xu_n + (fnew - knew) / KU
            ElseIf (NewSpringCondition = 3) Then
                Xpnew_n1 = xu_n1
            Else
                Xpnew_n1 = Xpnew
            End If

            If (NewSpringCondition = 2) Then
                vnew_n1 = xu_n1
            ElseIf ((NewSpringCondition = 3) Or (NewSpringCondition = 6)) Then
                vnew_n1 = Xu_n - (fnew - knew) / KU
            Else
                vnew_n1 = vnew
            End If

            ' Spring force at the next time step
            If (NextSpringCondition = 0) Then
                Fs_n1 = response(i, RA_FS) - (Xu_n - xu_n1) * KU
            ElseIf (NextSpringCondition = 1) Then
                Fs_n1 = fnew
            Else
                Fs_n1 = knew
            End If

            '   calculate acceleration at time i+1
            '
            au = response(i, RA_XA)
            Fs_n = response(i, RA_FS)
            P_n1 = ForcingF * Math.Sin((i + 1) * mDeltaT * mForcing_w)
            au_n1 = (P_n1 - mvarDampingC * xup_n - Fs_n1) / mvarMass

            response(i + 1, RA_FS) = Fs_n1
            response(i + 1, RA_XD) = xu_n1
            response(i + 1, RA_XV) = xup_n
            response(i + 1, RA_XA) = au_n1

            CurrentSpringCondition = NextSpringCondition
            Xpnew = Xpnew_n1
            vnew = vnew_n1
        Next i

        response(i, RA_T) = i * mDeltaT
        response(i, RA_FT) = ForcingF * Math.Sin(response(i, RA_T) * mForcing_w)

        mMaxSpringForce = MathFunctions.gMaximumArrayValue(response, RA_FS, 1, UBound(response))
        mMinSpringForce = MathFunctions.gMinimumArrayValue(response, RA_FS, 1, UBound(response))

        GetDuctility(response)

    End Sub

    ''' <summary>
    ''' KEY is a spring condition: 0 elastic, any other value yielded.
    ''' </summary>
    Private Function EffectiveStiffness(ByRef KEY As Short) As Double
        ' Teporary Special function defined sepcifically for CanisterFunc

        Dim value As Double
        If KEY = 0 Then
            ' While elastic (KEY = 0) the spring stiffness enters the effective stiffness; once
            ' yielded it is dropped. Example: k = 0.01, m = 100, c = 0.1, dt = 10 give 0.01 + 6 +
            ' 0.03 = 6.04 elastic and 6.03 yielded.
            value = mvarStiffness + 6.0# / (mDeltaT ^ 2) * mvarMass + 3.0# / mDeltaT * mvarDampingC
        Else
            ' system yielded in compression or tension
            value = 6.0# / (mDeltaT ^ 2) * mvarMass + 3.0# / mDeltaT * mvarDampingC
        End If

        EffectiveStiffness = value

    End Function

    ''' <summary>
    ''' Right-hand side of the incremental step built from row i. IsForcingFunction switches the
    ''' load from the table to the sine set up by CalculateForcingFunctionResponse.
    ''' </summary>
    Private Function EffectiveForce(ByRef i As Integer, ByRef response As Double(,), Optional ByVal IsForcingFunction As Boolean = False) As Double
        ' this is equation 6.10 for the full system ID. Note some of these function input should be functions as well in the future.
        '
        ' Function calcuates effective load from response array at Time index i + 1 (i + 1) * mDeltatT
        ' Response array Dimensioned in following manner
        '   Row #  1     2         3    ...
        '         Time   FT  deflection velocity  ... etc.
        Dim deltap1 As Double
        Dim deltap2 As Double
        Dim deltap3 As Double
        Dim t1 As Double

        If IsForcingFunction Then
            ' This calculation using force with sinusoidal variance with time
            deltap1 = (mForcingF * Math.Sin((i + 1) * mDeltaT * mForcing_w)) - response(i, RA_FT)
        Else
            t1 = (i + 1) * mDeltaT
            deltap1 = (GetPtByArray(t1, mLoadTimeHistory)) - response(i, RA_FT)

        End If
        deltap2 = (6.0# / mDeltaT * mvarMass + 3.0# * mvarDampingC) * response(i, RA_XV)
        deltap3 = (3.0# * mvarMass + mDeltaT / 2 * mvarDampingC) * response(i, RA_XA)

        EffectiveForce = deltap1 + deltap2 + deltap3

    End Function


    Private Sub GetDuctility(ByRef response As Double(,))
        ' Computes the maximum ductility from the displacement history

        Dim VALUE_PL_DEF_COMPRESSION As Double
        Dim VALUE_PL_DEF_TENSION As Double
        Dim istart As Double
        Dim iend As Double
        Dim MinElement As Double
        Dim MaxElement As Double
        Dim ductility_comp As Double
        Dim ductility_tens As Double
        ' All rows are scanned, including row 0, whose displacement is 0.
        istart = LBound(response)
        iend = UBound(response)
        MaxElement = MathFunctions.gMaximumArrayValue(response, RA_XD, istart, iend)
        MinElement = MathFunctions.gMinimumArrayValue(response, RA_XD, istart, iend)

        VALUE_PL_DEF_COMPRESSION = mvarElasticLoadLimitComp / mvarStiffness
        VALUE_PL_DEF_TENSION = mvarElasticLoadLimitTens / mvarStiffness

        ' Ductility is peak displacement over yield displacement in each direction. Example: knew
        ' = 2 and k = 0.01 give a yield displacement of 200; a peak of 500 gives 2.5. A zero limit
        ' makes the ratio infinite or NaN.
        ductility_comp = MaxElement / VALUE_PL_DEF_COMPRESSION
        ductility_tens = MinElement / VALUE_PL_DEF_TENSION

        ' a maximum ductility will be set in all cases
        mMaxDuctility = Math.Max(Math.Abs(ductility_comp), Math.Abs(ductility_tens))

    End Sub

    ''' <summary>
    ''' Critical damping 2 * sqrt(k * m) scaled by the ratio.
    ''' </summary>
    Private Function DampingValue(ByRef damping As Double, ByRef k As Double, ByRef mass As Double) As Double
        ' Returns Damping value in bars given C_critical and ratio of critical damping
        DampingValue = 2 * damping * Math.Sqrt(k * mass)
    End Function

End Class
