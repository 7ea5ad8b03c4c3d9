' Shows or hides the error and warning list boxes on the main form, along with their captions.
' Passing the text "CLEAR" hides and empties a list, and any other text appends one line and makes
' the list visible, so clearing and then adding restores the display.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars

Partial Friend Class cApiLrfdRunUS

#Region "UI Routines"
    ''''''''''''''''''''''''''
    ''Title   : DisplayListError
    ''Purpose : to Display or clear ErrorList
    ''Created : 2012.09.11
    ''Modified: 2014.01.29
    ''''''''''''''''''''''''''
    Private Sub DisplayListError(ByRef lst As ListBox, ByRef txt As String)
        With lst
            ' UCase makes the match case-insensitive, so "clear" or "Clear" also empties the list,
            ' and such text can never be shown as a message.
            If UCase(txt) = "CLEAR" Then
                frmMain.lbl_lstErrors.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.lbl_lstErrors.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                ' Each call appends without removing earlier lines, so messages pile up until the
                ' next CLEAR.
                .Items.Add(txt)
            End If
        End With
    End Sub


    ''''''''''''''''''''''''''
    ''Title   : DisplayListWarning
    ''Purpose : to Display or clear WarningList
    ''Created : 2012.09.11
    ''Modified: 2014.01.29
    ''''''''''''''''''''''''''
    Private Sub DisplayListWarning(ByRef lst As ListBox, ByRef txt As String)
        With lst
            ' Same rule as DisplayListError, but it drives the warnings caption instead.
            If UCase(txt) = "CLEAR" Then
                frmMain.Lbl_LstWarnings.Visible = False
                .BackColor = System.Drawing.SystemColors.Control
                .Visible = False
                .Items.Clear()
            Else
                frmMain.Lbl_LstWarnings.Visible = True
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub

#End Region

End Class
