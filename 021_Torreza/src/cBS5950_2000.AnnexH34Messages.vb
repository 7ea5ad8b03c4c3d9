Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Class cBS5950_2000
	
	'Member section properties (class properties are more appropriate.)
	'=========================================================================
	'Properties for code checking calculations (BS 5950)
	'=========================================================================
	
	'SERVICEABILITY ULS
	'Calculate the distortional buckling resistance moments for welded sections.
	'*******************************************************************************
	Private Function fncAnnexH_3_4_1(ByRef Mw As Object, ByRef Fcw As Object, ByRef rho As Object, ByRef clas As Object) As Object
		'Reference
		'   BS 5950-1:2000
		'
		'Revision
		'   Version 4.0 Steel sections without Annex option retained
		'
		'   Arguments
		'   ArgName     In/out      Units       Description
		'   Mw          In                      Moment in plain web
		'   Fcw         In                      Force in web at top flange
		'   rho         In          -           effective width of web in compression
		'   class       In          -           web classification
		'
		'   Notes
		'       Web slenderness limits are as follows:
		'       Web Type        Class 1&Class 2         Class 1&Class 2
		'       Mono symmetric  d/tw<=(40+18(Mtw/Mpw)   B+C<=350(275/Fy)
		'       Asymettric      d/tw<=(40+20(Mtw/Mpw)   B+C<=400(275/Fy)
		'
		'Local variables
		Dim kappa As Object
		Dim d As Object
		Dim tw As Object
		
		'
		'Section 1 Fabricated Section without Annex option
		'Mcw=Compression resistance of web
		'Mpw=Reference moment strength of web
		'*******************************************************************************
		'140815 Get the section properties
		
		d = mS.Depth - 2 * mS.Tflange
		' Web depth between the flanges, taking both flanges as Tflange thick. For example, Depth
		' 400 and Tflange 20 give d = 360.
		tw = mS.tweb
		' tweb must be nonzero. With tw 10 the example gives kappa = 36. With mEpsilon 1, k = 40
		' and (k/kappa)^2 is about 1.23.
		kappa = d / tw
		
		Dim k As Object
		Dim k3 As Object
		Dim Aw As Object
		Dim Mcw As Object
		Dim Mpw As Object
		Dim M0 As Object
		Dim m1 As Object
		Dim Pcw As Object
		Dim Pw As Object
		Dim Ip As Object
		Dim Ir22_EC As Object
		Dim Ir23_EC As Object
		Dim denom As Object
		
		'   Flat plate under compression
		'Section 5.3.2.2 for Simply supported Plate
		If (clas = 1) Or (clas = 2) Then
			' Any clas other than 1 or 2 takes the class 3 branch. Mcw/Mpw works out to
			' 4(k/kappa)^2, about 4.9 in the example.
			k = 40 * mEpsilon
			Mcw = ((k / kappa) ^ 2 * tw * (d ^ 2)) * mFy
			Mpw = 0.25 * tw * (d ^ 2) * mFy
			Pcw = ((k / kappa) ^ 2 * tw * d) * mFy
			Pw = tw * d * mFy
			' rho must stay below 1, because at 1 denom is zero.
			denom = (1 - rho) ^ 2
			Ir22_EC = (Mw * (1 - rho) / Mpw + (Fcw / Pw) ^ 2) / denom
			denom = (1 - rho) ^ 2
			Ir23_EC = ((Mw / Mcw) ^ 2 + Fcw / Pcw) / denom
		Else
			'140430 For class 3 webs
			k3 = 120 * mEpsilon
			' Mcw uses the 120 factor, while Pcw uses the 40 factor unsquared.
			k = 40 * mEpsilon
			Mcw = (((k3 / kappa) * tw) / 6) * (d ^ 2) * mFy
			Pcw = ((k / kappa) * tw * d) * mFy
			denom = (1 - rho) ^ 2
			Ir22_EC = (Mw * (1 - rho) / Mcw + Fcw / Pcw) / denom
			Ir23_EC = 0
		End If
		' No return value is set, so callers read the results from mIR22 and mIR23.
		mIR22 = Ir22_EC
		mIR23 = Ir23_EC
		'
		AddCalcDetails("H.3.4.1") 'Section H.3.4.1 BS5950-1:2000
		' Mpw and Pw are left unset on the class 3 path.
		AddCalcDetails("Mcw= " & Format(Mcw, "0.0") & "   Mpw = " & Format(Mpw, "0.0"))
		AddCalcDetails("Pcw= " & Format(Pcw, "0.0") & "   Pw = " & Format(Pw, "0.0"))
		
	End Function
'*******************************************************************************
	Private Function fncAnnexH_3_4_2(ByRef Mw As Object, ByRef Ftw As Object, ByRef rho As Object, ByRef clas As Object) As Object
		'
		'Reference
		'   BS 5950-1:2000
		'
		'Revision
		'   Version 4.0 Steel sections without Annex option retained (except for 140629 problem)
		'
		'   Arguments
		'   ArgName     In/out      Units       Description
		'   Mw          In                      Moment in plain web
		'   Ftw         In                      Force in web at bottom flange
		'   rho         In          -           Effective width of web in compression
		'   class       In          -           web classification
		'
		'   Notes
		'       Web slenderness limits are as follows:
		'       Web Type        Class 1&Class 2         Class 1&Class 2
		'       Mono symmetric  d/tw<=(40+18(Mtw/Mpw)   B+C<=350(275/Fy)
		'       Asymettric      d/tw<=(40+20(Mtw/Mpw)   B+C<=400(275/Fy)
		'
		'Local variables
		Dim D As Object
		Dim tw As Object
		Dim k As Object
		Dim Mtw As Object
		Dim Mpw As Object
		Dim Ptw As Object
		Dim Pw As Object
		Dim Ir22_EC As Object
		Dim Ir23_EC As Object
		
		' Fabricated Section
		' Mtw = Tension resistance of web
		' Mpw = Reference moment strength of web
		' Ptw = Tension resistance of web
		' Pw = Reference moment strength of web
		'*******************************************************************************
		
		D = mS.Depth - 2 * mS.Tflange
		' The web depth is worked out as in H.3.4.1. D / tw is recomputed inside each formula, so
		' tw must be nonzero.
		tw = mS.tweb
		'
		Dim Aw As Object
		Dim M0 As Object
		Dim m1 As Object
		Dim Ip As Object
		Dim denom As Object
		
		'   Flat plate under compression
		'Section 5.3.2.2 for Simply supported Plate
		
		If (clas = 1) Or (clas = 2) Then
			k = (40 * mEpsilon)
			Mtw = ((k / (D / tw)) ^ 2 * tw * (D ^ 2)) * mFy
			Mpw = 0.25 * tw * (D ^ 2) * mFy
			Ptw = ((k / (D / tw)) ^ 2 * tw * D) * mFy
			Pw = (tw * D) * mFy
			denom = (1 - rho) ^ 2
			Ir22_EC = (Mw * (1 - rho) / Mpw + (Ftw / Pw) ^ 2) / denom
			' The tension term is subtracted here, whereas H.3.4.1 adds its compression term.
			Ir23_EC = ((Mw / Mtw) ^ 2 - Ftw / Ptw) / denom
		Else
			'140430 For class 3 webs
			k = (120 * mEpsilon)
			' On this path both Mtw and Ptw use the 120 factor.
			Mtw = (((k / (D / tw)) * tw) / 6) * (D ^ 2) * mFy
			Ptw = ((k / (D / tw)) * tw * D) * mFy
			' This class 3 denominator is (1 - rho) without squaring. rho of 1 still makes it
			' zero.
			denom = (1 - rho)
			Ir22_EC = (Mw / Mtw - Ftw / Ptw) / denom
			Ir23_EC = 0
		End If
		
		' No return value is set, so callers read mIR22 and mIR23.
		mIR22 = Ir22_EC
		mIR23 = Ir23_EC
		'
		AddCalcDetails("H.3.4.2") 'Section H.3.4.2 BS5950-1:2000
		AddCalcDetails("Mtw= " & Format(Mtw, "0.0") & "   Mpw = " & Format(Mpw, "0.0"))
		AddCalcDetails("Ptw= " & Format(Ptw, "0.0") & "   Pw = " & Format(Pw, "0.0"))
		
	End Function
'*******************************************************************************

#Region "Error_Handling"
	''' <summary>
	''' Both collections must exist before AddWarning or AddError is called. Messages are added
	''' without keys, so repeated messages are kept.
	''' </summary>
	Private mcErrors As Microsoft.VisualBasic.Collection
	Private mcWarnings As Microsoft.VisualBasic.Collection
	
	''' <summary>Adds a warning string to the messages collection.</summary>
	''' <param name="wng"><see cref="String">String</see></param>
	''' <remarks>Used to add warning messages to the collection</remarks>
	Private Sub AddWarning(ByRef wng As String)
		Dim mesg As cMessage
		mesg = New cMessage
		mesg.Message = wng
		mcWarnings.Add(mesg)
	End Sub
	
	''' <summary>Adds an error string to the messages collection.</summary>
	''' <param name="e"><see cref="String">String</see></param>
	''' <remarks>Used to add error messages to the collection</remarks>
	Private Sub AddError(ByRef e As String)
		Dim err As cMessage
		err = New cMessage
		err.Message = e
		mcErrors.Add(err)
	End Sub
#End Region
	
	''' <summary>
	''' Description is passed ByRef, so a handler can write back a changed text.
	''' </summary>
	Public Delegate Sub InputDataErrorEventHandler(ByRef Description As String)
	
End Class
