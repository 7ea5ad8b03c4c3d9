Option Strict Off
Option Explicit On

' The shape filter buttons beside cmdShape_I and the "Multi" continuous beam button, as in the
' sibling programs' main forms (004/005 frmMain).
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmdShape_C_Click(ByVal Eventsender As System.Object, ByVal Eventargs As System.EventArgs) Handles cmdShape_C.Click
        'Load all the C beam sections only
        Dim SectionCount As Integer
        SectionCount = LoadSectionsListBoxByShape("[", lstSections, mReverseOrder)
        If SectionCount = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Shape not found")
            Exit Sub
        End If
        mSelectedShape = "["
    End Sub
    Private Sub cmdShape_RHS_Click(ByVal Eventsender As System.Object, ByVal Eventargs As System.EventArgs) Handles cmdShape_RHS.Click
        'Load all the RHS sections only
        Dim SectionCount As Integer
        SectionCount = LoadSectionsListBoxByShape("[]", lstSections, mReverseOrder)
        If SectionCount = 0 Then
            MsgBox("No RHS/HSS shape sections found.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Shape not found")
            Exit Sub
        End If
        mSelectedShape = "[]"
    End Sub
    Private Sub cmdShape_CHS_Click(ByVal Eventsender As System.Object, ByVal Eventargs As System.EventArgs) Handles cmdShape_CHS.Click
        'Load all the CHS sections only
        Dim SectionCount As Integer
        SectionCount = LoadSectionsListBoxByShape("O", lstSections, mReverseOrder)
        If SectionCount = 0 Then
            MsgBox("No CHS/Pipe shape sections found.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Shape not found")
            Exit Sub
        End If
        mSelectedShape = "O"
    End Sub
    Private Sub cmdShape_All_Click(ByVal Eventsender As System.Object, ByVal Eventargs As System.EventArgs) Handles cmdShape_All.Click
        'Load all the sections
        Dim SectionCount As Integer
        SectionCount = LoadSectionsListBoxByShape("ALL", lstSections, mReverseOrder)
        If SectionCount = 0 Then
            MsgBox("No sections found.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Shape not found")
            Exit Sub
        End If
        mSelectedShape = "ALL"
    End Sub
    Private Sub cmdShape_reverse_Click(ByVal Eventsender As System.Object, ByVal Eventargs As System.EventArgs) Handles cmdShape_reverse.Click
        'Reload the selected shape sections in reverse order
        mReverseOrder = Not mReverseOrder
        LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)
    End Sub
    Private Sub cmdContinuousBeam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContinuousBeam.Click
        'Show the span analysis form
        Dim frm As New frmSpanAnalysis
        With frm
            .Show()
            .cmdUseMomentValue.Visible = True  'true sets moment request
            .cmdUseShearValue.Visible = True   'false hides shear request
            .IsCalledFromExe = True
            .CallingForm = Me
            If mLoadUnits = "US" Then
                .Units = "US"
            Else
                .Units = "SI"
            End If
        End With
    End Sub
End Class
