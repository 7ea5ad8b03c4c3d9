Partial Friend Class frm2DResults
    Inherits System.Windows.Forms.Form

#Region "Properties"
    ''' <summary>
    ''' These angle properties return fields held by the form, not the text boxes. Callers therefore
    ''' get a Single, never raw text. How and when each field is updated from its box is decided
    ''' elsewhere in this form.
    ''' </summary>
    Public ReadOnly Property RotatedTextAngleForces As Single
        Get
            ' report back the main user's value
            Return mRotatedTextAngleForces
        End Get
    End Property
    Public ReadOnly Property RotatedTextAngleMemberLoads As Single
        Get
            ' report back the main user's value
            Return mRotatedTextAngleMemberLoads
        End Get
    End Property
    Public ReadOnly Property RotatedTextNodeDisplacements As Single
        Get
            ' report back the main user's value
            Return mRotatedTextNodeDisplacements
        End Get
    End Property
    Public ReadOnly Property RotatedTextMemberDesc As Single
        Get
            ' report back the main user's value
            Return mRotatedTextMemberDesc
        End Get
    End Property
    ''' <summary>
    ''' Unlike the angle properties, this reads the option control itself on every call. It reflects
    ''' the option as currently shown, not a value stored earlier.
    ''' </summary>
    Public ReadOnly Property MemberDescParallel As Boolean
        Get
            Return optMemberDescParallel.Checked
        End Get
    End Property
    ''' <summary>
    ''' Returns mFontHeight unchanged under a size name. Callers receive that height value as is,
    ''' with no conversion here.
    ''' </summary>
    Public ReadOnly Property FontSizePlots As Single
        Get
            Return mFontHeight
        End Get
    End Property
#End Region

End Class
