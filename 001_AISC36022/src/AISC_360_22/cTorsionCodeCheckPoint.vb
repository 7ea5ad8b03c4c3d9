Namespace AISC_360_22
''' <summary>
''' this class stores the torsion code check results and values at a single cross section for a given load combination
''' </summary>
''' <remarks></remarks>
Public Class cTorsionCodeCheckPoint
    'stores values for one code check point
    Public key As Integer   'unique key for mapping results to the original points
    ''' <summary>
    ''' Eyoung, Section, the forces and P0..P3 must all be assigned before CalculateStresses;
    ''' nothing here checks them.
    ''' </summary>
    Public Mrx As Double
    Public Vr As Double
    Public IR_WebShear As Double
    Public Zdistance As Double
    Public Fcr_F2_4 As Double
    Public Eyoung As Double
    Public IR_Member As Double
    Public IR_FlangeShear As Double
    Private mG As Double

    Private mS As cSectionProperties

    Private mIR_max As Double   'ir(max) = max(irWeb, irFlange)
    'torsion stuff
    Private mfbx As Double
    Private mtbw As Double
    Private mtbf As Double
    Private mFbflangemax As Double
    Private mFvflangemax As Double
    Private mFvWebmax As Double
    Private mP0 As Double   '=.T.a / (G.It ) ((1-alpha) . x /a + (sinh(alpha . L /a) / tanh( L /a) - cosh( alpha . L /a ))*sinh( x /a))
    Private mP1 As Double   '=.T. / (G.It ) (1-alpha, + (sinh(alpha . L /a) / tanh( L /a) - cosh( alpha . L /a ))*cosh(  x /a))
    Private mP2 As Double   '=.T. / (G.It .a ) (sinh(alpha . L /a) / tanh( L /a) - cosh( alpha . L /a ))*sinh( x /a)
    Private mP3 As Double   '=.T. /(G.It .a2 ) (sinh(alpha . L /a) / tanh( L /a) - cosh( alpha . L /a ))*cosh(  x /a)
    Private mtau_tf1 As Double  '= P1.Ĺ.G .tf
    Private mtau_tf2 As Double
    Private mtau_tw As Double  '= P1.Ĺ.G .tw
    Private mtau_warp1 As Double  '= P3 .Sw1.E / tf)
    Private mtau_warp2 As Double
    Private mtau_warp3 As Double
    Private mfw0 As Double  ' fw0 = -P2 .E.Wn0
    Private mfw2 As Double  ' fw2 =  P2 .E.Wn2
    Private mThetaRad As Double
    Private mThetaDeg As Double   'rad to degrees
    'Direct output from the closed form solution
    Public Property P0 As Double
        Get
            P0 = mP0
        End Get
        Set(value As Double)
            mP0 = value
        End Set
    End Property
    Public Property P1 As Double
        Get
            P1 = mP1
        End Get
        Set(value As Double)
            mP1 = value
        End Set
    End Property
    Public Property P2 As Double
        Get
            P2 = mP2
        End Get
        Set(value As Double)
            mP2 = value
        End Set
    End Property
    Public Property P3 As Double
        Get
            P3 = mP3
        End Get
        Set(value As Double)
            mP3 = value
        End Set
    End Property

    Public WriteOnly Property Section As cSectionProperties
        Set(value As cSectionProperties)
            mS = value
        End Set
    End Property

    Public ReadOnly Property Fbx As Double
        Get
            Fbx = mfbx
        End Get

    End Property

    Public ReadOnly Property tbw As Double
        Get
            tbw = mtbw
        End Get

    End Property
    Public ReadOnly Property tbf As Double
        Get
            tbf = mtbf
        End Get

    End Property

    Public ReadOnly Property Tau_tw As Double
        Get
            Tau_tw = mtau_tw
        End Get

    End Property

    Public ReadOnly Property Tau_tf1 As Double
        Get
            Tau_tf1 = mtau_tf1
        End Get

    End Property

    Public ReadOnly Property Tau_tf2 As Double
        Get
            Tau_tf2 = mtau_tf2
        End Get

    End Property

    Public ReadOnly Property fw0 As Double
        Get
            fw0 = mfw0
        End Get
    End Property

    Public ReadOnly Property fw2 As Double
        Get
            fw2 = mfw2
        End Get
    End Property

    Public ReadOnly Property Tau_warp1 As Double
        Get
            Tau_warp1 = mtau_warp1
        End Get

    End Property

    Public ReadOnly Property Tau_warp2 As Double
        Get
            Tau_warp2 = mtau_warp2
        End Get

    End Property

    Public ReadOnly Property Tau_warp3 As Double
        Get
            Tau_warp3 = mtau_warp3
        End Get

    End Property

    Public ReadOnly Property ThetaRad As Double
        Get
            ThetaRad = mThetaRad
        End Get

    End Property
    Public ReadOnly Property ThetaDeg As Double
        Get
            ThetaDeg = mThetaDeg
        End Get

    End Property

    Public ReadOnly Property FbFlangeMax As Double
        Get
            FbFlangeMax = mFbflangemax
        End Get
    End Property

    Public ReadOnly Property FvFlangeMax As Double
        Get
            FvFlangeMax = mFvflangemax
        End Get
    End Property

    Public ReadOnly Property FvWebMax As Double
        Get
            FvWebMax = mFvWebmax
        End Get
    End Property

    Public ReadOnly Property IRmax As Double
        Get
            ' Recomputed on every read from the three public ratios, so the largest one governs.
            IRmax = Math.Max(Math.Max(IR_FlangeShear, IR_WebShear), IR_Member)
        End Get
    End Property

    ''' <summary>
    ''' Calculates stresses for torsion and stores results
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CalculateStresses()
        Dim temp1, temp2, temp3, temp4 As Double   'temp values
        'uses the closed form derivatives P0 to P3
        mG = Eyoung / 2.6
        '---------------------------------------------------------------------------------

        mfbx = Mrx / mS.Zmajor
        ' Shear V·Q/(I·t) for the flange and web. These are Doubles, so a zero Ixx or thickness
        ' gives infinity, not an exception.
        mtbf = Vr * mS.AISCtorsion_Qf / (mS.Ixx * mS.Tflange)
        mtbw = Vr * mS.AISCtorsion_Qw / (mS.Ixx * mS.tweb)
        mThetaRad = mP0
        ' For example, 0.01 rad gives 0.573 degrees.
        mThetaDeg = mThetaRad * 180 / Math.PI
        ' Pure torsion shear G·t·theta' grows with plate thickness, so flange and web differ only
        ' through tf and tw.
        mtau_tf1 = mP1 * mS.Tflange * mG
        mtau_tf2 = mP1 * mS.Tflange * mG
        mtau_tw = mP1 * mS.tweb * mG
        mfw0 = mP2 * Eyoung * mS.AISCtorsion_Wn0
        ' fw2 takes the opposite sign to fw0. Only the non-I branch reads it.
        mfw2 = -mP2 * Eyoung * mS.AISCtorsion_Wn2
        mtau_warp1 = mP3 * mS.AISCtorsion_Sw1 * Eyoung / mS.Tflange
        mtau_warp2 = mP3 * mS.AISCtorsion_Sw2 * Eyoung / mS.Tflange
        mtau_warp3 = mP3 * mS.AISCtorsion_Sw3 * Eyoung / mS.tweb

        'for I sections the absolute values of the stresses are simply added
        If mS.Shape = "I" Then
            mFbflangemax = Math.Abs(mfbx) + Math.Abs(mfw0)
            mFvflangemax = Math.Abs(mtbf) + Math.Abs(mtau_warp1) + Math.Abs(mtau_tf1)
            mFvWebmax = Math.Abs(mtbw) + Math.Abs(mtau_tw)
        Else
            'for other profiles there are no simplifying asumptions because of possible lateral torsional buckling of unsymetrical sections 
            'currently the bending stresses on the flanges are checked but not on the web
            'Flanges     
            temp1 = mfbx + mfw0
            temp2 = mfbx + mfw2
            mFbflangemax = Math.Max(Math.Abs(temp1), Math.Abs(temp2))
            ' The torsion shear takes the sign of the combined bending and warping shear, so it
            ' raises that magnitude. For example, mtbf = −10, warp = −5 and tf1 = 8 give −23,
            ' reported as 23.
            If mtbf + mtau_warp1 > 0 Then
                temp3 = mtbf + mtau_warp1 + mtau_tf1
            Else
                temp3 = mtbf + mtau_warp1 - mtau_tf1
            End If
            If mtbf + mtau_warp2 > 0 Then
                temp4 = mtbf + mtau_warp2 + mtau_tf2
            Else
                temp4 = mtbf + mtau_warp2 - mtau_tf2
            End If
            mFvflangemax = Math.Max(Math.Abs(temp3), Math.Abs(temp4))

            'Web
            mFvWebmax = Math.Abs(mtbw) + Math.Abs(mtau_warp3) + Math.Abs(mtau_tw)
        End If

    End Sub

End Class
End Namespace
