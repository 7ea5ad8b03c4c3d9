Imports System.Runtime.CompilerServices

''' <summary>
''' The section lists of this program call LoadSectionsComboBoxByShape with a fourth argument:
''' True selects the first section of the reloaded list (as the three-argument form always does,
''' raising the list's selection-change event), False leaves the list with nothing selected so the
''' caller can show its own prompt.
''' </summary>
Module modSectionListSelect

    <Extension()>
    Public Function LoadSectionsComboBoxByShape(ByVal data As cSectionPropertiesData, ByVal shape As String, ByVal cbobox As ComboBox, ByVal ReverseOrder As Boolean, ByVal SelectFirst As Boolean) As Integer
        Dim count As Integer = data.LoadSectionsComboBoxByShape(shape, cbobox, ReverseOrder)
        If Not SelectFirst AndAlso count > 0 Then cbobox.SelectedIndex = -1
        Return count
    End Function
End Module
