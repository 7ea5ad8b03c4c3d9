Option Strict Off
Option Explicit On
Partial Friend Class frmWgInput
	Inherits System.Windows.Forms.Form

	Public WithEvents cmdWaveGridView As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lbl_error As System.Windows.Forms.Label
	Public WithEvents _lbl_gen_w_0 As System.Windows.Forms.Label
	Public WithEvents _lbl_gen_w_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_gen_w_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_gen_w_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_gen_w_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_gen_w_5 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents _lbl_gen_w_6 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	
	
	''' <summary>
	''' In m/s^2, so all lengths are in metres and times in seconds.
	''' </summary>
	Private Const conGravity As Double = 9.81 ' Earth's gravity

	Public ReadOnly Property Wave() As cWaveData
		Get
			
			Wave = mWave
			
		End Get
	End Property
	''' <summary>
	''' These are output parameters. The integer point counts widen to Double on assignment.
	''' </summary>
	Public Sub Pass_GridData(ByRef iu_offset As Double, ByRef iu_step As Double, ByRef iv_offset As Double, ByRef iv_step As Double, ByRef ix_points As Double, ByRef iy_points As Double)
		
		
		iu_offset = u_offset
		iu_step = u_step
		
		iv_offset = v_offset
		iv_step = v_step
		
		ix_points = x_points
		iy_points = y_points
		
	End Sub
	''' <summary>
	''' VB arrays are reference types, so the caller gets the same arrays, not copies. The next run
	''' of GetWaveGridData allocates new arrays with ReDim, and references handed out earlier keep
	''' the old results.
	''' </summary>
	Public Sub Pass_wg_arrays(ByRef uloc(,) As Double, ByRef vloc(,) As Double, ByRef u_vel(,) As Double, ByRef v_vel(,) As Double, ByRef udot(,) As Double, ByRef vdot(,) As Double, ByRef XY(,) As Double)
		
		uloc = wg_uloc
		vloc = wg_vloc
		
		u_vel = wg_u
		v_vel = wg_v
		
		udot = wg_udot
		vdot = wg_vdot
		
		XY = mXYarray
		
	End Sub
	Public Sub Pass_wgs_arrays(ByRef uloc() As Double, ByRef vloc() As Double, ByRef u_vel() As Double, ByRef v_vel() As Double, ByRef udot() As Double, ByRef vdot() As Double, ByRef slope() As Double, ByRef normal() As Double)
		
		uloc = wgs_uloc
		vloc = wgs_vloc
		
		u_vel = wgs_u
		v_vel = wgs_v
		
		udot = wgs_udot
		vdot = wgs_vdot
		slope = wgs_slope
		normal = wgs_normal
		
	End Sub

	Private Sub AddCalcDetails(ByRef s As String)
		' Every entry ends with vbCrLf. The text is cleared at the start of each grid run.
		mCalcDetails = mCalcDetails & s & vbCrLf
	End Sub
	
	Private Sub cmdWaveGridView_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWaveGridView.Click
		
		Dim blnError As Boolean
		
		Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' Val returns 0 for text that is not numeric, and a factor of 0 removes the wave part of
		' the horizontal velocity.
		mWaveKinematicsFactor = Val(txtWaveKinematicFactor.Text)
		
		DataCheck(blnError)
		If blnError Then
			Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
		
        '--set up the calc string for reporting calc steps   NB:  ending with vbCRLF
		mCalcDetails = ""
		
		AddCalcDetails("In cmdWaveGridview_click")

        '--check if the radiobutton is checked to use current data
        mUseCurrentData = optCurrentApply.Checked
		
		' The current adjusts the period only when data exists and the option is checked.
		' Otherwise the plain period is used.
		If mHaveCurrentData And mUseCurrentData Then
			AddCalcDetails("Have current")
            '-------------CURRENT---------------------
			Dim objCurrent As cCurrentData
            '--calculate the current factor
			mCurrentBlockageFactor = Val(txtBlockageFactor.Text)
			
            'apply the blockage factor to the data set
			Dim k As Short
			k = 1
			For Each objCurrent In mcolCurrentDataSets
				' The blockage factor must be applied before v1 is read, because v1 uses the
				' blocked velocity.
				objCurrent.Vel_X_blockage = objCurrent.Velocity * mCurrentBlockageFactor
				AddCalcDetails(k & " current level " & objCurrent.Level & " velocity " & objCurrent.Velocity)
				
				k = k + 1
				
			Next objCurrent
			
            'get the blockage factored velocity closest to the water surface
			objCurrent = CType(mcolCurrentDataSets.Item(1), cCurrentData)
			Dim v1 As Double
			v1 = objCurrent.Vel_X_blockage
			
			AddCalcDetails(" v1  = " & Format(v1, "0.0000"))

            '******LAYERED CURRENT******************************************
			AddCalcDetails(" wg_SWL / (conGravity * wg_T ^ 2)  = " & Format(mWave.StillWaterDepth / (conGravity * mWave.WavePeriod ^ 2), "0.0000"))
            Dim Test_param As Double
			' Test_param is d/(g*T^2), e.g. d = 50, T = 10 gives 50/981 = 0.051, which takes the
			' first branch.
			Test_param = mWave.StillWaterDepth / (conGravity * mWave.WavePeriod ^ 2)
			
			If Test_param > 0.01 Then
				mTused = mWave.WavePeriod * LinearInterp(0, 1, 0.025, 1.25, v1 / (conGravity * mWave.WavePeriod))
				
				AddCalcDetails(">0.01,  mTused = " & Format(mTused, "0.000"))
				
			Else
				' With v1 = 1, d = 10, T = 10: sqrt(98.1) = 9.905, so mTused = 10 * 1.101 = 11.01.
				mTused = mWave.WavePeriod * (1 + v1 / Math.Sqrt(conGravity * mWave.StillWaterDepth))
				
				AddCalcDetails("else,  mTused = " & Format(mTused, "0.000"))
				
			End If
			
		Else
			mTused = mWave.WavePeriod
			AddCalcDetails("no current,  mTused = " & Format(mWave.WavePeriod, "0.000"))
			
			
			
		End If


        '********END OF LAYERED CURRENT*************************************************

        '--set the wave period used (this is normal, or adjusted if a current is present)
		mWave.WavePeriodUsed = mTused

        '----make calcs for the water wave grid (same as centreline)
		Dim calc As cWaterWaveCalculations
		' A single calculation at the origin gives the wave theory and length before the grid is
		' built.
		calc = New cWaterWaveCalculations
		calc.WaveHeight = mWave.WaveHeight
		calc.WavePeriod = mTused
		calc.StillWaterDepth = mWave.StillWaterDepth
		calc.Uposition = 0
		calc.Vposition = 0
		calc.CalculateWaveData()
		' Lambda is copied before the error check, so it is set even when the input is rejected.
		mWave.Lambda = calc.StokesLambda
		
        'calc the wave params, test for errors first
        'if ok, use the wave params (all positions)
		If calc.HaveInputDataError Then
			DisplayError(lbl_error, calc.InputDataErrorMessage)
        Else    '-- no errors
			mWave.WaveTheory = calc.WaveTheory
			mWave.WaveLength = calc.WaveLength
			mWave.WarningMessage = calc.InputDataWarningMessage
			
            'print the wave limits
			PlotWaveLimits()
			
            'Get data for the wave grid
			GetWaveGridData()
			
			' kd = 2*pi*d/L, e.g. d = 50, L = 156 gives 2.01. Celerity uses the adjusted period,
			' e.g. 156/10 = 15.6.
			mWave.K_D = 2 * Math.PI * mWave.StillWaterDepth / mWave.WaveLength
            mWave.Celerity = mWave.WaveLength / mTused ' celerity

			frmWgText.Show()
			frmWgText.Width = 650
			frmWgText.Height = 650
			DisplayWaveTextInListbox(frmWgText.listText)

			frmGridDisplay.Width = 850
			frmGridDisplay.Height = 600
			frmGridDisplay.Show()
			frmGridDisplay.ReLoad()
			
			
			Cursor.Current = System.Windows.Forms.Cursors.Default
			
		End If
		
	End Sub
	
	Private Sub frmWgInput_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		txtGridOrigin_U.Text = "0"
		txtGridOrigin_V.Text = "0"
		
		SetUpCurrentGrid()
		
		mHaveCurrentData = False
		mUseCurrentData = False
		
	End Sub
	
	Private Sub GetWaveGridData()
		
		' Arrays are indexed (row, column) = (y, x) from 1. ReDim bounds are inclusive, so index 0
		' is allocated but never used.
		ReDim wg_uloc(y_points, x_points)
		ReDim wg_vloc(y_points, x_points)
		ReDim wg_u(y_points, x_points)
		ReDim wg_v(y_points, x_points)
		ReDim wg_udot(y_points, x_points)
		ReDim wg_vdot(y_points, x_points)
		ReDim wg_pressure(y_points, x_points)
		
		ReDim wgs_uloc(x_points)
		ReDim wgs_vloc(x_points)
		ReDim wgs_u(x_points)
		ReDim wgs_v(x_points)
		ReDim wgs_udot(x_points)
		ReDim wgs_vdot(x_points)
		ReDim wgs_slope(x_points)
		ReDim wgs_normal(x_points)
		
		' Rows run from 0 to x_points*(y_points+1), e.g. 10 by 5 points gives rows 0 to 60. The
		' grid loop fills rows 1 to x_points*y_points, the surface the last x_points rows, and row
		' 0 is never written.
		ReDim mXYarray(x_points * (y_points + 1), 2)
		
        '---
        '   Define the wgs position locus
        '---
		Dim jy, ix As Long
		Dim n As Long
		Dim m As Long
		n = 0
		For jy = 1 To y_points
			For ix = 1 To x_points
				
				' E.g. offset 0 and step 5 put column 3 at u = 10.
				wg_uloc(jy, ix) = (u_offset + (ix - 1) * u_step)
				wg_vloc(jy, ix) = (v_offset + (jy - 1) * v_step)
				
				n = n + 1
				mXYarray(n, 1) = wg_uloc(jy, ix)
				mXYarray(n, 2) = wg_vloc(jy, ix)
				
				
			Next ix
		Next jy
		
		
		Dim ux As Double
		Dim vx As Double
		Dim slope As Double
		Dim udotx As Double
		Dim vdotx As Double
		Dim vloc As Double
		' n continues after the grid rows, so the surface loops fill the reserved rows of
		' mXYarray: column 1 here and column 2 further down, through m.
		n = x_points * y_points
		m = n
		For ix = 1 To x_points
			wgs_uloc(ix) = (u_offset + (ix - 1) * u_step)
			n = n + 1
			mXYarray(n, 1) = wgs_uloc(ix)
			
		Next ix
		
		' The surface elevation at u = 0 is stored as the crest height. It must be read before the
		' loop below reuses vloc.
		Call GetGridSurface(0, ux, vx, udotx, vdotx, vloc, 0)
		mWave.CrestHeight = vloc
		
		Dim wg_current As Double
		
		For ix = 1 To x_points
			Call GetGridSurface(wgs_uloc(ix), ux, vx, udotx, vdotx, vloc, slope)
			wgs_vloc(ix) = vloc
			
			If mUseCurrentData Then
				wg_current = GetCurrent(vloc)
			Else
				wg_current = 0
			End If
			
			' The kinematics factor scales only the wave part. The current is added unscaled and
			' only to the horizontal velocity, and the accelerations get no current term.
			wgs_u(ix) = (mWaveKinematicsFactor * ux + wg_current)
			wgs_v(ix) = vx
			wgs_udot(ix) = mWaveKinematicsFactor * udotx
			wgs_vdot(ix) = vdotx
			wgs_slope(ix) = slope
			' Velocity component along the surface normal, using slope as an angle. With slope = 0
			' this is just vx. The current is included through wgs_u.
			wgs_normal(ix) = wgs_u(ix) * Math.Sin(-slope) + vx * Math.Cos(slope)
			m = m + 1
			mXYarray(m, 2) = wgs_vloc(ix)
			
			System.Diagnostics.Debug.Print(ix & "   wgs_u(j) = " & wgs_u(ix) & "   v_vel " & vx)
			System.Diagnostics.Debug.Print("normal  wgs_u(j) *-sin = " & wgs_u(ix) * Math.Sin(-slope) & " +   v_vel *cos " & vx * Math.Cos(slope))
		Next ix
		
        '---
        '   Get wgs velocities, accelerations and pressures
        '---
		Dim calc As cWaterWaveCalculations
		calc = New cWaterWaveCalculations
		calc.WaveHeight = mWave.WaveHeight
		calc.WavePeriod = mTused
		calc.StillWaterDepth = mWave.StillWaterDepth
		Dim ux_temp As Double
		Dim vx_temp As Double
		Dim udotx_temp As Double
		Dim vdotx_temp As Double
		Dim j As Integer
		For jy = 1 To y_points
			For j = 1 To x_points
                '---
                '   Prepare class for calculations.  Set cartesian coords
                '---
				calc.Uposition = wg_uloc(jy, j)
				calc.Vposition = wg_vloc(jy, j)
				calc.CalculateWaveData()
				ux_temp = calc.Uvelocity
				vx_temp = calc.Vvelocity
				udotx_temp = calc.Uacceleration
				vdotx_temp = calc.Vacceleration
				' Points above the surface get zero kinematics. Their pressure is not written, so
				' it stays at the 0 left by ReDim.
				If calc.PointIsAboveSurface Then
					wg_u(jy, j) = 0
					wg_v(jy, j) = 0
					wg_udot(jy, j) = 0
					wg_vdot(jy, j) = 0
				Else
					If mUseCurrentData Then
						wg_current = GetCurrent(wg_vloc(jy, j))
					Else
						wg_current = 0
					End If
					wg_u(jy, j) = (mWaveKinematicsFactor * ux_temp + wg_current)
					wg_v(jy, j) = vx_temp
					wg_udot(jy, j) = mWaveKinematicsFactor * udotx_temp
					wg_vdot(jy, j) = vdotx_temp
					wg_pressure(jy, j) = calc.Pressure
					
				End If
			Next j
		Next jy
	End Sub
	
	Private Sub PlotWaveTheoryLimits()
		
		' Silently does nothing unless height, period and depth are all positive. It uses mTused,
		' so it reflects the last adjusted period.
		If mWave.WaveHeight > 0 Then
			If mWave.WavePeriod > 0 Then
				If mWave.StillWaterDepth > 0 Then
					Dim calc As cWaterWaveCalculations
                    '--make calcs for the centreline
					calc = New cWaterWaveCalculations
                    '--load the class with the required params
					calc.WaveHeight = mWave.WaveHeight
					calc.WavePeriod = mTused
					calc.StillWaterDepth = mWave.StillWaterDepth
					calc.Uposition = 0
					calc.Vposition = 0
					calc.CalculateWaveData()
                    '--calc the wave params, test for errors first
                    '--if ok, use the wave params (all positions)
					If calc.HaveInputDataError Then
						DisplayError(lbl_error, calc.InputDataErrorMessage)
					Else    '-- no errors
						mWave.WaveTheory = calc.WaveTheory
						mWave.WaveLength = calc.WaveLength
						mWave.WarningMessage = calc.InputDataWarningMessage
                        '--print the wave limits
						PlotWaveLimits()
					End If
				End If
			End If
		End If
		
	End Sub
	Private Sub SetUpCurrentGrid()
		
		Dim colCurrent As New DataGridViewCellStyle
		
		With Me.grdWGCurrent
			' Define the number of columns
			.ColumnCount = 2
			
			' Set some column names and widths
			.Columns.Item(0).Name = "Level"
			.Columns.Item(1).Name = "Current m/s"
			.RowHeadersWidth = 15
			.Columns.Item(0).Width = 50
			.Columns.Item(1).Width = 90
			
			
			colCurrent.Alignment = DataGridViewContentAlignment.MiddleCenter
			.ColumnHeadersDefaultCellStyle = colCurrent
			
			' Turn off SortMode to protect column headers
			.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
			.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
			
			.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			
		End With
		
	End Sub
	
	Public Sub PrintOutput(ByVal IsPrintPreview As Boolean)
		
		
		Dim myPrintDocument As System.Drawing.Printing.PrintDocument
		Dim myPrintController As System.Drawing.Printing.PrintController
		
		' The page state lives in fields and persists between print jobs, so it must be reset
		' before each preview or print.
		mPageCount = 0 ' The full data set may require more than one page.
		mPageNumber = 0
		myPrintDocument = New System.Drawing.Printing.PrintDocument
		' Tell which print controller to use.
		' Note that the default is the standard print controller, so the next statement
		' really is not necessary.
		myPrintController = New System.Drawing.Printing.StandardPrintController
		myPrintDocument.PrintController = myPrintController
		
		' Show the PrintDialog
		If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then 'using the standard built in dialog box
			' Set the printer defined in the dialog
			myPrintDocument.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
			' Tell the object to absolutely use the margins: All other values are default
			myPrintDocument.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
			' Graphics coordinates start at the top-left margin. The margins are in hundredths of
			' an inch.
			myPrintDocument.OriginAtMargins = True
		Else
            ' If printing is canceled, bail out
			myPrintDocument = Nothing
			Exit Sub
		End If
		
		' Set up the delegates
		AddHandler myPrintDocument.PrintPage, AddressOf PrintResults
		
		
		If IsPrintPreview Then
			' Assign a printdocument object to the dialog
			PrintPreviewDialog1.Document = myPrintDocument
			' Smooth the preview output
			PrintPreviewDialog1.UseAntiAlias = True
			'Maximize the dialog
			PrintPreviewDialog1.WindowState = System.Windows.Forms.FormWindowState.Maximized
			' Show the dialog which contains a PrintPreviewControl too.
			PrintPreviewDialog1.ShowDialog()
			
		Else
			
			myPrintDocument.Print()
		End If
		
		' Detached once ShowDialog or Print has returned, so a later job does not add a second
		' handler.
		RemoveHandler myPrintDocument.PrintPage, AddressOf PrintResults
	End Sub
	
	
	Private Sub PrintResults(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim yPos As Single
		' Each PrintPage call prints one section, chosen by mPageNumber. The section advances only
		' when mPageCount is 0. Otherwise the same section continues on the next page. yPos starts
		' at 0 on every page.
		If mPageNumber = 0 Then
			PrintWaveData(e, yPos)
			If mPageCount = 0 Then
				mPageNumber = mPageNumber + 1
				e.HasMorePages = True
			End If
		ElseIf mPageNumber = 1 Then
			PrintSurfaceData(e, yPos)
			If mPageCount = 0 Then
				mPageNumber = mPageNumber + 1
				e.HasMorePages = True
			End If
		ElseIf mPageNumber = 2 Then
            'In file frmWgInput print
			PrintNodeResults(e, yPos)
			If mPageCount = 0 Then
				mPageNumber = mPageNumber + 1
				e.HasMorePages = True
			End If
		Else
			
			Dim myFont As New System.Drawing.Font("Courier New", 10, System.Drawing.FontStyle.Regular)
			Dim LineHeight As Single = myFont.GetHeight(e.Graphics)
			' The footer starts four lines above the bottom margin and draws three lines.
			yPos = e.MarginBounds.Bottom - (4 * LineHeight)
			e.Graphics.DrawString(Footer1, myFont, System.Drawing.Brushes.Black, e.MarginBounds.Left, yPos)
			yPos = yPos + LineHeight
			e.Graphics.DrawString(Footer2, myFont, System.Drawing.Brushes.Black, e.MarginBounds.Left, yPos)
			yPos = yPos + LineHeight
			e.Graphics.DrawString(Footer3, myFont, System.Drawing.Brushes.Black, e.MarginBounds.Left, yPos)
			myFont.Dispose()
			' The footer page ends the job; the reset lets a print started from the preview begin
			' at the first page again.
			mPageNumber = 0
			e.HasMorePages = False
		End If
		
	End Sub
	
End Class
