' Computes fatigue and strength checks for a sacrificial anode's core and doubler connection under
' one of three load cases chosen by gAnalysis: pile-driving impulse accelerations ("pile"), a
' table of fatigue waves ("hydro_f") or a single storm wave ("hydro_s"). Inputs and results live
' in module-level globals and arrays that the form frm_struct fills and reads; array index 0 holds
' the storm wave and indices 1 to numb_waves hold fatigue waves. calc_results checks the
' input-error flags, runs pile_loading or calc_hydro, and then display_results fills the form
' labels for the chosen case. Wave tables are read and written as text files, and PrintOutput
' drives a page-by-page PrintDocument whose state lives in mPageNumber, mPageCount and two static
' row counters. Main must run first, since it sizes the arrays and sets the defaults that the
' other routines index into.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Drawing.Printing

Module modAnode

    ''' <summary>
    ''' Young's moduli in N/mm², the same unit as the yield stresses a_Fy and c_Fy.
    ''' </summary>
    Public Const E_steel As Integer = 210000
    Public Const E_aluminium As Integer = 70000
    ''' <summary>
    ''' Densities in kg/mm³; multiplying by 1.0E+09 gives kg/m³, so density_sea becomes 1025 kg/m³.
    ''' calc_hydro uses that scaled form for drag, where areas are in m², and the raw kg/mm³ form
    ''' for inertia, where volumes are in mm³.
    ''' </summary>
    Public Const density_Fe As Double = 0.00000785
    Public Const density_Al As Double = 0.00000275
    Public Const density_sea As Double = 0.000001025
    ''' <summary>
    ''' Standard gravity in m/s². calc_results multiplies the pile-driving accelerations given in g
    ''' by it, so 2 g becomes 19.614 m/s². wave_theory_nu uses it to form gT².
    ''' </summary>
    Public Const gGravity As Double = 9.807
    'Printing from vb to printer.
    Private mPageNumber As Single
    ''' <summary>
    ''' mPageNumber (declared above) records which print stage comes next, and mPageCount counts the
    ''' pages a table has spilled over. PrintOutput resets both, and the print routines steer them
    ''' across PrintPage events.
    ''' </summary>
    Private mPageCount As Single

    Public Const SW_SHOW As Short = 5
    ''' <summary>
    ''' Copied from RegisteredUser in Main once the security check passes, and passed to the printed
    ''' calculation-sheet header.
    ''' </summary>
    Public gRegisteredUser As String
    ''' <summary>
    ''' Main fills gAppName, gVersion as major.minor.build.revision of the assembly, gVersionDate
    ''' from the assembly description, and gHelpFile as anode.chm in the program folder.
    ''' </summary>
    Public gAppAboutMessage, gVersionDate, gVersion, gAppName, gVersionType, gHelpFile As String
    ''' <summary>
    ''' calc_results, display_results and PrintHeaderData all branch on these three strings; any
    ''' other value runs no calculation and leaves the result labels blank.
    ''' </summary>
    Public gAnalysis As String          ' "pile", "hydro_f" or "hydro_s"
    'to allow for errors in loading data (DAF's), on screen message and summary sheet
    '     may be inconsistant, clear out incase there is an error in loading. Anyway this is tested for
    '     before calcing results.
    Public flg_loading_err As Boolean   ' ="0"          insufficient loading data input
    ''' <summary>
    ''' Main starts both flags True, and calc_results refuses to calculate while either is set,
    ''' testing the loading flag first.
    ''' </summary>
    Public flg_structure_err As Boolean '  ="0"         insufficent structural input

    ''' <summary>
    ''' In this module it only chooses which sentence PrintHeaderData prints about composite action;
    ''' Main starts it False.
    ''' </summary>
    Public a_included As Boolean    '    "false - If A includes anode, use concrete props, calc composite,
    '      if false. Then calc core. Even if value is read in from a file
    Public wave_error As Boolean        ' false = error in wave loading data
    'structural data - anode
    Public a_L As Double             '    "0"         =optional overall length of anode including tapers (mm)
    Public a_La As Double            '    "0"         =effective length of anode (mm)
    Public a_D1 As Double            '    "0"         =dia of first cone (mm)
    Public a_T1 As Double            '    "0"         =thickness at dia D1 (mm)
    Public a_D2 As Double            '    "0"         =dia of 2nd cone (mm)
    Public a_t2 As Double            '    "0"         =2nd thickness (mm)
    Public a_h As Double             '   "0"          =height of anode portion above mudline (mm)
    Public a_Fy As Double            '    "0"         =yield stress of anode (MPa)
    ''' <summary>
    ''' Read here only by PrintHeaderData, which prints the size as a circular diameter (0) or as a
    ''' square side.
    ''' </summary>
    Public a_shape As Short           '    "0"              =0 round; 1 square
    Public a_dia As Double           '    "0"         =diameter or side length if square (mm)
    ''' <summary>
    ''' pile_loading resolves accelerations only for 0 and 90; any other value raises a message box
    ''' and leaves all accelerations at zero.
    ''' </summary>
    Public a_orient As Short          '    "0"          =0 x (or y) axis || the surface;  =90 x (or y) | to surface
    ''' <summary>
    ''' Degrees; Main defaults it to 90. calc_hydro and pile_loading convert it to radians with
    ''' PI/180.
    ''' </summary>
    Public a_theta As Double         '    "0"       transverse inclination (deg)
    Public c_tw As Double            '    "0"      =wall thickness of web (mm)
    Public c_dia As Double           '   "0"       =diameter of core (mm)
    Public c_Fy As Double            '   "0"       =yield stress of core (MPa)
    ''' <summary>
    ''' Divides the doubler shear and axial loads; it is only read when z_doubler is greater than
    ''' zero.
    ''' </summary>
    Public area_doubler As Double    '   "0"
    Public d_tw As Double            '    "0"     =doubler thickness for the above
    Public d_dia As Double           '  ="0"         =diameter of the doubler plate
    Public d_weld As Double           '    "0"         =weld thickness
    ''' <summary>
    ''' A value above zero switches on every doubler stress, damage and print line; zero or less
    ''' skips them.
    ''' </summary>
    Public z_doubler As Double       '    "0"        =elastic section modulus - doubler

    Public a_mass As Double          '    "0"        =mass of sacrificial anode (kg)
    Public c_mass As Double          '    "0"        =mass of core plus doubler, without anode
    '                            '           calc'ed for natural frequency calcs
    Public a_mass_y As Double        '    "0"
    Public a_mass_x As Double        '    "0"
    Public a_mass_z As Double        '   "0"
    'calc'ed, structural data
    Public z_core As Double          '    "0"      =elastic section modulus - core
    ''' <summary>
    ''' calc_hydro overwrites this on every call with the tube area from a_D1 and a_T1; pile_loading
    ''' divides axial loads by whatever value it holds.
    ''' </summary>
    Public area_core As Double       '    "0"
    'loading and response
    Public May_z_1 As Double         '   "0"     = 1 * y-axis bending moment at S due to z loading = F*y
    Public May_x_1 As Double         '   "0"     = 1 * y-axis bending moment at S due to x loading = F*x
    Public Max_y_1 As Double         '    "0"    = 1 * x-axis bending moment at S due to y loading = F*z
    Public Mby_x_1 As Double         '   "0"     = 1 * x-axis bending moment at B due to y loading = F*z
    'accelerations, displacements
    Public delta_z As Double         '   "0"  =vertical displacement of pile tip relative to sea bed. + downwards
    Public delta_x As Double         '   "0"  =horizontal displacement of pile tip (should be similar to y_y)
    Public delta_y As Double         '   "0"  =horizontal displacement of pile tip (should be similar to y_x)
    ''' <summary>
    ''' Natural circular frequencies in rad/s per direction. pile_loading divides the forcing
    ''' frequency by them to get the frequency ratios R_x, R_y and R_z.
    ''' </summary>
    Public w_y As Double             '   "0"        = w for natural freq of soil top spring in y direction
    Public w_x As Double             '   "0"        1/s radial freq.  DoF = theta_x
    Public w_z As Double             '   "0"        1/s axial freq.  DoF = theta_z
    ''' <summary>
    ''' Accelerations in g. calc_results converts g_fat_vert and g_fat_horiz to m/s² before calling
    ''' pile_loading.
    ''' </summary>
    Public g_stat_horiz As Double    '    "0"        static acceleration corresponding to load used in design check due to static loads
    Public g_fat_horiz As Double     '   "0"       equivalent static acceleration for fatigue check due to impulse loading
    Public g_fat_vert As Double      '  "0"
    Public g_stat_vert As Double     '   "0"
    ''' <summary>
    ''' pile_loading treats the impulse as half a sine lasting this many seconds, so its forcing
    ''' frequency is PI / g_dur; 0.01 s gives 314.16 rad/s.
    ''' </summary>
    Public g_dur As Double           '    "0"    = duration of impulse specifying fatigue check (s)
    ''' <summary>
    ''' Multiplied by 3.1 and divided by the S-N endurance to give the pile-driving damage.
    ''' print_pile also divides it by the damage to show blows to failure.
    ''' </summary>
    Public p_blows As Double         '    "0"    = no of blows to drive one pile
    ''' <summary>
    ''' Lower bound on each dynamic amplification factor: pile_loading uses the calculated DAF or
    ''' this value, whichever is larger. Main sets it to 1.
    ''' </summary>
    Public DAF_min As Double         '     "0"   =minimum specified DAF
    ''' <summary>
    ''' Count of fatigue waves. It is held as a Double but used as the upper bound of arrays and
    ''' loops; index 0 is the storm wave, so the arrays have numb_waves + 1 elements.
    ''' </summary>
    Public numb_waves As Double      '    "0"       no. of different waves to be used for fatigue response calcs
    'wave data
    Public w_H() As Double           '    "0"        =wave height
    Public w_T() As Double           '    "0"      =corresponding wave period

    ''' <summary>
    ''' Only two slots are read: w_d(0) is the storm still-water depth, and w_d(1) is the fatigue
    ''' depth shared by every fatigue wave.
    ''' </summary>
    Public w_d() As Double           '    "0"   =water depth
    ''' <summary>
    ''' Passed to the wave class as the vertical position. calc_results treats a value above w_d(1)
    ''' as the anode standing above still water, and the displays label it as the distance from the
    ''' mudline.
    ''' </summary>
    Public a_depth As Double         '    "0"=depth of anode below still water level
    Public Cd_s As Double            '    "0"   =drag coefficient
    Public Cm_s As Double            '    "0"   =mass coefficient
    ''' <summary>
    ''' Added to the horizontal particle velocity in the storm case only, with the sign of that
    ''' velocity, so a positive current raises the speed in either direction.
    ''' </summary>
    Public w_current As Double       '    "0"
    ''' <summary>
    ''' Added twice to each anode and core diameter in calc_hydro, one layer on each side, and once
    ''' to the tube radius in the velocity enhancement.
    ''' </summary>
    Public a_growth As Double        '    "0"    = marine growth thickness, typically 12.5mm

    ''' <summary>
    ''' Total Y-direction loads in N from the storm calculation, covering the main body plus the D1
    ''' part. disp_storm_results shows them divided by 1000 as kN.
    ''' </summary>
    Public gShearY_u As Single  '   "0"
    Public gShearY_v As Single  '   "0"
    Public w_occur() As Double       '    "0"  the total number of wave occurrences  over some period

    '
    '       Fatigue calcs 
    'global in modAnode for storing in datafile
    'data
    Public Cd_f As Double            '    "0"   =drag coefficient
    ''' <summary>
    ''' Fatigue drag and inertia coefficients, passed to calc_hydro for each fatigue wave; the storm
    ''' case uses Cd_s and Cm_s instead.
    ''' </summary>
    Public Cm_f As Double            '    "0"   =mass coefficient
    ''' <summary>
    ''' Set by calc_hydro from the wave class's theory name or by wave_theory_nu. The display and
    ''' print routines turn 1 and 2 back into names and show anything else as "not set".
    ''' </summary>
    Public gWaveTheory As Short      '    "0"   =1 Airy, 2 Stokes, other
    Public gLambda As Double         '    "0"   =wave length (m)
    'calcs
    Private DAF_y_c As Double
    Private DAF_z As Double
    Private DAF_x As Double
    Private DAF_y As Double
    Private DAF_x_c As Double
    Private DAF_z_c As Double
    ''' <summary>
    ''' Factor 1 + (Rtube/Rtotal)^2 that calc_hydro applies to wave velocities. It is kept for
    ''' display and printing, so it reflects the last wave calculated.
    ''' </summary>
    Private vel_enhancement As Double       '     "0"
    ''' <summary>
    ''' Stress ranges in MPa, twice the peak stress. Element 0 holds the pile-driving result, and
    ''' elements 1 to numb_waves hold the per-wave fatigue ranges.
    ''' </summary>
    Private S_b_c() As Double        ' "0"
    Private S_b_d() As Double        ' "0"
    ''' <summary>
    ''' Pile-driving damage sums. A value up to 1 passes and a value above 1 fails, both on screen
    ''' and in the printout.
    ''' </summary>
    Public damage_core As Double    '    "0"
    Public damage_doubler As Double '    "0"
    Public w_damage_c() As Double  '= w_occur / N_P_air(1.52 * S_b_c, a_T1)
    Public w_damage_d() As Double    '= w_occur / N_P_air(2.54 * S_b_d, d_weld)

    ''' <summary>
    ''' Fatigue damage totals over all waves. They are reset to zero at the start of each fatigue
    ''' run and compared with 1 for pass or fail.
    ''' </summary>
    Private damage_tot_c As Double
    Private damage_tot_d As Double
    Private IR_core_p As Double  '- primary cylindrical core /doubler connection interaction ratio
    Private IR_core As Double   '= IR_core_p + IR_core_s
    Private IR_doubler As Double  '= IR_doubler_s        't_d = d_weld
    Private IR_doubler_p As Double
    '
    Private u_pos As Double          '    "0"   
    Private v_pos As Double          '    "0"  
    ''' <summary>
    ''' Raw particle velocities and accelerations for each wave index, as returned by the wave
    ''' class, before any resolution or enhancement.
    ''' </summary>
    Private u_vel() As Double     '    "0"
    Private v_vel() As Double        '    "0"
    Private u_dot() As Double        '    "0"
    Private v_dot() As Double       '    "0"
    ''' <summary>
    ''' Wave length in m; only a storm run updates it.
    ''' </summary>
    Private w_length As Double        '    "0"
    Private slope As Double         '    "0"       (rad)
    ''' <summary>
    ''' True when the wave class reports the anode point above the water surface. Fatigue damage is
    ''' then zero, and the printouts flag an error.
    ''' </summary>
    Private AnodeInAir As Boolean

    ''' <summary>
    ''' Velocities resolved into the anode Y direction with velocity enhancement applied, and
    ''' accelerations resolved without it, for each wave index.
    ''' </summary>
    Private u_Y() As Double        '    "0"

    Private v_Y() As Double   '             "0"
    Private u_dot_Y() As Double   '          "0"
    Private v_dot_Y() As Double   '          "0"
    ''' <summary>
    ''' In N; these cover the main anode body and the D2 part, not the D1 part.
    ''' </summary>
    Private F_u() As Double    '     "0"  load from u, u* resolved in Y direction
    Private F_v() As Double  '               "0"  load from v, v* resolved in Y direction

    ''' <summary>
    ''' Peak shear stresses in MPa for core and doubler from the wave calculation: half the
    ''' resultant load over 0.4 times the area.
    ''' </summary>
    Private fv_max_c As Double
    ''' <summary>
    ''' Peak bending stresses in MPa. Both calc_hydro and pile_loading write them, so they hold the
    ''' result of whichever ran last.
    ''' </summary>
    Private f_max_c As Double
    Private f_max_d As Double
    Private fv_max_d As Double
    ''' <summary>
    ''' Allowable-stress multiplier that Punch_check applies to both its capacity formulas and its
    ''' 0.4 Fy cap; Main puts 1.33 in its text box.
    ''' </summary>
    Public Allow_SF As Double
    ''' <summary>
    ''' Squared in Punch_check's three Q reduction factors; Main puts 0.5 in its text box.
    ''' </summary>
    Public chord_A As Double

    Public datafile As String  'log of input data  (.csv)
    Public mRegisteredUser As String
    ''' <summary>
    ''' Text trace of the pile-driving calculation. pile_loading adds to it through AddCalcDetails,
    ''' and this module only ever appends.
    ''' </summary>
    Public gCalcDetails As String

    ''' <summary>
    ''' Appends one line, ended by a new line, to gCalcDetails; passing vbNewLine alone leaves a
    ''' blank line.
    ''' </summary>
    Public Sub AddCalcDetails(ByRef s As String)
        gCalcDetails = gCalcDetails & s & vbNewLine

    End Sub
    ''' <summary>
    ''' Fills the eight anode dimension text boxes from a text file, one trimmed line per box, in
    ''' the order anode_save writes them.
    ''' </summary>
    Sub anode_restore(ByVal fname As String)
        'reads the anode dimension entries back into the input boxes
        Dim w As Short
        w = FreeFile()
        ' Any error, such as a missing file or a file with fewer than eight lines, is skipped
        ' silently and execution carries on with the next statement, so some boxes may not get a
        ' value from the file.
        On Error Resume Next
     
        FileOpen(w, fname, OpenMode.Input)             '  open file
        Dim in_word As String
        in_word = LineInput(w)
        ' The box order txt_a_in_0 to txt_a_in_7 must match anode_save line for line, since the
        ' file carries no field names.
        frm_struct.txt_a_in_0.Text = in_word.Trim
        in_word = LineInput(w)
        frm_struct.txt_a_in_1.Text = in_word.Trim
        in_word = LineInput(w)
        frm_struct.txt_a_in_2.Text = in_word.Trim
        in_word = LineInput(w)
        frm_struct.txt_a_in_3.Text = in_word.Trim
        in_word = LineInput(w)
        frm_struct.txt_a_in_4.Text = in_word.Trim
        in_word = LineInput(w)
        frm_struct.txt_a_in_5.Text = in_word.Trim
        in_word = LineInput(w)
        frm_struct.txt_a_in_6.Text = in_word.Trim
        in_word = LineInput(w)
        frm_struct.txt_a_in_7.Text = in_word.Trim
        FileClose(w)
        frm_struct.txt_anode_d.Focus()

    End Sub

    ''' <summary>
    ''' Writes the raw text of the eight anode dimension boxes to a file, one per line, for
    ''' anode_restore to read back in the same order.
    ''' </summary>
    Sub anode_save(ByVal fname As String)
        'writes out  data for anode dims
        Dim w As Short
        w = FreeFile()
        ' Errors in opening or writing are skipped silently, so a failed save shows no message.
        On Error Resume Next
        FileOpen(w, fname, OpenMode.Output)
        PrintLine(w, frm_struct.txt_a_in_0.Text)
        PrintLine(w, frm_struct.txt_a_in_1.Text)
        PrintLine(w, frm_struct.txt_a_in_2.Text)
        PrintLine(w, frm_struct.txt_a_in_3.Text)
        PrintLine(w, frm_struct.txt_a_in_4.Text)
        PrintLine(w, frm_struct.txt_a_in_5.Text)
        PrintLine(w, frm_struct.txt_a_in_6.Text)
        PrintLine(w, frm_struct.txt_a_in_7.Text)
        FileClose(w)
    End Sub

    ''' <summary>
    ''' Computes wave kinematics at the anode for wave index i, resolves them into the anode Y
    ''' direction, and forms drag plus inertia loads, core bending and shear stresses, and doubler
    ''' stresses. Index 0 is the storm wave and 1 to numb_waves are fatigue waves; the caller
    ''' supplies the matching drag and inertia coefficients.
    ''' </summary>
    Public Sub calc_hydro(ByRef i As Double, ByRef Cd As Double, ByRef Cm As Double)
        'depends on fatigue/storm calcs, called with Cd_f, Cm_f or with Cd_s, Cm_s

        Dim Cores As Double
        Dim CoreM As Double
        Dim CoreMm As Double
        Dim Cores_dash As Double
        Dim CoreM_dash As Double
        Dim CoreMm_dash As Double
        Dim LoadRT As Double '=core shear normal to resultant direction
        Dim theta As Double
        Dim vz As Double
        ' A new wave calculator is made for each call, so no kinematics carry over between waves.
        Dim wave As New cWaterWaveCalculations()

        wave.WaveHeight = w_H(i)
        wave.WavePeriod = w_T(i)
        ' Index 0 uses the storm depth w_d(0); every fatigue index uses the single fatigue depth
        ' w_d(1).
        wave.StillWaterDepth = w_d(If(i = 0, 0, 1))
        wave.Uposition = 0 ' not used, but no default values for Uposition, Vposition, so set to zero or blank error msg shows up
        ' The kinematics are taken at height a_depth.
        wave.Vposition = a_depth
        wave.CalculateWaveData()
        ' On an input error the message goes to the loading error label and nothing for index i is
        ' updated, so its arrays keep their earlier values; callers test wave_error.
        If wave.HaveInputDataError Then
            Call frm_struct.DisplayError(frm_struct.lbl_error_L, wave.InputDataErrorMessage)
            wave_error = True
        Else
            wave_error = False
            ' Only these two theory names map to a theory number; any other name sets gWaveTheory
            ' to 0 and flags wave_error.
            If wave.WaveTheory = "Airy" Then
                gWaveTheory = 1
            ElseIf wave.WaveTheory = "Stokes 5th" Then
                gWaveTheory = 2
            Else
                gWaveTheory = 0
                wave_error = True
            End If
            'u, u* is horizontal to the right +ve
            If wave.PointIsAboveSurface Then
                AnodeInAir = True
            Else
                AnodeInAir = False
            End If
            u_vel(i) = wave.Uvelocity
            v_vel(i) = wave.Vvelocity
            u_dot(i) = wave.Uacceleration
            v_dot(i) = wave.Vacceleration

            ' The storm case adds current and records the wave length, and the fatigue case uses
            ' the wave velocity alone. Any other gAnalysis leaves vz at zero.
            Select Case gAnalysis
                Case "hydro_s"
                    ' The current takes the sign of the wave velocity: u = -1.2 m/s with a 0.5 m/s
                    ' current gives -1.7, and u = 1.2 gives 1.7.
                    If u_vel(i) < 0 Then                                            'load to left +  current
                        vz = u_vel(i) - w_current
                    Else
                        vz = u_vel(i) + w_current                                  'load to right + current
                    End If
                    w_length = wave.WaveLength
                Case "hydro_f"
                    vz = u_vel(i)
            End Select

            theta = a_theta * Math.PI / 180
            ' Velocity enhancement is 1 + ((tube radius + growth) / (a_h + tube radius))^2,
            ' dimensionless because all terms are in mm. With c_dia 400, a_growth 12.5 and a_h
            ' 300: 212.5 / 500 = 0.425, squared 0.181, giving 1.18.
            vel_enhancement = 1 + ((0.5 * c_dia + a_growth) / (a_h + 0.5 * c_dia)) ^ 2
            ' Horizontal terms scale with sin(theta) and vertical terms with -cos(theta). At the
            ' default theta of 90 degrees sin is 1 and cos is practically 0, so only the
            ' horizontal wave acts and v_Y is effectively zero.
            u_Y(i) = vz * Math.Sin(theta) * vel_enhancement
            v_Y(i) = -v_vel(i) * Math.Cos(theta) * vel_enhancement
            ' Accelerations are resolved the same way but are not enhanced.
            u_dot_Y(i) = u_dot(i) * Math.Sin(theta)
            v_dot_Y(i) = -v_dot(i) * Math.Cos(theta)

            ' Projected area of the main anode body in m²: (diameter + 2 x growth) in mm over
            ' 1000, times the effective length in mm over 1000.
            Cores = (a_dia + 2 * a_growth) / 1000 * a_La / 1000
            ' Displaced volume of the main body in mm³, for the inertia term.
            CoreM = a_La * Math.PI / 4 * (a_dia + 2 * a_growth) ^ 2
            ' Here ^ binds tighter than /, so / 1000 ^ 2 divides by 1,000,000 and turns mm² into
            ' m². The D1 part is taken over twice the height a_h.
            Cores_dash = 2 * ((a_D1 + 2 * a_growth) * a_h) / 1000 ^ 2    ' / 1000^2 for N/m and Nm/m
            ' Drag area of the remaining length a_L - a_La at diameter D2, also in m²; it is added
            ' to the main body area below.
            CoreM_dash = (a_D2 + 2 * a_growth) * (a_L - a_La) / 1000 ^ 2
            ' Volumes in mm³ of the D1 part over 2 x a_h and of the D2 part over a_L - a_La, for
            ' the inertia terms.
            CoreMm = 2 * a_h * Math.PI / 4 * (a_D1 + 2 * a_growth) ^ 2
            CoreMm_dash = (a_L - a_La) * Math.PI / 4 * (a_D2 + 2 * a_growth) ^ 2
            Dim ACoreLoad_u As Double
            Dim ACoreLoad_v As Double
            Dim ACoreLoad_u_dash As Double
            Dim ACoreLoad_v_dash As Double
            Dim ACoreMoment_u As Double
            Dim ACoreMoment_v As Double
            Dim ACoreMoment_u_dash As Double
            Dim ACoreMoment_v_dash As Double

            ' Drag force in N is 0.5 Cd rho A u|u|, with rho scaled to kg/m³ and A in m²; u|u|
            ' keeps the sign of the flow. For Cd 0.7, A 0.1 m² and u 2 m/s: 0.5 x 0.7 x 1025 x 0.1
            ' x 4 = 143.5 N.
            ACoreLoad_u = 0.5 * Cd * density_sea * 1.0E+09 * (Cores + CoreM_dash) * u_Y(i) * Math.Abs(u_Y(i))
            ACoreLoad_u_dash = 0.5 * Cd * density_sea * 1.0E+09 * Cores_dash * u_Y(i) * Math.Abs(u_Y(i))
            ' Inertia force in N: Cm times density in kg/mm³ times volume in mm³ gives kg, which
            ' is then multiplied by acceleration in m/s².
            ACoreMoment_u = Cm * density_sea * (CoreM + CoreMm_dash) * u_dot_Y(i)
            ACoreMoment_u_dash = Cm * density_sea * CoreMm * u_dot_Y(i)

            ' The vertical v terms mirror the horizontal ones, using the same areas and volumes.
            ACoreLoad_v = 0.5 * Cd * density_sea * 1.0E+09 * (Cores + CoreM_dash) * v_Y(i) * Math.Abs(v_Y(i))
            ACoreLoad_v_dash = 0.5 * Cd * density_sea * 1.0E+09 * Cores_dash * v_Y(i) * Math.Abs(v_Y(i))
            ACoreMoment_v = Cm * density_sea * (CoreM + CoreMm_dash) * v_dot_Y(i)
            ACoreMoment_v_dash = Cm * density_sea * CoreMm * v_dot_Y(i)

            ' F_u and F_v cover the main body plus the D2 part. The D1 part is kept apart in LoadV
            ' and LoadC because it enters the moment with a different lever arm.
            F_u(i) = ACoreLoad_u + ACoreMoment_u
            F_v(i) = ACoreLoad_v + ACoreMoment_v

            Dim LoadV As Double
            Dim LoadC As Double
            LoadV = ACoreLoad_u_dash + ACoreMoment_u_dash
            LoadC = ACoreLoad_v_dash + ACoreMoment_v_dash

            Dim LoadR_core As Double
            Dim LoadR_dash As Double

            ' The u and v loads are summed as scalars, since both are already resolved along anode
            ' Y.
            LoadR_core = F_u(i) + F_v(i)
            LoadR_dash = LoadV + LoadC

            ' Total Y loads per source for display: main body plus D1 part.
            gShearY_u = F_u(i) + ACoreLoad_u_dash + ACoreMoment_u_dash
            gShearY_v = F_v(i) + ACoreLoad_v_dash + ACoreMoment_v_dash
            'moments about core/doubler junction
            Dim MoY_core_a_Nmm As Double
            Dim MoZ_core_a_Nmm As Double
            ' Moment at the core/doubler junction in N.mm: the main load times the unit-moment
            ' lever Max_y_1, plus the D1 load times a_h / 4 (0.5 x load x a_h / 2).
            MoY_core_a_Nmm = LoadR_core * Max_y_1 + 0.5 * LoadR_dash * a_h / 2
            ' No second-axis moment is applied, so tau is zero and each bending stress reduces to
            ' the absolute value of sig.
            MoZ_core_a_Nmm = 0

            ' Annular area in mm² of a tube with diameter a_D1 and wall a_T1. With D1 100 and T1
            ' 10: PI/4 x (10000 - 6400) = 2827 mm². This overwrites the shared area_core.
            area_core = Math.PI / 4 * (a_D1 ^ 2 - (a_D1 - 2 * a_T1) ^ 2)
            ' shear stress = load/(0.4 * area)
            fv_max_c = 0.5 * Math.Sqrt((LoadR_core + LoadR_dash) ^ 2 + LoadRT ^ 2) / (0.4 * area_core)
            ' Core shear above and doubler shear here are half the total Y load over 0.4 x area;
            ' 10000 N on 2827 mm² gives 0.5 x 10000 / 1130.8 = 4.42 MPa. The doubler is only
            ' checked when a doubler section modulus is present.
            If z_doubler > 0 Then
                fv_max_d = 0.5 * Math.Sqrt((LoadR_core + LoadR_dash) ^ 2 + LoadRT ^ 2) / (0.4 * area_doubler)
            End If

            'bending stress at core to doubler weld
            Dim sig_core_c As Double
            Dim tau_core_c As Double
            Dim sig_doubler_c As Double
            Dim tau_doubler_c As Double

            ' Bending stress in MPa: moment in N.mm over section modulus in mm³.
            sig_core_c = MoY_core_a_Nmm / z_core
            tau_core_c = MoZ_core_a_Nmm / z_core
            f_max_c = Math.Sqrt(sig_core_c ^ 2 + tau_core_c ^ 2)

            If z_doubler > 0 Then
                sig_doubler_c = MoY_core_a_Nmm / z_doubler
                tau_doubler_c = MoZ_core_a_Nmm / z_doubler
                f_max_d = Math.Sqrt(sig_doubler_c ^ 2 + tau_doubler_c ^ 2)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Entry point for a calculation: clears both error labels, refuses to run while an input flag
    ''' is set, runs the calculation for gAnalysis and then shows results. A fatigue run that hits a
    ''' wave or depth error returns early without calling display_results, so the old results stay
    ''' on screen.
    ''' </summary>
    Public Sub calc_results()
        'calcs start here (clicking button in dialog box)
        frm_struct.DisplayError(frm_struct.lbl_error_L, "CLEAR")
        frm_struct.DisplayError(frm_struct.lbl_error, "CLEAR")
        Dim i As Short
        If flg_loading_err = True Then
            Call frm_struct.DisplayError(frm_struct.lbl_error_L, "Insufficient Loading data")
            Exit Sub
        End If
        If flg_structure_err = True Then
            Call frm_struct.DisplayError(frm_struct.lbl_error, "Insufficient Anode data")
            Exit Sub
        End If

        Select Case gAnalysis
            Case "pile"
                ' Accelerations arrive in g and are passed on in m/s², vertical first.
                pile_loading(g_fat_vert * gGravity, g_fat_horiz * gGravity)
            Case "hydro_f"
                ' Totals are reset here and summed over every wave row; skipped rows add zero.
                damage_tot_c = 0
                damage_tot_d = 0

                For i = 1 To numb_waves
                    ' A row whose height or period is not above zero is skipped: its stress ranges
                    ' and damages are zeroed, and control jumps to the summing step.
                    If (w_H(i) > 0 And w_T(i) > 0) Then
                        ' Stops the whole run with a message when the anode height exceeds the
                        ' fatigue water depth.
                        If a_depth > w_d(1) Then
                            frm_struct.DisplayError(frm_struct.lbl_error_L, "Anode is above SWL")
                            Exit Sub
                        Else
                            calc_hydro(i, Cd_f, Cm_f)
                        End If
                        ' Any wave error ends the run at once, and later waves are not calculated.
                        If wave_error Then
                            Exit Sub
                        End If
                    Else
                        S_b_c(i) = 0
                        S_b_d(i) = 0
                        w_damage_c(i) = 0
                        w_damage_d(i) = 0
                        GoTo zzz
                    End If
                    'damage tot
                    S_b_c(i) = 2 * f_max_c
                    ' Both ranges are twice the peak stresses left by calc_hydro for this wave.
                    S_b_d(i) = 2 * f_max_d
                    ' A wave that leaves the anode in air contributes no stress range and no
                    ' damage.
                    If AnodeInAir Then
                        S_b_c(i) = 0
                        S_b_d(i) = 0
                        w_damage_c(i) = 0
                        w_damage_d(i) = 0
                    Else
                        ' Damage per wave is occurrences over cycles to failure. The core range is
                        ' scaled by 1.52 at thickness a_T1, and the doubler range by 2.54 at the
                        ' weld size. Example: 100000 occurrences, core range 40 MPa, a_T1 12: 1.52
                        ' x 40 = 60.8 MPa, which is above 53, so N = 10^(12.182 - 3 x 1.784),
                        ' about 6.77E+06, and the damage is about 0.0148.
                        w_damage_c(i) = w_occur(i) / N_P_air(1.52 * S_b_c(i), a_T1)
                        If z_doubler > 0 Then
                            w_damage_d(i) = w_occur(i) / N_P_air(2.54 * S_b_d(i), d_weld)
                        End If
                    End If
' The skip path and the normal path meet here, so every row adds its damage, possibly zero, to the
' totals.
zzz:
                    damage_tot_c = damage_tot_c + w_damage_c(i)
                    damage_tot_d = damage_tot_d + w_damage_d(i)
                Next i
            Case "hydro_s"
                ' The storm wave is index 0 and uses the storm coefficients.
                Call calc_hydro(0, Cd_s, Cm_s)
        End Select

        Call display_results()

    End Sub
    ''' <summary>
    ''' Shows the per-wave fatigue table in the list box and the total damages, with green or red
    ''' pass/fail flags.
    ''' </summary>
    Sub disp_fatigue_results()
            With frm_struct
                .lst_results.Visible = True
                .lbl_lst_results.Visible = True
                .lbl_lst_results.Text = " Sb is the stress range, damg (c) is the damage to the core for Sb."
                Dim s_title As String = "Sb is the stress range, damg (c) is the damage to the core for Sb." & vbNewLine
                s_title += " H (m)    T (s)      Sb core      Sb doub      Occurrence           dam (c)          dam(d)                                       "
                .lbl_lst_results.Text = s_title
                .lst_results.Items.Clear()
                Dim s_data As String
            Dim i As Short
                For i = 1 To numb_waves
                ' Only rows with a positive height are listed, so skipped rows do not appear.
                If (w_H(i) > 0) Then
                    s_data = Format(w_H(i), " 0.00") & vbTab
                    s_data = s_data & Format(w_T(i), "0.00") & vbTab
                    s_data = s_data & Format(S_b_c(i), " 0.0") & vbTab
                    s_data = s_data & Format(S_b_d(i), " 0.0") & vbTab
                    s_data = s_data & Format(w_occur(i), "0") & vbTab
                    s_data = s_data & Format(w_damage_c(i), "0.000") & vbTab
                    s_data = s_data & Format(w_damage_d(i), "0.000")
                    .lst_results.Items.Add(s_data)
                End If
                Next
                .lbl_gen_0.Text = "Analysis"
                .lbl_results_0.Text = "Fatigue wave loading"
                .lbl_gen_1.Text = "depth below SWL   (m)"
                .lbl_results_1.Text = w_d(1)
                .lbl_gen_2.Text = "depth below anode (m)"
                .lbl_results_2.Text = a_depth
                .lbl_gen_14.Text = "damage to core     = "
                .lbl_results_14.Text = Format(damage_tot_c, "0.000")
                .lbl_gen_15.Text = "damage to doubler = "
                .lbl_results_15.Text = Format(damage_tot_d, "0.000")
                ' A total damage of 1 or less passes (green, blank); above 1 fails (red, "X"). RGB
                ' builds an OLE colour, which ColorTranslator.FromOle turns into a Color.
                If damage_tot_c <= 1 Then
                    .lbl_pass_fail_0.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
                    .lbl_pass_fail_0.Text = ""
                Else
                    .lbl_pass_fail_0.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    .lbl_pass_fail_0.Text = "X"
                End If
                If damage_tot_d <= 1 Then
                    .lbl_pass_fail_1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
                    .lbl_pass_fail_1.Text = ""
                Else
                    .lbl_pass_fail_1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                    .lbl_pass_fail_1.Text = "X"
                End If
                .lbl_gen_16.Text = "velocity enhancement"
                .lbl_results_16.Text = Format(vel_enhancement, "0.00")
            End With
    End Sub
    ''' <summary>
    ''' Shows masses, calculated and used DAFs, the index-0 stress ranges and the pile damages, and
    ''' makes both pass/fail flags visible.
    ''' </summary>
    Sub disp_pile_results()
        With frm_struct
            .lst_results.Visible = False
            .lbl_lst_results.Visible = False
            .lbl_gen_0.Text = "Analysis"
            .lbl_gen_1.Text = "anode mass = "
            .lbl_gen_2.Text = "core  mass = "
            .lbl_gen_3.Text = "dynamic masses (kg)"
            .lbl_gen_4.Text = "x = "
            .lbl_gen_5.Text = "y = "
            .lbl_gen_6.Text = "z = "
            .lbl_gen_7.Text = "DAF's "
            .lbl_gen_8.Text = "x = "
            .lbl_gen_9.Text = "y = "
            .lbl_gen_10.Text = "z = "
            .lbl_gen_11.Text = "Stress range Sb  (MPa)"
            .lbl_gen_12.Text = "core     = "
            .lbl_gen_13.Text = "doubler  = "
            .lbl_gen_14.Text = "damage to core    = "
            .lbl_gen_15.Text = "damage to doubler = "
        
            .lbl_results_0.Text = "Pile driving fatigue analysis"
            .lbl_results_1.Text = Format(a_mass, "0.0") & " kg"
            .lbl_results_2.Text = Format(c_mass, "0.0") & " kg"
            .lbl_results_3.Text = ""
            .lbl_results_4.Text = Format(a_mass_x, "0.0")
            .lbl_results_5.Text = Format(a_mass_y, "0.0")
            .lbl_results_6.Text = Format(a_mass_z, "0.0")
            ' Heading for the paired DAF columns below: the values before and after the DAF_min
            ' floor.
            .lbl_results_7.Text = "calc'ed       used"
            .lbl_results_8.Text = Format(DAF_x_c, "0.00") & "      " & Format(DAF_x, "0.00")
            .lbl_results_9.Text = Format(DAF_y_c, "0.00") & "      " & Format(DAF_y, "0.00")
            .lbl_results_10.Text = Format(DAF_z_c, "0.00") & "      " & Format(DAF_z, "0.00")
            .lbl_results_11.Text = " "
            .lbl_results_12.Text = Format(S_b_c(0), " 0.00")
            .lbl_results_13.Text = Format(S_b_d(0), " 0.00")
            .lbl_results_14.Text = Format(damage_core, "0.000")
            .lbl_results_15.Text = Format(damage_doubler, "0.000")
            ' Damage of 1 or less passes. The flag is made visible in both branches because
            ' display_results hides it first.
            If damage_core <= 1 Then
                .lbl_pass_fail_0.Visible = True
                .lbl_pass_fail_0.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
                .lbl_pass_fail_0.Text = ""
            Else
                .lbl_pass_fail_0.Visible = True
                .lbl_pass_fail_0.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                .lbl_pass_fail_0.Text = "X"
            End If
            If damage_doubler <= 1 Then
                .lbl_pass_fail_1.Visible = True
                .lbl_pass_fail_1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(0, 255, 0))
                .lbl_pass_fail_1.Text = ""
            Else
                .lbl_pass_fail_1.Visible = True
                .lbl_pass_fail_1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 0, 0))
                .lbl_pass_fail_1.Text = "X"
            End If
        End With
    End Sub
    ''' <summary>
    ''' Shows storm kinematics, current, resolved velocities, Y loads in kN, and core and doubler
    ''' stresses for wave index 0.
    ''' </summary>
    Sub disp_storm_results()
        With frm_struct
            .lst_results.Visible = True
            .lbl_lst_results.Visible = True
            Dim s_data As String

            s_data = " u and v are the horizontal and vertical particle velocities and accelerations." & vbNewLine
            s_data = s_data & " u, u* are +ve left to right.      v, v* are +ve upwards (to surface)."
            .lbl_lst_results.Text = s_data
            .lst_results.Items.Clear()
            s_data = "H (m)" & vbTab
            s_data = s_data & "T (s)  " & vbTab
            s_data = s_data & "u (m/s)" & vbTab
            s_data = s_data & "v (m/s)" & vbTab
            s_data = s_data & "u*(m/s2)" & vbTab
            s_data = s_data & "v*(m/s2)"

            .lst_results.Items.Add(s_data)
            s_data = Format(w_H(0), " 0.00") & vbTab
            s_data = s_data & Format(w_T(0), "0.00") & vbTab
            s_data = s_data & Format(u_vel(0), "0.000") & vbTab
            s_data = s_data & Format(v_vel(0), "0.000") & vbTab
            s_data = s_data & Format(u_dot(0), "0.000") & vbTab
            s_data = s_data & Format(v_dot(0), "0.000")
            .lst_results.Items.Add(s_data)
            s_data = "Current velocity"
            .lst_results.Items.Add(s_data)
            s_data = " " & vbTab
            s_data = s_data & " " & vbTab
            s_data = s_data & Format(w_current, "0.000")
            .lst_results.Items.Add(s_data)
            s_data = "wave + current velocities after allowing for theta and velocity enhancement"
            .lst_results.Items.Add(s_data)
            s_data = " " & vbTab
            s_data = s_data & " " & vbTab
            s_data = s_data & Format(u_Y(0), "0.000") & vbTab
            s_data = s_data & Format(v_Y(0), "0.000") & vbTab
            .lst_results.Items.Add(s_data)
            .lbl_gen_0.Text = "Analysis"
            .lbl_results_0.Text = "Storm wave loading"
            .lbl_gen_1.Text = "wave height       (m)"
            ' Option Strict Off lets the Double be assigned to Text directly.
            .lbl_results_1.Text = w_H(0)
            .lbl_gen_2.Text = "wave period       (s)"
            .lbl_results_2.Text = w_T(0)
            .lbl_gen_3.Text = "still water depth (m)"
            .lbl_results_3.Text = w_d(0)
            .lbl_gen_4.Text = "mudline to  anode (m)"
            .lbl_results_4.Text = a_depth
            If gWaveTheory = 1 Then
                .lbl_gen_5.Text = "Airy"
            ElseIf gWaveTheory = 2 Then
                .lbl_gen_5.Text = "Stokes 5th"
            Else
                .lbl_gen_5.Text = "theory not set"
            End If
            .lbl_gen_6.Text = "wave length       (m)"
            .lbl_results_6.Text = Format(w_length, "0.0")
            .lbl_gen_7.Text = "Total loading in Y dir"
            .lbl_results_7.Text = ""
            .lbl_gen_8.Text = "from u, u*      (kN)"
            ' Loads are held in N, so dividing by 1000 shows kN.
            .lbl_results_8.Text = Format(gShearY_u / 1000, "0.000")
            .lbl_gen_9.Text = "from v, v*      (kN)"
            .lbl_results_9.Text = Format(gShearY_v / 1000, "0.000")
            .lbl_gen_10.Text = "core moment   (kNm)"
            ' The core moment is recovered as section modulus times peak stress; N.mm divided by
            ' 1,000,000 gives kN.m. With z_core 50000 mm³ and f_max_c 100 MPa: 5,000,000 N.mm,
            ' shown as 5.000.
            .lbl_results_10.Text = Format(z_core * f_max_c / 1000000, "0.000")
            .lbl_gen_11.Text = "Stresses (MPa)"
            .lbl_results_11.Text = " "
            .lbl_gen_12.Text = "core"
            .lbl_results_12.Text = Format(f_max_c, " 0.00")
            .lbl_gen_13.Text = "doubler"
            .lbl_results_13.Text = Format(f_max_d, " 0.00")
            .lbl_gen_16.Text = "velocity enhancement"
            .lbl_results_16.Text = Format(vel_enhancement, "0.00")
            .lbl_gen_14.Text = "Shear,    core = "
            .lbl_results_14.Text = Format(fv_max_c, "0.00")
            .lbl_gen_15.Text = "Shear, doubler = "
            .lbl_results_15.Text = Format(fv_max_d, "0.00")


        End With
    End Sub
    ''' <summary>
    ''' Blanks every label and hides the pass/fail flags, then lets the routine for the current
    ''' gAnalysis fill its own subset, so labels a case does not use stay empty.
    ''' </summary>
    Sub display_results()
        With frm_struct
            .lbl_pass_fail_0.Visible = False
            .lbl_pass_fail_0.Text = ""
            .lbl_pass_fail_1.Visible = False
            .lbl_pass_fail_1.Text = ""
            .lbl_gen_0.Text = "" 'lbl_gen_ and .lbl_results_ labels are laid out in area to print.
            .lbl_results_0.Text = "" 'these contain most results. lst_results listarea allows for more detailed data.
            .lbl_gen_1.Text = ""
            .lbl_results_1.Text = ""
            .lbl_gen_2.Text = ""
            .lbl_results_2.Text = ""
            .lbl_gen_3.Text = ""
            .lbl_results_3.Text = ""
            .lbl_gen_4.Text = ""
            .lbl_results_4.Text = ""
            .lbl_gen_5.Text = ""
            .lbl_results_5.Text = ""
            .lbl_gen_6.Text = ""
            .lbl_results_6.Text = ""
            .lbl_gen_7.Text = ""
            .lbl_results_7.Text = ""
            .lbl_gen_8.Text = ""
            .lbl_results_8.Text = ""
            .lbl_gen_9.Text = ""
            .lbl_results_9.Text = ""
            .lbl_gen_10.Text = ""
            .lbl_results_10.Text = ""
            .lbl_gen_10.Text = ""
            .lbl_results_10.Text = ""
            .lbl_gen_11.Text = ""
            .lbl_results_11.Text = ""
            .lbl_gen_12.Text = ""
            .lbl_results_12.Text = ""
            .lbl_gen_13.Text = ""
            .lbl_results_13.Text = ""
            .lbl_gen_14.Text = ""
            .lbl_results_14.Text = ""
            .lbl_gen_15.Text = ""
            .lbl_results_15.Text = ""
            .lbl_gen_16.Text = ""
            .lbl_results_16.Text = ""
            .lbl_gen_17.Text = ""
            .lbl_results_17.Text = ""
        End With

        ' An unrecognised gAnalysis leaves the cleared labels blank.
        Select Case gAnalysis
            Case "pile"
                disp_pile_results()
            Case "hydro_f"
                disp_fatigue_results()
            Case "hydro_s"
                disp_storm_results()
        End Select


    End Sub
    ''' <summary>
    ''' Forms the nondimensional ratios of a tubular joint from the chord diameter Dc and wall Tc
    ''' and the brace diameter db and wall TB (T = TB/Tc, beta = db/Dc, ksi = Dc/(2 Tc)), then
    ''' evaluates the listed factor expressions from them in turn.
    ''' </summary>
    Sub Lloyds_T(ByRef Dc As Double, ByRef Tc As Double, ByRef db As Double, ByRef TB As Double)

        'Cylindrical punching shear function - piecewise expressions

        Dim gamma As Double
        Dim alpha As Double
        Dim ksi As Double
        Dim aK1 As Double
        Dim aK2 As Double
        Dim aK3 As Double
        Dim C1 As Double
        Dim C2 As Double
        Dim Cp1 As Double
        Dim Cp2 As Double
        Dim Cp3 As Double
        Dim YI1 As Double
        Dim YI2 As Double
        Dim YI3 As Double
        Dim YI4 As Double
        Dim YI5 As Double
        Dim YO1 As Double
        Dim YO2 As Double
        Dim YO3 As Double
        Dim T As Double
        Dim beta As Double
        Dim S1 As Double
        'C       COMPUTE SOME GEOMETRIC PARAMETERS
        '        DLL BRACE PARAMETER
        T = TB / Tc
        '        DLL CHORD PARAMETER
        beta = db / Dc
        '        EQ. 4.1, ESDEP MANUAL
        ksi = Dc / (2 * Tc)
        'C     . COMPUTE INPLANE AND OUTOFPLANE FACTORS IN FUNCTION
        '        EQ. 4.5, ESDEP MANUAL
        alpha = Math.PI / 2
        ' The joint angle alpha is fixed at PI/2 and gamma at 13, so every Sin(alpha) power below
        ' is 1 and Cos(alpha) is practically 0.
        gamma = 13
        '        EQ. 4.4, ESDEP MANUAL
        S1 = 0.7
        '        EQ. 4.3(A), ESDEP MANUAL
        aK1 = (S1 * T * (beta - T / (2 * ksi)) * (gamma / 2 - beta / Math.Sin(alpha))) * Math.Sin(alpha)
        '        EQ. 4.3, ESDEP MANUAL
        C1 = 1 - 3 / (2 * ksi)
        'C       EQ. 4.2, ESDEP MANUAL
        aK2 = aK1 / C1
        'C        EQ. 4.6, ESDEP MANUAL
        C2 = 30 * T ^ 1.5 * (1.2 - beta) * (Math.Cos(alpha) ^ 4 + 0.15)
        ' With Cos(alpha) near zero, C2 = 30 x T^1.5 x (1.2 - beta) x 0.15. For T 1 and beta 0.5
        ' that is 3.15; with ksi 20, aK3 = 1.5 + 0.1575 = 1.66.
        aK3 = 1.5 + C2 / ksi
        'C     COMPUTE INPLANE AND OUTOFPLANE QIP FACTORS
        'C        EQ. 4.7, ESDEP MANUAL
        Cp1 = 1
        'C        EQ. 4.7, ESDEP MANUAL
        Cp2 = 1
        'C        EQ. 4.7, ESDEP MANUAL
        Cp3 = 1
        'C    COMPUTE INPLANE AND OUTOFPLANE QLP FACTORS
        'C        EQ. 4.8, ESDEP MANUAL
        YI1 = T * ksi ^ 1.2 * beta * (2.12 - 2 * beta) * Math.Sin(alpha) ^ 2
        ' These in-plane factors use the same T, beta and ksi; with Sin(alpha) equal to 1, the
        ' angle terms drop out.
        YI2 = T * ksi ^ 0.2 * (3.5 - 2.4 * beta) * Math.Sin(alpha) ^ 0.3
        YI3 = 1 + T ^ 0.6 * ksi ^ 1.3 * beta * (0.76 - 0.7 * beta) * Math.Sin(alpha) ^ 2.2
        'C        EQ. 4.9, ESDEP MANUAL
        YI4 = 2.6 * beta ^ 0.65 * ksi ^ (0.3 - 0.5 * beta)
        'C       EQ. 4.10, ESDEP MANUAL
        YI5 = T * ksi * beta * (1.4 - beta ^ 5) * Math.Sin(alpha) ^ 1.7
        'C       EQ. 4.11, ESDEP MANUAL
        YO1 = 1 + T ^ 0.6 * ksi ^ 1.3 * beta * (0.27 - 0.2 * beta ^ 5) * Math.Sin(alpha) ^ 1.7
        'C       EQ. 4.12, ESDEP MANUAL
        YO2 = 1.22 * T ^ 0.8 * beta * ksi ^ (1 - 0.68 * beta) * Math.Sin(alpha) ^ (1 - beta ^ 3)
        'C       EQ. 4.13, ESDEP MANUAL
        YO3 = 1 + T ^ 0.2 * ksi * beta * (0.26 - 0.21 * beta) * Math.Sin(alpha) ^ 1.5

    End Sub
    ''' <summary>
    ''' Reads a fatigue wave file in two passes: the first counts non-comment lines to size the
    ''' arrays, and the second pulls the numbers out of each line. Column 1 is height, column 2 is
    ''' period, and columns 3 to 25 are occurrence counts that are summed. The storm inputs are then
    ''' copied into index 0 and the wave grid is refilled.
    ''' </summary>
    Sub loads_restore(ByVal fname As String)
        '  RESTORE - this reads the fatigue wave file, restores w_H(..),  w_T(..)   w_occur(..)
        Dim w As Short
        w = FreeFile()
        ' File and parse errors are skipped silently, and execution continues with the next
        ' statement.
        On Error Resume Next
        FileOpen(w, fname, OpenMode.Input)             '  open file

        Dim hydro_data(,) As Single
        Dim in_word As String
        Dim xx As String
        Dim i As Short
        Dim j As Short
        Dim word_counter As Short
        i = 0
        Do
            in_word = LineInput(w)
            in_word = LTrim(RTrim(in_word))
            ' Lines starting with "*" are comments. Continue Do jumps to the Loop Until test, so
            ' EOF still ends the loop.
            If Left(in_word, 1) = "*" Then
                Continue Do
            End If
            ' Blank lines are counted as waves too, giving rows of zero height that later routines
            ' skip.
            i = i + 1
        Loop Until EOF(w)
        FileClose(w)
        ' One row per counted line plus row 0, and 26 columns so that indices 1 to 25 can hold
        ' numbers.
        ReDim hydro_data(i, 25)
        numb_waves = i

        FileOpen(w, fname, OpenMode.Input)             '  open file
        i = 0
        Do
            in_word = LineInput(w)
            in_word = LTrim(RTrim(in_word))
            xx = ""
            word_counter = 0
            If Left(in_word, 1) = "*" Then
                Continue Do
            End If
            i = i + 1

            ' Scans character by character. A digit or "." followed by another digit or "."
            ' extends the current number. One followed by anything else, including the end of the
            ' line where Mid returns an empty string, closes the number and stores it in the next
            ' column. Other characters, including "-", only separate numbers. "2.5 6.0 100 40"
            ' gives 2.5, 6, 100 and 40 in columns 1 to 4.
            For j = 1 To Len(in_word)
                Select Case Mid(in_word, j, 1)
                    Case ".", "0" To "9"
                        Select Case Mid(in_word, j + 1, 1)
                            Case ".", "0" To "9"
                                xx = xx + Mid(in_word, j, 1)
                            Case Else
                                xx = xx + Mid(in_word, j, 1)
                                word_counter = word_counter + 1
                                hydro_data(i, word_counter) = Val(xx)
                                xx = ""
                        End Select
                End Select
            Next j

        Loop Until EOF(w)
        FileClose(w)

        'w_occur has to be a double variable (.5 etc in subs, but counted as an int for plotting)

        ReDim w_H(numb_waves)
        ' ReDim without Preserve zeroes these arrays, so w_occur starts at zero before the
        ' occurrence columns are added into it.
        ReDim w_T(numb_waves)
        ReDim w_d(numb_waves)
        ReDim u_vel(numb_waves)
        ReDim v_vel(numb_waves)
        ReDim u_dot(numb_waves)
        ReDim v_dot(numb_waves)
        ReDim u_Y(numb_waves)
        ReDim v_Y(numb_waves)
        ReDim u_dot_Y(numb_waves)
        ReDim v_dot_Y(numb_waves)
        ReDim F_u(numb_waves)
        ReDim F_v(numb_waves)
        ReDim S_b_c(numb_waves)
        ReDim S_b_d(numb_waves)
        ReDim w_occur(numb_waves)
        ReDim w_damage_c(numb_waves)
        ReDim w_damage_d(numb_waves)



        ' Index 0 is refilled from the storm text boxes and w_d(1) from the fatigue depth box,
        ' since the ReDim above cleared them.
        w_H(0) = Val(frm_struct.txt_hydro_0.Text)
        w_T(0) = Val(frm_struct.txt_hydro_1.Text)
        w_d(0) = Val(frm_struct.txt_hydro_2.Text)
        w_d(1) = Val(frm_struct.txt_hydro_8.Text)
        ' add up the hydro_data occurrance data
        For i = 1 To numb_waves
            w_H(i) = hydro_data(i, 1)
            w_T(i) = hydro_data(i, 2)
            j = 3
            Do
                w_occur(i) = w_occur(i) + hydro_data(i, j)
                j = j + 1
            Loop Until j = 26
        Next i
        ' Set the grid content
        frm_struct.grid_fatigue.Rows.Clear()

        ' Grid rows are inserted at positions 0 to numb_waves - 1, matching wave indices 1 to
        ' numb_waves.
        For i = 1 To numb_waves
            frm_struct.grid_fatigue.Rows.Insert(i - 1, New Object() _
            {Format(w_H(i), " 0.00"), Format(w_T(i), "0.00 "), Format(w_occur(i), "#,0  ")})
        Next i
        ' The wave-entry button is disabled once a file has been loaded.
        frm_struct.cmd_fat_wave_enter.Enabled = False

    End Sub
    ''' <summary>
    ''' Reads a fatigue wave file with three space-separated fields per line (height, period,
    ''' occurrences), skipping "*" comment lines, and refills the arrays and grid as loads_restore
    ''' does. This is the layout loads_save writes.
    ''' </summary>
    Sub loads_restore_nu(ByVal fname As String)
        '  RESTORE - this reads the fatigue wave file, restores w_H(..),  w_T(..)   w_occur(..)
        Dim w As Short
        w = FreeFile()
        On Error Resume Next
        FileOpen(w, fname, OpenMode.Input)             '  open file

        Dim hydro_data() As String
        Dim in_word As String
        Dim i As Short
        Dim j As Short
        i = 0
        Do
            in_word = LineInput(w)
            in_word = Trim(in_word)
            If Left(in_word, 1) = "*" Then
                Continue Do
            End If
            i = i + 1
        Loop Until EOF(w)
        FileClose(w)
        numb_waves = i
        ' Sized before the second pass so each parsed line can be stored straight into index j.
        ReDim w_H(numb_waves)
        ReDim w_T(numb_waves)
        ReDim w_occur(numb_waves)

        FileOpen(w, fname, OpenMode.Input)             '  open file
        i = 0
        j = 0
        Do
            in_word = LineInput(w)
            in_word = Trim(in_word)
            If Left(in_word, 1) = "*" Then
                Continue Do
            End If

            j = j + 1
            ' RemoveEmptyEntries lets any run of spaces separate fields, so the three-space gap
            ' loads_save writes splits cleanly. A line with fewer than three fields fails on the
            ' missing index and, under On Error Resume Next, leaves the remaining values zero.
            hydro_data = in_word.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

            w_H(j) = Val(hydro_data(0))
            w_T(j) = Val(hydro_data(1))
            w_occur(j) = Val(hydro_data(2))

        Loop Until EOF(w)
        FileClose(w)
        'w_occur has to be a double variable (.5 etc in subs, but counted as an int for plotting)

        ReDim Preserve w_H(numb_waves)
        ' Preserve keeps the parsed heights, periods and occurrences, while the derived arrays are
        ' re-created empty.
        ReDim Preserve w_T(numb_waves)
        ReDim w_d(numb_waves)
        ReDim u_vel(numb_waves)
        ReDim v_vel(numb_waves)
        ReDim u_dot(numb_waves)
        ReDim v_dot(numb_waves)
        ReDim u_Y(numb_waves)
        ReDim v_Y(numb_waves)
        ReDim u_dot_Y(numb_waves)
        ReDim v_dot_Y(numb_waves)
        ReDim F_u(numb_waves)
        ReDim F_v(numb_waves)
        ReDim S_b_c(numb_waves)
        ReDim S_b_d(numb_waves)
        ReDim Preserve w_occur(numb_waves)
        ReDim w_damage_c(numb_waves)
        ReDim w_damage_d(numb_waves)

        ' Index 0 and w_d(1) come from the storm and fatigue-depth text boxes, as in
        ' loads_restore.
        w_H(0) = Val(frm_struct.txt_hydro_0.Text)
        w_T(0) = Val(frm_struct.txt_hydro_1.Text)
        w_d(0) = Val(frm_struct.txt_hydro_2.Text)
        w_d(1) = Val(frm_struct.txt_hydro_8.Text)


        ' Set the grid content
        frm_struct.grid_fatigue.Rows.Clear()

        For i = 1 To numb_waves
            frm_struct.grid_fatigue.Rows.Insert(i - 1, New Object() _
            {Format(w_H(i), " 0.00"), Format(w_T(i), "0.00 "), Format(w_occur(i), "#,0  ")})
        Next i
        frm_struct.cmd_fat_wave_enter.Enabled = False

    End Sub

    ''' <summary>
    ''' Writes fatigue waves 1 onward as "H   T   occurrences" lines after two "*" comment lines,
    ''' the layout that both loads_restore_nu and loads_restore read. There is no error trapping
    ''' here, so a failing open or write raises to the caller.
    ''' </summary>
    Sub loads_save(ByVal fname As String)

        ' ReadFatigueWaveGrid runs before the arrays are read for writing.
        frm_struct.ReadFatigueWaveGrid()
        Dim w As Short
        w = FreeFile()
        FileOpen(w, fname, OpenMode.Output)
        PrintLine(w, "* Comment.  program Anode, fatigue wave data")
        PrintLine(w, "* Height (m), T (sec), occurrances.......")
        ' Starts at 1, so the storm wave in index 0 is not written.
        For i As Short = 1 To w_H.GetUpperBound(0)
            PrintLine(w, w_H(i) & "   " & w_T(i) & "   " & w_occur(i))
        Next
        FileClose(w)

    End Sub
    ''' <summary>
    ''' Startup: runs the licence check and ends the program if it fails, then records application
    ''' details, puts default inputs in the form, and sizes every wave array to hold only the storm
    ''' entry.
    ''' </summary>
    Sub Main()
        Dim blnOK As Boolean
        ' SecurityCheck reports through its ByRef argument; End terminates the whole application
        ' when the result is False.
        SecurityCheck(blnOK)
        If Not blnOK Then
            End
        Else
            gRegisteredUser = RegisteredUser
            If System.IO.File.Exists(modSecurityCheck.LicenceDataFileName) Then
                'check for existing licence data file
                frm_struct.Client = modSecurityCheck.Client
                'store path in UserData for licence query.
                frm_struct.LicenceDataFile = LicenceDataFileName
            End If
        End If
        gAppName = My.Application.Info.ProductName
        gVersion = CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor) & "." & _
        CStr(My.Application.Info.Version.Build) & "." & CStr(My.Application.Info.Version.Revision)
        gVersionDate = My.Application.Info.Description
        gHelpFile = My.Application.Info.DirectoryPath & "\anode.chm"

        ' Both error flags start set, so calc_results refuses to run until the form clears them.
        flg_structure_err = True
        flg_loading_err = True
        a_included = False
        a_theta = 90
        With frm_struct
            frm_struct.txt_theta.Text = Format(a_theta, "0.0")
            ' Numbers assigned to Text are converted to strings under Option Strict Off.
            .txt_allow_SF.Text = 1.33
            .txt_chord_A.Text = 0.5
            DAF_min = 1
            .txt_DAFmin.Text = Format(DAF_min, "0.0")
            .txt_hydro_4.Text = Format(0.7, "0.0")
            .txt_hydro_5.Text = Format(1.7, "0.0")
            .txt_hydro_9.Text = Format(0.7, "0.0")
            .txt_hydro_10.Text = Format(2, "0.0")
        End With
        w_current = 0
        ' With numb_waves at 0, each array has the single element 0 for the storm wave; w_d gets
        ' two elements so that both w_d(0) and w_d(1) exist.
        numb_waves = 0
        ReDim w_H(numb_waves)
        ReDim w_T(numb_waves)
        ReDim w_d(numb_waves + 1)
        ReDim u_vel(numb_waves)
        ReDim v_vel(numb_waves)
        ReDim u_dot(numb_waves)
        ReDim v_dot(numb_waves)
        ReDim u_Y(numb_waves)
        ReDim v_Y(numb_waves)
        ReDim u_dot_Y(numb_waves)
        ReDim v_dot_Y(numb_waves)
        ReDim F_u(numb_waves)
        ReDim F_v(numb_waves)
        ReDim S_b_c(numb_waves)
        ReDim S_b_d(numb_waves)
        ReDim w_occur(numb_waves)
        ReDim w_damage_c(numb_waves)
        ReDim w_damage_d(numb_waves)
    End Sub

    ''' <summary>
    ''' Cycles to failure for stress range Sb (MPa) at thickness t (mm) on a two-slope S-N curve.
    ''' Above 22 mm the range is raised by (t/22)^0.25; the slope is 3 at or above 35 MPa and 5
    ''' below. Example: Sb 100 and t 30 give 100 x (30/22)^0.25 = 108.1 MPa, log 2.034, N =
    ''' 10^(11.63 - 6.101), about 3.38E+05.
    ''' </summary>
    Function N_F2(ByVal Sb As Double, ByVal t As Double) As Double

        'design curve for incremental number of cycles
        'Each branch of the curves corresponds to the endurance in terms of the nominal stress range or the anticipated
        'magnitude of the derived stress range.The slope of each branch reflects the steepness of the decay in fatigue
        'life with increasing magnitude in the stress range.
        Dim Sb_cor As Double
        Dim Sb_log As Double

        ' A zero range returns 0, the default value of the function's Double result.
        If Sb = 0 Then
            Exit Function
        End If

        If t < 22 Then
            Sb_cor = Sb
        Else
            Sb_cor = Sb / (22 / t) ^ 0.25
        End If
        ' Base-10 logarithm formed from natural logs.
        Sb_log = Math.Log(Sb_cor) / Math.Log(10)
        ' The branch is chosen on the uncorrected range Sb, while the logarithm uses the
        ' thickness-corrected one.
        If Sb >= 35 Then

            N_F2 = 10 ^ (11.63 - 3 * Sb_log)
        Else
            N_F2 = 10 ^ (14.72 - 5 * Sb_log)
        End If
    End Function
    ''' <summary>
    ''' Same two-slope form as N_F2, with a 16 mm reference thickness, exponent 0.3 and the change
    ''' of slope at 53 MPa. calc_results uses it for the per-wave damage of core and doubler.
    ''' </summary>
    Function N_P_air(ByVal Sb As Double, ByVal t As Double) As Double

        'design curve for incremental number of cycles
        'Each branch of the curves corresponds to the endurance in terms of the nominal stress range or the anticipated
        'magnitude of the derived stress range.The slope of each branch reflects the steepness of the decay in fatigue
        'life with increasing magnitude in the stress range.
        Dim Sb_cor As Double
        Dim Sb_log As Double

        If Sb = 0 Then
            Exit Function
        End If

        If t < 16 Then
            Sb_cor = Sb
        Else
            Sb_cor = Sb / (16 / t) ^ 0.3
        End If
        Sb_log = Math.Log(Sb_cor) / Math.Log(10)
        If Sb >= 53 Then

            N_P_air = 10 ^ (12.182 - 3 * Sb_log)
        Else
            N_P_air = 10 ^ (15.637 - 5 * Sb_log)
        End If
    End Function
    ''' <summary>
    ''' Same form as N_P_air, with the change of slope at 84 MPa and a different constant on the
    ''' slope-3 branch.
    ''' </summary>
    Function N_P_CP(ByVal Sb As Double, ByVal t As Double) As Double

        'design curve for incremental number of cycles
        'Each branch of the curves corresponds to the endurance in terms of the nominal stress range or the anticipated
        'magnitude of the derived stress range.The slope of each branch reflects the steepness of the decay in fatigue
        'life with increasing magnitude in the stress range.
        Dim Sb_cor As Double
        Dim Sb_log As Double

        If Sb = 0 Then
            Exit Function
        End If

        If t < 16 Then
            Sb_cor = Sb
        Else
            Sb_cor = Sb / (16 / t) ^ 0.3
        End If
        Sb_log = Math.Log(Sb_cor) / Math.Log(10)
        If Sb >= 84 Then

            N_P_CP = 10 ^ (11.784 - 3 * Sb_log)
        Else
            N_P_CP = 10 ^ (15.637 - 5 * Sb_log)
        End If
    End Function
    ''' <summary>
    ''' Same form, with a 32 mm reference thickness, exponent 0.25 and the change of slope at 53
    ''' MPa.
    ''' </summary>
    Function N_T(ByVal Sb As Double, ByVal t As Double) As Double

        'design curve for incremental number of cycles
        'Each branch of the curves corresponds to the endurance in terms of the nominal stress range or the anticipated
        'magnitude of the derived stress range.The slope of each branch reflects the steepness of the decay in fatigue
        'life with increasing magnitude in the stress range.
        Dim Sb_cor As Double
        Dim Sb_log As Double

        If Sb = 0 Then
            Exit Function
        End If

        If t < 32 Then
            Sb_cor = Sb
        Else
            Sb_cor = Sb / (32 / t) ^ 0.25
        End If
        Sb_log = Math.Log(Sb_cor) / Math.Log(10)
        If Sb >= 53 Then

            N_T = 10 ^ (12.164 - 3 * Sb_log)
        Else
            N_T = 10 ^ (15.62 - 5 * Sb_log)
        End If
    End Function
    ''' <summary>
    ''' Same form as N_P_air, with the change of slope at 95 MPa and different constants on both
    ''' branches.
    ''' </summary>
    Function N_Tdash_CP(ByVal Sb As Double, ByVal t As Double) As Double

        'design curve for incremental number of cycles
        'Each branch of the curves corresponds to the endurance in terms of the nominal stress range or the anticipated
        'magnitude of the derived stress range.The slope of each branch reflects the steepness of the decay in fatigue
        'life with increasing magnitude in the stress range.
        Dim Sb_cor As Double
        Dim Sb_log As Double

        If Sb = 0 Then
            Exit Function
        End If

        If t < 16 Then
            Sb_cor = Sb
        Else
            Sb_cor = Sb / (16 / t) ^ 0.3
        End If
        Sb_log = Math.Log(Sb_cor) / Math.Log(10)
        If Sb >= 95 Then

            N_Tdash_CP = 10 ^ (12.175 - 3 * Sb_log)
        Else
            N_Tdash_CP = 10 ^ (16.127 - 5 * Sb_log)
        End If
    End Function
    ''' <summary>
    ''' Same form as N_F2, with the change of slope at 25 MPa; pile_loading uses it for the doubler
    ''' at the weld size. Example: Sb 20 and t 10 fall below 25, so N = 10^(13.99 - 5 x 1.301),
    ''' about 3.05E+07.
    ''' </summary>
    Function N_W(ByVal Sb As Double, ByVal t As Double) As Double

        'design curve for incremental number of cycles
        'Each branch of the curves corresponds to the endurance in terms of the nominal stress range or the anticipated
        'magnitude of the derived stress range.The slope of each branch reflects the steepness of the decay in fatigue
        'life with increasing magnitude in the stress range.
        Dim Sb_cor As Double
        Dim Sb_log As Double

        If Sb = 0 Then
            Exit Function
        End If

        If t < 22 Then
            Sb_cor = Sb
        Else
            Sb_cor = Sb / (22 / t) ^ 0.25
        End If
        Sb_log = Math.Log(Sb_cor) / Math.Log(10)
        If Sb >= 25 Then

            N_W = 10 ^ (11.197 - 3 * Sb_log)
        Else
            N_W = 10 ^ (13.99 - 5 * Sb_log)
        End If
    End Function
    ''' <summary>
    ''' Pile-driving fatigue check. It resolves the vertical and horizontal accelerations (m/s²)
    ''' into anode axes at two points, A and B, and amplifies them by DAFs from the
    ''' impulse-to-natural frequency ratios. These become moments and axial loads, then peak
    ''' stresses, stress ranges and damages for core and doubler. Each step is logged into
    ''' gCalcDetails.
    ''' </summary>
    Public Sub pile_loading(ByVal v As Double, ByVal h As Double)
        'apply vertical (v) and horizontal (h) accelerations to the anode x, y, z axes
        'ax, ay, az are accelerations at A, bx, by, bz are accelerations at B
        '        'a_mass, a_mass_x, _y, _z are dynamic masses (kg)
        '       Dynamics, following Clough & Penzien, apply loading to anode, calc moments and stresses in core
        Dim angle_y As Double
        Dim angle_z As Double
        Dim ax, ay, az As Double
        Dim bx, by, bz As Double
        Dim w_force As Double
        Dim R_x As Double
        Dim R_y As Double
        Dim R_z As Double
        Dim wt_1 As Double
        Dim wt_2 As Double

        Dim moment_S_y_all As Double
        Dim moment_S_x_all As Double
        Dim load_S_z As Double
        Dim load_S_y As Double
        Dim load_S_x As Double
        Dim load_B_z As Double
        Dim load_B_y As Double
        Dim load_B_x As Double
        Dim moment_B_all_x As Double
        Dim moment_B_all_y As Double

        Dim fbx_c_A, fby_c_A, fax_c_A, fmax_c_A As Double
        Dim fbx_c_B, fby_c_B, fax_c_B, fmax_c_B As Double
        Dim fbx_d_A, fby_d_A, fax_d_A, fmax_d_A As Double
        Dim fbx_d_B, fby_d_B, fax_d_B, fmax_d_B As Double

        ' Theta stays in degrees here and is converted at each trig call.
        angle_y = a_theta    'angle in degrees

        ' With a_orient 90 and theta 90: ax = v, ay = h, az = -h, bx = v, by = h and bz = h. At B
        ' the horizontal term enters x and z with the opposite sign to A.
        If a_orient = 90 Then
            angle_z = 90
            ax = v * Math.Sin(angle_y * Math.PI / 180) + h * Math.Cos(angle_y * Math.PI / 180)
            ay = h * Math.Sin(angle_z * Math.PI / 180)
            az = v * Math.Cos(angle_y * Math.PI / 180) - h * Math.Sin(angle_y * Math.PI / 180)
            bx = v * Math.Sin(angle_y * Math.PI / 180) - h * Math.Cos(angle_y * Math.PI / 180)
            by = ay
            bz = v * Math.Cos(angle_y * Math.PI / 180) + h * Math.Sin(angle_y * Math.PI / 180)
        ElseIf a_orient = 0 Then
            ' With a_orient 0, the y axis takes the vertical/horizontal mix and z takes the full
            ' horizontal acceleration, the same at A and B.
            angle_z = 0
            ax = v * Math.Sin(angle_y * Math.PI / 180) + h * Math.Cos(angle_y * Math.PI / 180)
            ay = v * Math.Cos(angle_y * Math.PI / 180) - h * Math.Sin(angle_y * Math.PI / 180)
            az = h * Math.Cos(angle_z * Math.PI / 180)
            bx = v * Math.Sin(angle_y * Math.PI / 180) - h * Math.Cos(angle_y * Math.PI / 180)
            by = v * Math.Cos(angle_y * Math.PI / 180) + h * Math.Sin(angle_y * Math.PI / 180)
            bz = az
        Else
            ' For any other orientation only a message appears; the accelerations stay zero and
            ' the run continues with zero loads.
            MsgBox("in sub pile_loading, a_orient not selected")
        End If

        'frequency of forcing function
        w_force = Math.PI / g_dur
        ' Each ratio R compares the impulse frequency with a natural frequency; R below 1 means
        ' the impulse lasts longer than half the natural period.
        R_x = w_force / w_x
        R_y = w_force / w_y
        R_z = w_force / w_z


        ' R values should be <1
        If R_x < 1 Then
            ' For R < 1 the DAF is evaluated at wt_1 = 2 PI / (1 + 1/R) and wt_2 = wt_1 / R.
            ' Example R 0.5: wt_1 = 2.094, wt_2 = 4.189, DAF = (0.866 + 0.433) / 0.75 = 1.732.
            wt_1 = 2 * Math.PI / (1 + 1 / R_x)
            wt_2 = wt_1 / R_x
            DAF_x_c = 1 / (1 - R_x ^ 2) * (Math.Sin(wt_1) - R_x * Math.Sin(wt_2))
        Else
            ' For R of 1 or more the DAF is 2R cos(PI / (2R)) / (R² - 1). Example R 2: 4 x 0.7071
            ' / 3 = 0.943, which the default DAF_min of 1 then raises to 1.
            DAF_x_c = (2 * R_x * Math.Cos(Math.PI / (2 * R_x))) / (R_x ^ 2 - 1)
        End If
        If R_y < 1 Then
            wt_1 = 2 * Math.PI / (1 + 1 / R_y)
            wt_2 = wt_1 / R_y
            DAF_y_c = 1 / (1 - R_y ^ 2) * (Math.Sin(wt_1) - R_y * Math.Sin(wt_2))
        Else
            DAF_y_c = (2 * R_y * Math.Cos(Math.PI / (2 * R_y))) / (R_y ^ 2 - 1)
        End If
        If R_z < 1 Then
            wt_1 = 2 * Math.PI / (1 + 1 / R_z)
            wt_2 = wt_1 / R_z
            DAF_z_c = 1 / (1 - R_z ^ 2) * (Math.Sin(wt_1) - R_z * Math.Sin(wt_2))
        Else
            DAF_z_c = (2 * R_z * Math.Cos(Math.PI / (2 * R_z))) / (R_z ^ 2 - 1)
        End If
        ' The calculation trace records the forcing frequency, the ratios and the DAFs before
        ' flooring.
        AddCalcDetails(vbNewLine)
        AddCalcDetails("modAnode.pile_loading")
        AddCalcDetails("Dynamics, betas (Clough & Penzien p90)")
        AddCalcDetails("Frequency of forcing function rad/s = " & w_force.ToString("0.000"))
        AddCalcDetails("   R_x      R_y        R_z  (ratios R = wForcing/w_natural)")
        AddCalcDetails(R_x.ToString("0.000") & "   " & R_y.ToString("0.000") & "   " _
         & Format(R_z, "0.000"))
        AddCalcDetails("DAFs, before < DAF_min check")
        AddCalcDetails("   x      y        z")
        AddCalcDetails(Format(DAF_x_c, "0.000") & "   " & Format(DAF_y_c, "0.000") _
         & "   " & Format(DAF_z_c, "0.000"))
        ' Each DAF is floored at DAF_min; the calculated value is kept separately for display.
        If DAF_x_c < DAF_min Then
            DAF_x = DAF_min
        Else
            DAF_x = DAF_x_c
        End If
        If DAF_y_c < DAF_min Then
            DAF_y = DAF_min
        Else
            DAF_y = DAF_y_c
        End If
        If DAF_z_c < DAF_min Then
            DAF_z = DAF_min
        Else
            DAF_z = DAF_z_c
        End If

        'moments at S due to anode load  (N.mm)
        moment_S_y_all = DAF_y * (a_mass_y * Math.Abs(ay) * Max_y_1)
        ' Moments in N.mm are DAF x mass x |acceleration| x unit moment. Absolute values make
        ' every term add, whatever the direction of each acceleration. The y moment uses Max_y_1,
        ' and the x moment adds the x and z contributions.
        moment_S_x_all = DAF_x * (a_mass_x * Math.Abs(ax) * May_x_1) + DAF_z * (a_mass_z * Math.Abs(az) * May_z_1)
        'moments at B due to anode load  (N.mm)
        moment_B_all_y = DAF_y * (a_mass_y * Math.Abs(by) * Max_y_1)
        moment_B_all_x = DAF_x * (a_mass_x * Math.Abs(bx) * May_x_1) + DAF_z * (a_mass_z * Math.Abs(bz) * May_z_1)

        'axial loads
        load_S_z = DAF_z * (a_mass_z * Math.Abs(az) / 2)
        ' Axial load at each point: half the z inertia force, plus the x inertia force times (a_h
        ' - 2 x May_x_1) divided by a_L.
        load_S_y = DAF_x * (-2 * a_mass_x * Math.Abs(ax) * May_x_1 + a_mass_x * Math.Abs(ax) * a_h) / a_L
        load_S_x = load_S_z + load_S_y

        load_B_z = DAF_z * (a_mass_z * Math.Abs(bz) / 2)
        load_B_y = DAF_x * (-2 * a_mass_x * Math.Abs(bx) * May_x_1 + a_mass_x * Math.Abs(bx) * a_h) / a_L
        load_B_x = load_B_z + load_B_y

        AddCalcDetails(vbNewLine)
        AddCalcDetails("Accelerations m/s")
        AddCalcDetails("Horizontal = " & h & "     Vertical = " & v)
        AddCalcDetails("A   x      y        z")
        AddCalcDetails(Format(ax, "0.000") & "   " & Format(ay, "0.000") & "   " _
           & Format(az, "0.000"))
        AddCalcDetails("B   x      y        z")
        AddCalcDetails(Format(bx, "0.000") & "   " & Format(by, "0.000") & "   " _
           & Format(bz, "0.000"))

        AddCalcDetails(vbNewLine)
        AddCalcDetails("Dynamic loads in _x,y,z dir")
        AddCalcDetails("    X      Y      Z")
        AddCalcDetails(Format(a_mass_x * ax, "0.000") & "   " & Format(a_mass_y * ay, "0.000") & "   " _
           & Format(a_mass_z * az, "0.000"))
        AddCalcDetails(vbNewLine)

        AddCalcDetails("unit moments at A (base of core) about x,y for unit load in _x,y,z dir")
        AddCalcDetails("    Max_y_1    May_x_1      May_z_1   ")
        AddCalcDetails(Format(Max_y_1, "0.000") & "   " & Format(May_x_1, "0.000") & "   " _
           & Format(May_z_1, "0.000"))
        AddCalcDetails(" moments at base of core aboutx,y for DAF * actual load in _x,y, dir N.mm")
        AddCalcDetails("A    M_x_a    M_y_a      resultant  ")

        AddCalcDetails(Format(moment_S_y_all, "0.000") & "   " & Format(moment_S_x_all, "0.000") & "   " _
           & Format(Math.Sqrt(moment_S_y_all ^ 2 + moment_S_x_all ^ 2), "0.000"))
        AddCalcDetails("B    M_x_b    M_y_b      resultant  ")

        AddCalcDetails(Format(moment_B_all_y, "0.000") & "   " & Format(moment_B_all_x, "0.000") & "   " _
           & Format(Math.Sqrt(moment_B_all_y ^ 2 + moment_B_all_x ^ 2), "0.000"))
        AddCalcDetails("axial loads  from  x   z  loading ")
        AddCalcDetails("A,  ax+mom/L= " & Format(load_S_y, "0.000") & " + " & Format(load_S_z, "0.000") & " = " & Format(load_S_x, "0.000"))
        AddCalcDetails("B,  ax+mom/L= " & Format(load_B_y, "0.000") & " + " & Format(load_B_z, "0.000") & " = " & Format(load_B_x, "0.000"))

        'core stresses, fmax = (fbx^2 + fby^2)^0.5 + fax, larger of A and B
        fbx_c_A = moment_S_y_all / z_core
        ' Core stress at each point is the vector sum of the two bending stresses plus the axial
        ' stress, in MPa; the larger of A and B governs.
        fby_c_A = moment_S_x_all / z_core
        fax_c_A = load_S_x / area_core
        fmax_c_A = Math.Sqrt(fbx_c_A ^ 2 + fby_c_A ^ 2) + fax_c_A
        fbx_c_B = moment_B_all_y / z_core
        fby_c_B = moment_B_all_x / z_core
        fax_c_B = load_B_x / area_core
        fmax_c_B = Math.Sqrt(fbx_c_B ^ 2 + fby_c_B ^ 2) + fax_c_B
        If fmax_c_A > fmax_c_B Then
            f_max_c = fmax_c_A
        Else
            f_max_c = fmax_c_B
        End If
        ' The stress range is twice the governing peak, stored at index 0 for display and
        ' printing.
        S_b_c(0) = 2 * f_max_c
        AddCalcDetails("core stresses A,B  MPa")
        AddCalcDetails("A   x      y        z")
        AddCalcDetails(Format(fbx_c_A, "0.000") & "   " & Format(fby_c_A, "0.000") & "   " _
           & Format(fax_c_A, "0.000"))
        AddCalcDetails("B   x      y        z")
        AddCalcDetails(Format(fbx_c_B, "0.000") & "   " & Format(fby_c_B, "0.000") & "   " _
           & Format(fax_c_B, "0.000"))
        AddCalcDetails(" max core stress  f_max_c = " & Format(f_max_c, "0.000") & "   " & Format(fby_c_B, "0.000") & "   " _
           & Format(fax_c_B, "0.000"))
        AddCalcDetails("Sb_core=2 * f_max_c= " & S_b_c(0))
        ' Damage = 3.1 x blows / F2 endurance at thickness a_T1. With 2000 blows and N of
        ' 3.38E+05: 6200 / 338000 = 0.0183.
        damage_core = 3.1 * p_blows / N_F2(S_b_c(0), a_T1)
        AddCalcDetails("N_F2, core = " & N_F2(S_b_c(0), a_T1))
        ' The doubler check repeats the core steps with its own section modulus and area and uses
        ' the W curve at the weld size; without a doubler its damage is set to 0.
        If z_doubler > 0 Then
            'doubler stresses
            fbx_d_A = moment_S_y_all / z_doubler
            fby_d_A = moment_S_x_all / z_doubler
            fax_d_A = load_S_x / area_doubler
            fmax_d_A = Math.Sqrt(fbx_d_A ^ 2 + fby_d_A ^ 2) + fax_d_A
            fbx_d_B = moment_B_all_y / z_doubler
            fby_d_B = moment_B_all_x / z_doubler
            fax_d_B = load_B_x / area_doubler
            fmax_d_B = Math.Sqrt(fbx_d_B ^ 2 + fby_d_B ^ 2) + fax_d_B
            If fmax_d_A > fmax_d_B Then
                f_max_d = fmax_d_A
            Else
                f_max_d = fmax_d_B
            End If
            S_b_d(0) = 2 * f_max_d
            AddCalcDetails("doubler stresses A,B  MPa")
            AddCalcDetails("A   x      y        z")
            AddCalcDetails(Format(fbx_d_A, "0.000") & "   " & Format(fby_d_A, "0.000") & "   " _
               & Format(fax_d_A, "0.000"))
            AddCalcDetails("B   x      y        z")
            AddCalcDetails(Format(fbx_d_B, "0.000") & "   " & Format(fby_d_B, "0.000") & "   " _
               & Format(fax_d_B, "0.000"))
            damage_doubler = 3.1 * p_blows / N_W(S_b_d(0), d_weld)
        Else
            damage_doubler = 0
        End If
        AddCalcDetails("damage core= " & Format(damage_core, "0.000"))
        AddCalcDetails("damage doub= " & Format(damage_doubler, "0.000"))
    End Sub
    ''' <summary>
    ''' Prints or previews the calculation sheet. It asks for a printer, builds a PrintDocument
    ''' whose PrintPage event runs Print_Output once per page, and unhooks the handler when done.
    ''' </summary>
    Public Sub PrintOutput(ByRef IsPrintPreview As Boolean, ByRef PrintDialog1 As PrintDialog, ByRef PrintPreviewDialog1 As PrintPreviewDialog)
        'Setup PrintDoc for printing and call Print_Output by handling event PrintPage.
        'Determine if the printing is to be to printer or print preview
        mPageNumber = 0
        ' Restarts the page state machine at the header stage.
        mPageCount = 0

        Dim PrintDoc As New PrintDocument
        ' StandardPrintController prints without the default progress dialog.
        PrintDoc.PrintController = New System.Drawing.Printing.StandardPrintController
        ' Cancelling the printer dialog prints nothing.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDoc.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch; OriginAtMargins makes drawing coordinates
            ' start at the top-left margin.
            PrintDoc.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(40, 10, 15, 10)
            PrintDoc.OriginAtMargins = True '//Printing begins at the margins
        Else
            PrintDoc = Nothing
            Exit Sub
        End If


        AddHandler PrintDoc.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            PrintPreviewDialog1.Document = PrintDoc
            PrintPreviewDialog1.UseAntiAlias = True
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Else
            PrintDoc.Print()
        End If
        ' The preview's ShowDialog is modal, so the handler is only removed after the preview
        ' closes or printing ends.
        RemoveHandler PrintDoc.PrintPage, AddressOf Print_Output

    End Sub
    ''' <summary>
    ''' PrintPage handler and page state machine. mPageNumber picks the stage: 0 is the header, plus
    ''' for fatigue the start of the tables; 1 continues the wave table; 2 continues the damage
    ''' table; anything else prints only the footers and ends the job. A stage that finishes with
    ''' mPageCount 0 advances mPageNumber and asks for another page, while a table that overflows
    ''' sets HasMorePages itself and raises mPageCount.
    ''' </summary>
    Private Sub Print_Output(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'Called from PrintOutput and Handled by PrintDoc.PrintPage event
        'calls PrintHeaderData, then as needed Print_fatigue_waves, Print_fatigue_damage
        If mPageNumber = 0 Then
            PrintHeaderData(e)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                'Reset to output the next data
                e.HasMorePages = True
            End If
        ElseIf mPageNumber = 1 Then
            Print_fatigue_waves(e, mPageCount)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                'Reset to output the next data
                e.HasMorePages = True
            End If
        ElseIf mPageNumber = 2 Then
            Print_fatigue_damage(e, mPageCount)
            If mPageCount = 0 Then
                mPageNumber = mPageNumber + 1
                'Reset to output the next data
                e.HasMorePages = True
            End If

        Else
            ' Final page: footers only. The state is then reset to 0 and HasMorePages set False,
            ' so the next print starts from the header. Pile and storm reach here because
            ' PrintHeaderData sets mPageNumber to 99, which the header branch then advances.
            Dim myFont As System.Drawing.Font
            ' Set up the font to print.
            myFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
            Dim lineheight As Single = myFont.GetHeight(e.Graphics)
            Dim yPos As Single = e.MarginBounds.Bottom - 4 * lineheight
            e.Graphics.DrawString(General1.Footer1, myFont, Brushes.Black, e.MarginBounds.Left, yPos)
            yPos += lineheight
            e.Graphics.DrawString(General1.Footer2, myFont, Brushes.Black, e.MarginBounds.Left, yPos)
            yPos += lineheight
            e.Graphics.DrawString(General1.Footer3, myFont, Brushes.Black, e.MarginBounds.Left, yPos)
            mPageNumber = 0
            e.HasMorePages = False
        End If

    End Sub
    ''' <summary>
    ''' Draws the first page: sheet header, run stamp, anode geometry, masses and doubler data, then
    ''' hands the remaining space to the printer routine for gAnalysis. Pile and storm fit on this
    ''' page and set mPageNumber to 99; the fatigue case starts the paginated tables.
    ''' </summary>
    Private Sub PrintHeaderData(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim w_SpaceOne, w_SpaceTwo, w_SpaceThree, w_SpaceFour, w_SpaceFive, w_SpaceSix, w_SpaceSeven, w_SpaceEight, w_SpaceNine As Single
        Dim y_coord As Single
        ' If the shared header routine returns False, nothing more is drawn on the page.
        If Not General1.PrintCalcSheetHeaderNET(gRegisteredUser, e, False) Then
            Exit Sub
        End If
        ' Body text starts 180 units below the margin origin, under the header block.
        y_coord = 180
        'Set the tab (AutoTab) size
        Dim w_TabSize As Integer = CInt(e.MarginBounds.Width / 10)
        Dim Left_margin As Integer = e.MarginBounds.X

        ' Ten equal columns: a 750-unit margin width gives 75-unit tabs, so w_SpaceFour sits 300
        ' units in.
        w_SpaceOne = Left_margin + w_TabSize
        w_SpaceTwo = Left_margin + 2 * w_TabSize
        w_SpaceThree = Left_margin + 3 * w_TabSize
        w_SpaceFour = Left_margin + 4 * w_TabSize
        w_SpaceFive = Left_margin + 5 * w_TabSize
        w_SpaceSix = Left_margin + 6 * w_TabSize
        w_SpaceSeven = Left_margin + 7 * w_TabSize
        w_SpaceEight = Left_margin + 8 * w_TabSize
        w_SpaceNine = Left_margin + 9 * w_TabSize

        'Set the font
        Dim myFont, myFontb As System.Drawing.Font
        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim myPen2 As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        'set initial coordinates of printing
        Dim drawFont As New System.Drawing.Font("Arial", 8)
        Dim drawBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Red)
        Dim eraseBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' Set up the font to print.
        myFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        myFontb = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = myFont.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim d_todays_date As Date
        d_todays_date = Today
        e.Graphics.DrawString("Program Anode, version " & gVersion, myFontb, Brushes.Black, Left_margin, y_coord)
        e.Graphics.DrawString("Run on " & d_todays_date & "    " & Format(Now, "short time"), myFont, Brushes.Black, w_SpaceFour, y_coord)
        y_coord = y_coord + lineheight * 2

        ' Resetting mPageCount here makes the fatigue tables start at their first row.
        mPageCount = 0
        e.Graphics.DrawString("Anode data  (mm)", myFont, Brushes.Black, Left_margin, y_coord)
        y_coord = y_coord + lineheight
        e.Graphics.DrawString("total length   = " & a_L, myFont, Brushes.Black, w_SpaceFour, y_coord)
        e.Graphics.DrawString("anode length    = " & a_La, myFont, Brushes.Black, Left_margin, y_coord)
        y_coord = y_coord + lineheight
        If a_shape = 0 Then
            e.Graphics.DrawString("anode diameter = " & a_dia & " (circular)", myFont, Brushes.Black, Left_margin, y_coord)
        Else
            e.Graphics.DrawString("anode        d = " & a_dia & " (square)", myFont, Brushes.Black, Left_margin, y_coord)
        End If
        y_coord = y_coord + lineheight
        e.Graphics.DrawString("diameter    " & Chr(&HD8) & "1 = " & a_D1, myFont, Brushes.Black, Left_margin, y_coord)
        e.Graphics.DrawString("thickness    t1 = " & a_T1, myFont, Brushes.Black, w_SpaceFour, y_coord)
        y_coord = y_coord + lineheight
        e.Graphics.DrawString("diameter    " & Chr(&HD8) & "2 = " & a_D2, myFont, Brushes.Black, Left_margin, y_coord)
        e.Graphics.DrawString("thickness    t2 = " & a_t2, myFont, Brushes.Black, w_SpaceFour, y_coord)
        y_coord = y_coord + lineheight
        e.Graphics.DrawString("height         = " & a_h, myFont, Brushes.Black, Left_margin, y_coord)
        e.Graphics.DrawString("support tube  D = " & c_dia, myFont, Brushes.Black, w_SpaceFour, y_coord)
        y_coord = y_coord + lineheight
        If a_orient = 0 Then
            e.Graphics.DrawString("anode z axis parallel to seabed (horizontal)", myFont, Brushes.Black, Left_margin, y_coord)
        ElseIf a_orient = 90 Then
            e.Graphics.DrawString("anode x-z plane is vertical", myFont, Brushes.Black, Left_margin, y_coord)
        Else
            e.Graphics.DrawString("anode orientation not set", myFont, Brushes.Black, Left_margin, y_coord)
        End If
        y_coord = y_coord + lineheight
        e.Graphics.DrawString("anode angle theta = " & a_theta & "  deg.", myFont, Brushes.Black, Left_margin, y_coord)
        y_coord = y_coord + lineheight
        e.Graphics.DrawString("Theta is angle between the x axis and the horizontal plane. ", myFont, Brushes.Black, Left_margin, y_coord)
        y_coord = y_coord + lineheight
        If a_included Then
            e.Graphics.DrawString("Anode material acts compositely with structural properties of core.", myFont, Brushes.Black, Left_margin, y_coord)
        Else
            e.Graphics.DrawString("Anode material does not contribute to structural strength of core.", myFont, Brushes.Black, Left_margin, y_coord)
        End If
        y_coord = y_coord + lineheight * 2

        ' The definition image is drawn at a fixed x of 550, one line above the masses.
        e.Graphics.DrawImage(frm_struct.imgDefnHidden.Image, 550, y_coord - lineheight)
        e.Graphics.DrawString("anode mass = " & Format(a_mass, "0.0") & " kg", myFont, Brushes.Black, Left_margin, y_coord)
        y_coord = y_coord + lineheight
        e.Graphics.DrawString("core  mass = " & Format(c_mass, "0.0") & " kg", myFont, Brushes.Black, Left_margin, y_coord)
        y_coord = y_coord + lineheight
        If z_doubler > 0 Then
            e.Graphics.DrawString("doubler plate dia.   = " & Format(d_dia, "0.0"), myFont, Brushes.Black, Left_margin, y_coord)
            y_coord = y_coord + lineheight
            e.Graphics.DrawString("doubler plate thick. = " & Format(frm_struct.txt_dbl_1.Text, "0.0"), myFont, Brushes.Black, Left_margin, y_coord)
            y_coord = y_coord + lineheight
            e.Graphics.DrawString("fillet leg length    = " & Format(frm_struct.txt_dbl_2.Text, "0.0"), myFont, Brushes.Black, Left_margin, y_coord)
        Else
            e.Graphics.DrawString("doubler plate not used", myFont, Brushes.Black, Left_margin, y_coord)

        End If
        y_coord = y_coord + lineheight * 2
        Select Case gAnalysis
            Case "pile"

                mPageNumber = 99
                e.Graphics.DrawString("Check anode for pile driving acceleration load fatigue", myFontb, Brushes.Black, Left_margin, y_coord)
                y_coord = y_coord + lineheight * 2
                print_pile(e, y_coord)

            Case "hydro_s"
                mPageNumber = 99
                e.Graphics.DrawString("Check anode for storm wave loading", myFontb, Brushes.Black, Left_margin, y_coord)
                y_coord = y_coord + lineheight * 2
                print_storm(e, y_coord)
            Case "hydro_f"
                e.Graphics.DrawString("Check anode for wave loading fatigue  (using D of E - F2, W curves)", myFontb, Brushes.Black, Left_margin, y_coord)
                y_coord = y_coord + lineheight * 2
                print_fatigue(e, y_coord)
        End Select


    End Sub
    ''' <summary>
    ''' Prints the pile-driving inputs, masses, DAFs, stress ranges, damages, blows to failure and
    ''' pass/fail lines, then the footers, all on the first page.
    ''' </summary>
    Sub print_pile(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal y As Single)
        'prints the pile driving fatigue results
        'Set variables for column positions.
        Dim w_TabSize As Integer = CInt(e.MarginBounds.Width / 10)
        Dim Left_margin As Integer = e.MarginBounds.X
        Dim w_SpaceOne As Single = Left_margin + w_TabSize
        Dim w_SpaceTwo As Single = Left_margin + 2 * w_TabSize
        Dim w_SpaceThree As Single = Left_margin + 3 * w_TabSize
        Dim w_SpaceFour As Single = Left_margin + 4 * w_TabSize
        Dim w_SpaceFive As Single = Left_margin + 5 * w_TabSize
        Dim w_SpaceSix As Single = Left_margin + 6 * w_TabSize
        Dim w_SpaceSeven As Single = Left_margin + 7 * w_TabSize
        Dim w_SpaceEight As Single = Left_margin + 8 * w_TabSize
        Dim w_SpaceNine As Single = Left_margin + 9 * w_TabSize
        'Set the font
        Dim myFont, myFontb As System.Drawing.Font
        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim myPen2 As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        'set initial coordinates of printing
        Dim drawFont As New System.Drawing.Font("Arial", 8)
        Dim drawBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Red)
        Dim eraseBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' Set up the font to print.
        myFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        myFontb = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = myFont.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Blows to drive one pile         = " & CStr(p_blows), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("duration of impulse loading (s) = " & CStr(g_dur), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Accelerations (g)   ", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight * 2
        e.Graphics.DrawString("(equivalent accelerations for blow count for driving of one pile)", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Vertical = " & Format(g_fat_vert, "0.0"), myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString("horizontal = " & Format(g_fat_horiz, "0.0"), myFont, Brushes.Black, w_SpaceFour, y)
        y = y + lineheight * 2
        e.Graphics.DrawString("X", myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString("Y", myFont, Brushes.Black, w_SpaceSix, y)
        e.Graphics.DrawString("Z", myFont, Brushes.Black, w_SpaceEight, y)
        y = y + lineheight
        e.Graphics.DrawString("dynamic  masses  (kg)", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString(Format(a_mass_x, "0.0"), myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString(Format(a_mass_y, "0.0"), myFont, Brushes.Black, w_SpaceSix, y)
        e.Graphics.DrawString(Format(a_mass_z, "0.0"), myFont, Brushes.Black, w_SpaceEight, y)
        y = y + lineheight
        e.Graphics.DrawString("DAF's", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString(" calculated", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString(Format(DAF_x_c, "0.00"), myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString(Format(DAF_y_c, "0.00"), myFont, Brushes.Black, w_SpaceSix, y)
        e.Graphics.DrawString(Format(DAF_z_c, "0.00"), myFont, Brushes.Black, w_SpaceEight, y)
        y = y + lineheight
        e.Graphics.DrawString(" used", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString(Format(DAF_x, "0.00"), myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString(Format(DAF_y, "0.00"), myFont, Brushes.Black, w_SpaceSix, y)
        e.Graphics.DrawString(Format(DAF_z, "0.00"), myFont, Brushes.Black, w_SpaceEight, y)
        y = y + lineheight * 2
        e.Graphics.DrawString("Damage", myFontb, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString(" maximum stress range (Sb) = 2 * DAF * fmax", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString(" fmax     = (fbx^2 + fby^2)^0.5 + fax", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString(" core     = " & Format(S_b_c(0), "0.00"), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        If z_doubler > 0 Then
            e.Graphics.DrawString(" doubler  = " & Format(S_b_d(0), "0.00"), myFont, Brushes.Black, Left_margin, y)
            y = y + lineheight
        End If
        y = y + lineheight
        e.Graphics.DrawString(" damage = 3.1(attenuation) * Number of blows to drive one pile/ SN curve", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString(" damage to core    = " & Format(damage_core, "0.000"), myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString("(F2 curve, t=t1))", myFont, Brushes.Black, w_SpaceFour, y)
        If z_doubler > 0 Then
            y = y + lineheight
            e.Graphics.DrawString(" damage to doubler = " & Format(damage_doubler, "0.000"), myFont, Brushes.Black, Left_margin, y)
            e.Graphics.DrawString("(W curve, t=weld throat)", myFont, Brushes.Black, w_SpaceFour, y)
            y = y + lineheight
        End If
        y = y + lineheight
        ' Blows to failure = p_blows / damage = N / 3.1, so N of 3.38E+05 gives about 1.09E+05.
        ' Zero damage prints as infinity.
        If damage_core > 0 Then
            Dim s As String
            s = " number of blows to fail core    = " & Format(p_blows / damage_core, "0.0e+000")
            e.Graphics.DrawString(s, myFont, Brushes.Black, Left_margin, y)
            y = y + lineheight
        Else
            e.Graphics.DrawString(" number of blows to fail core    = infinity", myFont, Brushes.Black, Left_margin, y)
            y = y + lineheight
        End If
        If z_doubler > 0 Then
            If damage_doubler > 0 Then
                Dim s As String
                s = " number of blows to fail doubler = " & Format(p_blows / damage_doubler, "0.0e+000")
                e.Graphics.DrawString(s, myFont, Brushes.Black, Left_margin, y)
            Else
                e.Graphics.DrawString(" number of blows to fail doubler = infinity", myFont, Brushes.Black, Left_margin, y)
            End If
        End If
        y = y + lineheight
        ' A passing line is printed in bold and a failing one in regular weight.
        If damage_core <= 1 Then
            e.Graphics.DrawString("Core to doubler/tubular connection - OK", myFontb, Brushes.Black, w_SpaceFour, y)
        Else
            e.Graphics.DrawString("Core to doubler/tubular connection - FAILS", myFont, Brushes.Black, w_SpaceFour, y)
        End If

        If z_doubler > 0 Then
            y = y + lineheight
            If damage_doubler <= 1 Then
                e.Graphics.DrawString("Doubler to tubular connection      - OK", myFontb, Brushes.Black, w_SpaceFour, y)
            Else
                e.Graphics.DrawString("Doubler to tubular connection      - FAILS", myFont, Brushes.Black, w_SpaceFour, y)
            End If
        End If

        ' Footers sit four lines above the bottom margin.
        y = e.MarginBounds.Bottom - 4 * lineheight
        e.Graphics.DrawString(General1.Footer1, myFont, Brushes.Black, e.MarginBounds.Left, y)
        y = y + lineheight
        e.Graphics.DrawString(General1.Footer2, myFont, Brushes.Black, e.MarginBounds.Left, y)
        y = y + lineheight
        e.Graphics.DrawString(General1.Footer3, myFont, Brushes.Black, e.MarginBounds.Left, y)

    End Sub
    ''' <summary>
    ''' Prints the storm inputs, the kinematics at index 0, the resolved velocities, the Y loads,
    ''' the stresses and an above-surface warning, then the footers.
    ''' </summary>
    Sub print_storm(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal y As Single)
        'prints the storm wave loading results
        'Set variables for column positions.
        Dim w_TabSize As Integer = CInt(e.MarginBounds.Width / 10)
        Dim Left_margin As Integer = e.MarginBounds.X
        Dim w_SpaceOne As Single = Left_margin + w_TabSize
        Dim w_SpaceTwo As Single = Left_margin + 2 * w_TabSize
        Dim w_SpaceThree As Single = Left_margin + 3 * w_TabSize
        Dim w_SpaceFour As Single = Left_margin + 4 * w_TabSize
        Dim w_SpaceFive As Single = Left_margin + 5 * w_TabSize
        Dim w_SpaceSix As Single = Left_margin + 6 * w_TabSize
        Dim w_SpaceSeven As Single = Left_margin + 7 * w_TabSize
        Dim w_SpaceEight As Single = Left_margin + 8 * w_TabSize
        Dim w_SpaceNine As Single = Left_margin + 9 * w_TabSize
        'Set the font
        Dim myFont, myFontb As System.Drawing.Font
        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim myPen2 As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        'set initial coordinates of printing
        Dim drawFont As New System.Drawing.Font("Arial", 8)
        Dim drawBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Red)
        Dim eraseBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' Set up the font to print.
        myFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        myFontb = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = myFont.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        e.Graphics.DrawString("Depth below still water level (m) = " & CStr(w_d(0)), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Depth below anode             (m) = " & CStr(a_depth), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Wave theory is ", myFont, Brushes.Black, Left_margin, y)
        If gWaveTheory = 1 Then
            e.Graphics.DrawString("Airy.", myFont, Brushes.Black, w_SpaceTwo, y)
        ElseIf gWaveTheory = 2 Then
            e.Graphics.DrawString("Stokes 5th.", myFont, Brushes.Black, w_SpaceTwo, y)
        Else
            e.Graphics.DrawString("not set.", myFont, Brushes.Black, w_SpaceTwo, y)
        End If
        e.Graphics.DrawString("Wave length = " & Format(w_length, "0"), myFont, Brushes.Black, w_SpaceFive, y)
        y = y + lineheight
        e.Graphics.DrawString("Cd = " & CStr(Cd_s), myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString("Cm = " & CStr(Cm_s), myFont, Brushes.Black, w_SpaceTwo, y)
        e.Graphics.DrawString("Marine growth = " & CStr(a_growth) & " mm", myFont, Brushes.Black, w_SpaceFive, y)
        y = y + lineheight
        Dim vel_string As String = "Horizontal (u) velocity increase {1 + (Rtube/Rtotal)^2} = " & Format(vel_enhancement, "0.00")
        e.Graphics.DrawString(vel_string, myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Rtube  = radius of supporting tubular + marine growth.", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Rtotal = distance from tubular Cl to anode Cl.", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight * 2
        vel_string = "u and v are the horizontal and vertical particle velocities and accelerations."
        e.Graphics.DrawString(vel_string, myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("H (m)", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString("T (s)", myFont, Brushes.Black, w_SpaceOne, y)
        e.Graphics.DrawString("u (m/s)", myFont, Brushes.Black, w_SpaceTwo, y)
        e.Graphics.DrawString("v (m/s)", myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString("u*(m/s2)", myFont, Brushes.Black, w_SpaceSix, y)
        e.Graphics.DrawString("v*(m/s2)", myFont, Brushes.Black, w_SpaceEight, y)
        y = y + lineheight
        e.Graphics.DrawString(Format(w_H(0), "0.00"), myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString(Format(w_T(0), "0.00 "), myFont, Brushes.Black, w_SpaceOne, y)
        e.Graphics.DrawString(Format(u_vel(0), "0.000"), myFont, Brushes.Black, w_SpaceTwo, y)
        e.Graphics.DrawString(Format(v_vel(0), "0.000"), myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString(Format(u_dot(0), "0.000"), myFont, Brushes.Black, w_SpaceSix, y)
        e.Graphics.DrawString(Format(v_dot(0), "0.000"), myFont, Brushes.Black, w_SpaceEight, y)
        y = y + lineheight
        e.Graphics.DrawString("Current velocity", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString(Format(w_current, "0.000"), myFont, Brushes.Black, w_SpaceTwo, y)
        y = y + lineheight
        e.Graphics.DrawString("Wave + current velocities, including (u) velocity increase.", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString(Format(u_Y(0), "0.000"), myFont, Brushes.Black, w_SpaceTwo, y)
        e.Graphics.DrawString(Format(v_Y(0), "0.000"), myFont, Brushes.Black, w_SpaceFour, y)
        y = y + lineheight * 2
        e.Graphics.DrawString("Anode loading, in anode Y direction (kN)", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        ' F_u(0) and F_v(0) cover the main body and D2 part only, so these printed loads leave out
        ' the D1 part that the on-screen gShearY values include.
        e.Graphics.DrawString("from u, u*  " & Format(F_u(0) / 1000, "0.000"), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("from v, v*  " & Format(F_v(0) / 1000, "0.000"), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Stresses (MPa)", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("bending", myFont, Brushes.Black, w_SpaceThree, y)
        e.Graphics.DrawString("shear (load/(.4 area))", myFont, Brushes.Black, w_SpaceFive, y)
        y = y + lineheight
        e.Graphics.DrawString("core", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString(Format(f_max_c, " 0.00"), myFont, Brushes.Black, w_SpaceThree, y)
        e.Graphics.DrawString(Format(fv_max_c, " 0.00"), myFont, Brushes.Black, w_SpaceFive, y)

        y = y + lineheight
        e.Graphics.DrawString("doubler  ", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString(Format(f_max_d, " 0.00"), myFont, Brushes.Black, w_SpaceThree, y)
        e.Graphics.DrawString(Format(fv_max_d, " 0.00"), myFont, Brushes.Black, w_SpaceFive, y)
        ' The warning shares the doubler row's line, at the fourth column.
        If AnodeInAir Then
            e.Graphics.DrawString("ERROR ** ANODE ABOVE SURFACE", myFont, Brushes.Black, w_SpaceFour, y)
        End If

        y = e.MarginBounds.Bottom - 4 * lineheight
        e.Graphics.DrawString(General1.Footer1, myFont, Brushes.Black, e.MarginBounds.Left, y)
        y = y + lineheight
        e.Graphics.DrawString(General1.Footer2, myFont, Brushes.Black, e.MarginBounds.Left, y)
        y = y + lineheight
        e.Graphics.DrawString(General1.Footer3, myFont, Brushes.Black, e.MarginBounds.Left, y)

    End Sub
    ''' <summary>
    ''' Prints the fatigue inputs under the header, then starts the paginated wave table on the same
    ''' page.
    ''' </summary>
    Sub print_fatigue(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal y As Single)
        'prints the fatigue wave data, then the wave table
        'Set variables for column positions.
        Dim w_TabSize As Integer = CInt(e.MarginBounds.Width / 10)
        Dim Left_margin As Integer = e.MarginBounds.X
        Dim w_SpaceOne As Single = Left_margin + w_TabSize
        Dim w_SpaceTwo As Single = Left_margin + 2 * w_TabSize
        Dim w_SpaceThree As Single = Left_margin + 3 * w_TabSize
        Dim w_SpaceFour As Single = Left_margin + 4 * w_TabSize
        Dim w_SpaceFive As Single = Left_margin + 5 * w_TabSize
        Dim w_SpaceSix As Single = Left_margin + 6 * w_TabSize
        Dim w_SpaceSeven As Single = Left_margin + 7 * w_TabSize
        Dim w_SpaceEight As Single = Left_margin + 8 * w_TabSize
        Dim w_SpaceNine As Single = Left_margin + 9 * w_TabSize
        'Set the font
        Dim myFont, myFontb As System.Drawing.Font
        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim myPen2 As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        'set initial coordinates of printing
        Dim drawFont As New System.Drawing.Font("Arial", 8)
        Dim drawBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Red)
        Dim eraseBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' Set up the font to print.
        myFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        myFontb = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = myFont.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        ' Reset here; Print_fatigue_waves then sets it to 1 for its own stage.
        mPageNumber = 0
        ' The fatigue sheet shows the shared fatigue depth w_d(1).
        e.Graphics.DrawString("Depth below still water level (m) = " & CStr(w_d(1)), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Depth below anode             (m) = " & CStr(a_depth), myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Wave theory is ", myFont, Brushes.Black, Left_margin, y)
        If gWaveTheory = 1 Then
            e.Graphics.DrawString("Airy.", myFont, Brushes.Black, w_SpaceTwo, y)
        ElseIf gWaveTheory = 2 Then
            e.Graphics.DrawString("Stokes 5th.", myFont, Brushes.Black, w_SpaceTwo, y)
        Else
            e.Graphics.DrawString("not set.", myFont, Brushes.Black, w_SpaceTwo, y)
        End If
        y = y + lineheight
        e.Graphics.DrawString("Cd = " & CStr(Cd_f), myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString("Cm = " & CStr(Cm_f), myFont, Brushes.Black, w_SpaceTwo, y)
        e.Graphics.DrawString("Marine growth = " & CStr(a_growth) & " mm", myFont, Brushes.Black, w_SpaceFour, y)
        y = y + lineheight
        Dim vel_string As String = "Horizontal (u) velocity increase {1 + (Rtube/Rtotal)^2} = " & Format(vel_enhancement, "0.00")
        e.Graphics.DrawString(vel_string, myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Rtube  = radius of supporting tubular + marine growth.", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight
        e.Graphics.DrawString("Rtotal = distance from tubular Cl to anode Cl.", myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight * 2
        vel_string = "u and v are the horizontal and vertical particle velocities and accelerations."
        e.Graphics.DrawString(vel_string, myFont, Brushes.Black, Left_margin, y)
        y = y + lineheight

        Print_fatigue_waves(e, y)

    End Sub
    ''' <summary>
    ''' Draws the velocity and acceleration table from the saved row onward. On overflow it records
    ''' where to resume and requests another page; when the table is complete it goes straight on to
    ''' the damage table on the same page.
    ''' </summary>
    Private Sub Print_fatigue_waves(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal y As Single)
        'prints the wave velocities and accelerations table, over several pages if needed
        'Set variables for column positions.
        Static next_line As Short
        Dim w_TabSize As Integer = CInt(e.MarginBounds.Width / 10)
        Dim Left_margin As Integer = e.MarginBounds.X
        Dim w_SpaceOne As Single = Left_margin + w_TabSize
        Dim w_SpaceTwo As Single = Left_margin + 2 * w_TabSize
        Dim w_SpaceThree As Single = Left_margin + 3 * w_TabSize
        Dim w_SpaceFour As Single = Left_margin + 4 * w_TabSize
        Dim w_SpaceFive As Single = Left_margin + 5 * w_TabSize
        Dim w_SpaceSix As Single = Left_margin + 6 * w_TabSize
        Dim w_SpaceSeven As Single = Left_margin + 7 * w_TabSize
        Dim w_SpaceEight As Single = Left_margin + 8 * w_TabSize
        Dim w_SpaceNine As Single = Left_margin + 9 * w_TabSize
        'Set the font
        Dim myFont, myFontb As System.Drawing.Font
        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim myPen2 As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        'set initial coordinates of printing
        Dim drawFont As New System.Drawing.Font("Arial", 8)
        Dim drawBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Red)
        Dim eraseBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' Set up the font to print.
        myFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        myFontb = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = myFont.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        mPageNumber = 1
        Dim line_index As Short
        ' mPageCount 0 means a fresh table from row 1. Otherwise a continuation header is drawn,
        ' and rows resume 180 units down at next_line, which is Static so it survives between
        ' PrintPage events.
        If mPageCount = 0 Then
            line_index = 1
            next_line = 1
        Else
            line_index = next_line
            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If

        e.Graphics.DrawString("H (m)", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString("T (s)", myFont, Brushes.Black, w_SpaceOne, y)
        e.Graphics.DrawString("u (m/s)", myFont, Brushes.Black, w_SpaceTwo, y)
        e.Graphics.DrawString("v (m/s)", myFont, Brushes.Black, w_SpaceThree, y)
        e.Graphics.DrawString("u*(m/s2)", myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString("v*(m/s2)", myFont, Brushes.Black, w_SpaceFive, y)
        y = y + lineheight
        Dim i As Short
        For i = line_index To numb_waves
            ' Rows of zero height are skipped but still advance the index.
            If w_H(i) > 0 Then
                e.Graphics.DrawString(Format(w_H(i), "0.00"), myFont, Brushes.Black, Left_margin, y)
                e.Graphics.DrawString(Format(w_T(i), "0.00 "), myFont, Brushes.Black, w_SpaceOne, y)
                e.Graphics.DrawString(Format(u_vel(i), "0.000"), myFont, Brushes.Black, w_SpaceTwo, y)
                e.Graphics.DrawString(Format(v_vel(i), "0.000"), myFont, Brushes.Black, w_SpaceThree, y)
                e.Graphics.DrawString(Format(u_dot(i), "0.000"), myFont, Brushes.Black, w_SpaceFour, y)
                e.Graphics.DrawString(Format(v_dot(i), "0.000"), myFont, Brushes.Black, w_SpaceFive, y)
                y = y + lineheight
            End If
            ' A page break comes once y passes 90% of the bottom margin. next_line is i + 1, so
            ' the row already drawn is not repeated.
            If y >= 0.9 * e.MarginBounds.Bottom Then
                e.HasMorePages = True
                next_line = i + 1
                mPageCount = mPageCount + 1
                Exit Sub
            End If

        Next
        ' With the table done, mPageCount returns to 0 so the damage table starts at row 1.
        y = y + lineheight
        mPageCount = 0
        Print_fatigue_damage(e, y)
    End Sub
    ''' <summary>
    ''' Draws the stress-range and damage table from its own saved row onward, then the total
    ''' damages, pass/fail lines and an above-surface warning.
    ''' </summary>
    Private Sub Print_fatigue_damage(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal y As Single)
        'prints the stress range and damage table, over several pages if needed
        'Set variables for column positions.
        Static next_line As Short
        Dim w_TabSize As Integer = CInt(e.MarginBounds.Width / 10)
        Dim Left_margin As Integer = e.MarginBounds.X
        Dim w_SpaceOne As Single = Left_margin + w_TabSize
        Dim w_SpaceTwo As Single = Left_margin + 2 * w_TabSize
        Dim w_SpaceThree As Single = Left_margin + 3 * w_TabSize
        Dim w_SpaceFour As Single = Left_margin + 4 * w_TabSize
        Dim w_SpaceFive As Single = Left_margin + 5 * w_TabSize
        Dim w_SpaceSix As Single = Left_margin + 6 * w_TabSize
        Dim w_SpaceSeven As Single = Left_margin + 7 * w_TabSize
        Dim w_SpaceEight As Single = Left_margin + 8 * w_TabSize
        Dim w_SpaceNine As Single = Left_margin + 9 * w_TabSize
        'Set the font
        Dim myFont, myFontb As System.Drawing.Font
        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim myPen2 As New System.Drawing.Pen(System.Drawing.Color.Red, 1)
        'set initial coordinates of printing
        Dim drawFont As New System.Drawing.Font("Arial", 8)
        Dim drawBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Red)
        Dim eraseBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' Set up the font to print.
        myFont = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        myFontb = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        Dim lineheight As Single = myFont.GetHeight(e.Graphics)
        Dim pos As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim line_index As Short
        ' Same resume rule as the wave table, with its own Static next_line.
        If mPageCount = 0 Then
            line_index = 1
            next_line = 1
        Else
            line_index = next_line
            General1.PrintCalcSheetContinuationHeaderNET(e, False)
            y = 180
        End If
        mPageNumber = 2

        e.Graphics.DrawString("H (m)", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString("T (s)", myFont, Brushes.Black, w_SpaceOne, y)
        e.Graphics.DrawString("Sb", myFont, Brushes.Black, w_SpaceTwo, y)
        e.Graphics.DrawString("Sb", myFont, Brushes.Black, w_SpaceThree, y)
        e.Graphics.DrawString(" ", myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString("damage", myFont, Brushes.Black, w_SpaceFive, y)
        e.Graphics.DrawString("damage", myFont, Brushes.Black, w_SpaceSix, y)
        y = y + lineheight
        e.Graphics.DrawString("", myFont, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString("", myFont, Brushes.Black, w_SpaceOne, y)
        e.Graphics.DrawString("core", myFont, Brushes.Black, w_SpaceTwo, y)
        e.Graphics.DrawString("doubler", myFont, Brushes.Black, w_SpaceThree, y)
        e.Graphics.DrawString("occurr. ", myFont, Brushes.Black, w_SpaceFour, y)
        e.Graphics.DrawString("core", myFont, Brushes.Black, w_SpaceFive, y)
        e.Graphics.DrawString("doubler", myFont, Brushes.Black, w_SpaceSix, y)
        y = y + lineheight
        Dim i As Short
        For i = line_index To numb_waves
            If w_H(i) > 0 Then
                e.Graphics.DrawString(Format(w_H(i), "0.00"), myFont, Brushes.Black, Left_margin, y)
                e.Graphics.DrawString(Format(w_T(i), "0.00 "), myFont, Brushes.Black, w_SpaceOne, y)
                e.Graphics.DrawString(Format(S_b_c(i), "0.000"), myFont, Brushes.Black, w_SpaceTwo, y)
                e.Graphics.DrawString(Format(S_b_d(i), "0.000"), myFont, Brushes.Black, w_SpaceThree, y)
                e.Graphics.DrawString(Format(w_occur(i), "0"), myFont, Brushes.Black, w_SpaceFour, y)
                e.Graphics.DrawString(Format(w_damage_c(i), "0.000"), myFont, Brushes.Black, w_SpaceFive, y)
                e.Graphics.DrawString(Format(w_damage_d(i), "0.000"), myFont, Brushes.Black, w_SpaceSix, y)
                y = y + lineheight
            End If
            ' This table breaks at 85% of the bottom margin, leaving room for the totals.
            If y >= 0.85 * e.MarginBounds.Bottom Then
                e.HasMorePages = True
                next_line = i + 1
                mPageCount = mPageCount + 1
                Exit Sub
            End If

        Next
        ' All rows are printed; mPageCount 0 lets Print_Output advance to the footer page.
        mPageCount = 0
        y = y + lineheight * 2
        e.Graphics.DrawString("Total damage", myFontb, Brushes.Black, Left_margin, y)
        e.Graphics.DrawString(Format(damage_tot_c, "0.000"), myFont, Brushes.Black, w_SpaceFive, y)
        e.Graphics.DrawString(Format(damage_tot_d, "0.000"), myFont, Brushes.Black, w_SpaceSix, y)
        y = y + lineheight * 2
        ' The core passes when the summed damage is 1 or less.
        If damage_tot_c <= 1 Then
            e.Graphics.DrawString("Core to doubler/tubular connection (F2)- OK", myFontb, Brushes.Black, w_SpaceThree, y)
        Else
            e.Graphics.DrawString("Core to doubler/tubular connection (F2)- FAILS", myFont, Brushes.Black, w_SpaceThree, y)
        End If
        If z_doubler > 0 Then
            y = y + lineheight * 2
            If damage_tot_d <= 1 Then
                e.Graphics.DrawString("Doubler to tubular connection     (W) - OK", myFontb, Brushes.Black, w_SpaceThree, y)
            Else
                e.Graphics.DrawString("Doubler to tubular connection     (W) - FAILS", myFont, Brushes.Black, w_SpaceThree, y)
            End If
        End If
        y = y + lineheight
        If AnodeInAir Then
            e.Graphics.DrawString("ERROR ** ANODE ABOVE SURFACE", myFont, Brushes.Black, w_SpaceThree, y)
        End If

    End Sub
    ''' <summary>
    ''' Punching-shear check of the core wall on the chord. It takes axial, in-plane and
    ''' out-of-plane brace stresses, forms allowable stresses from Q factors, caps them at 0.4 Fy x
    ''' Allow_SF, and returns interaction ratios through ir2 to ir5, each capped at 99.
    ''' </summary>
    Public Sub Punch_check(ByVal bracefa As Double, ByVal bracefip As Double, ByVal bracefop As Double, ByRef ir2 As Double, ByRef ir3 As Double, ByRef ir4 As Double, ByRef ir5 As Double)

        'Thin walled chord (stress and shear in brace )
        'use a limit on stress = .4 Fy
        Dim C1 As Double
        Dim YBeta As Double
        Dim yq1 As Double
        Dim yqip As Double
        Dim yqop As Double
        Dim YQP As Double
        Dim fb1 As Double
        Dim fbip As Double
        Dim fbop As Double
        Dim QQ As Double
        Dim C As Double
        ' The outputs get starting values before any calculation.
        ir2 = 2
        ir3 = 0
        ir4 = 0
        ir5 = 0
        Dim alfa As Double
        Dim beta As Double
        Dim GAMA As Double
        Dim beta_p As Double
        Dim beta_lap As Double
        Dim beta_teep As Double
        Dim QLAP As Double
        Dim QTEEP As Double

        ' alfa = a_T1 / c_tw, beta = a_D1 / c_dia and GAMA = c_dia / (2 c_tw); the brace stresses
        ' are scaled by alfa.
        alfa = a_T1 / c_tw
        beta = a_D1 / c_dia
        GAMA = c_dia / (2 * c_tw)
        beta_p = alfa * bracefa
        beta_lap = alfa * bracefip
        beta_teep = alfa * bracefop
        'strength reduction factor
        '    eg	13 Yqip(1)=1-(0.41+7*BT)*BI1*BT*QF(1)*GAMA**.2/BII1
        '    eg	14 Yqop(1)=1-(0.06+10*BT)*BO1*BT*QF(1)*GAMA**.2/BOO1
        'in plane and out of plane flexibility factors
        QQ = 1 - 0.03 * GAMA * chord_A ^ 2
        ' The reduction factors fall as GAMA x chord_A² rises. With GAMA 20 and chord_A 0.5: QQ =
        ' 0.85, QLAP = 0.775 and QTEEP = 0.895.
        QLAP = 1 - 0.045 * GAMA * chord_A ^ 2
        QTEEP = 1 - 0.021 * GAMA * chord_A ^ 2
        'chord ovalisation interpolation function
        If beta <= 0.6 Then
            ' C1 is 1 up to beta 0.6, and 0.3 / (beta (1 - 0.833 beta)) above that; beta 0.8 gives
            ' about 1.124.
            C1 = 1
        Else
            C1 = 0.3 / (beta * (1 - 0.833 * beta))
        End If
        'ovality of chord ignored here
        YBeta = 0
        ' With YBeta at 0, both branches give yq1 = 1.8, so the floor of 1 does not act.
        If GAMA <= 20 Then
            yq1 = 1.8 - 0.1 * YBeta / c_tw
        Else
            yq1 = 1.8 - 4 * YBeta / c_dia
        End If
        If yq1 < 1 Then
            yq1 = 1
        End If
        ' The Q factors rise as beta falls: beta 0.5 gives yqip 1.5, yqop 5.06 and YQP 2.71 x C1.
        yqip = 1.1 + 0.2 / beta
        yqop = 3.72 + 0.67 / beta
        YQP = (1.37 + 0.67 / beta) * C1
        ' Allowables in MPa: Q factor x reduction factor x c_Fy x Allow_SF / (0.6 GAMA).
        fb1 = yqip * QQ * c_Fy * Allow_SF / (0.6 * GAMA)
        fbip = yqop * QLAP * c_Fy * Allow_SF / (0.6 * GAMA)
        fbop = YQP * QTEEP * c_Fy * Allow_SF / (0.6 * GAMA)
        ' Cap of 0.4 Fy x Allow_SF; Fy 355 and Allow_SF 1.33 give 188.86 MPa.
        C = 0.4 * c_Fy * Allow_SF
        If fb1 > C Then
            fb1 = C
        End If
        If fbip > C Then
            fbip = C
        End If
        If fbop > C Then
            fbop = C
        End If
        ' A negative reduction factor gives a large sentinel ratio, which is trimmed to 99 below.
        If QLAP < 0 Then
            ir2 = 99.9
        Else
            ir2 = (beta_lap / fbip) ^ 2
        End If
        If QTEEP < 0 Then
            ir3 = 99.99
        Else
            ir3 = (beta_teep / fbop) ^ 2
        End If
        '      'bending and compression
        Dim ir As Double
        ' The combined bending ratio is the square root of the sum of the two squared ratios.
        ir = Math.Sqrt(ir2 + ir3)
        If ir > 1 Then
            ir4 = Math.Abs(beta_p / fb1)
            ir5 = ir
        Else
            ir4 = Math.Abs(beta_p / fb1)
            ' For ir up to 1, atan(ir / sqrt(1 - ir²)) equals asin(ir), so ir5 = (2/PI) asin(ir)
            ' and runs from 0 to 1. Above 1, ir5 is ir itself.
            ir5 = 2 / Math.PI * System.Math.Atan(ir / Math.Sqrt(-ir * ir + 1))
        End If

        ' Every ratio is capped at 99.
        If ir2 > 99 Then
            ir2 = 99
        End If
        If ir3 > 99 Then
            ir3 = 99
        End If
        If ir4 > 99 Then
            ir4 = 99
        End If
        If ir5 > 99 Then
            ir5 = 99
        End If

    End Sub
    ''' <summary>
    ''' Re-creates the derived per-wave arrays at the current numb_waves, zeroing them; the input
    ''' arrays w_H, w_T, w_d and w_occur are left as they are.
    ''' </summary>
    Public Sub Redim_sec_arrays()
        'change end value of numb waves (upper bound of array)
        ReDim u_vel(numb_waves)
        ReDim v_vel(numb_waves)
        ReDim u_dot(numb_waves)
        ReDim v_dot(numb_waves)
        ReDim u_Y(numb_waves)
        ReDim v_Y(numb_waves)
        ReDim u_dot_Y(numb_waves)
        ReDim v_dot_Y(numb_waves)
        ReDim F_u(numb_waves)
        ReDim F_v(numb_waves)
        ReDim S_b_c(numb_waves)
        ReDim S_b_d(numb_waves)
        ReDim w_damage_c(numb_waves)
        ReDim w_damage_d(numb_waves)

    End Sub
    ''' <summary>
    ''' Chooses Airy or Stokes 5th from H/gT² and d/gT² after checking breaking and solution limits.
    ''' The first limit exceeded is reported in the loading error label, and wave_error is set.
    ''' </summary>
    Public Sub wave_theory_nu(ByVal h As Double, ByVal w_period As Double, ByVal D As Double)

        'select wave theory from H/gT2 and d/gT2, checking breaking limits
        Dim d_gt2 As Double
        Dim h_gt2 As Double
        h_gt2 = h / (gGravity * w_period * w_period)
        d_gt2 = D / (gGravity * w_period * w_period)

        wave_error = False
        With frm_struct
            .DisplayError(.lbl_error_L, "CLEAR")
            ' Limits are tested in order, so only the first one exceeded is reported and no theory
            ' is chosen.
            If h_gt2 > 0.025 Then
                .DisplayError(.lbl_error_L, "H/gT2 > 0.025, deep water breaking limit")
                wave_error = True
            ElseIf h / D > 0.78 Then
                .DisplayError(.lbl_error_L, "H/d > 0.78, breaking limit")
                wave_error = True
            ElseIf d_gt2 > 1 Then
                .DisplayError(.lbl_error_L, "d/gT2 > 1, no solution")
                wave_error = True

            Else

                ' Example: H 10 m, T 12 s, d 50 m gives gT² = 1412.2, H/gT² = 0.00708 and d/gT² =
                ' 0.0354. All limits hold and d/gT² is at most 0.04, so H/gT² is compared with
                ' 0.033 x 0.0354 = 0.00117. Since 0.00708 is larger, Stokes 5th (2) is chosen.
                If d_gt2 <= 0.04 Then
                    If h_gt2 <= 0.033 * d_gt2 Then
                        gWaveTheory = 1 '  "Airy"
                    Else
                        gWaveTheory = 2 '  Stokes "Fifth"
                    End If

                ElseIf d_gt2 > 0.04 Then

                    If h_gt2 <= 0.0013 + 0.0117 * (d_gt2 - 0.04) Then
                        gWaveTheory = 1
                    Else
                        gWaveTheory = 2
                    End If
                End If
            End If
        End With
    End Sub
End Module
