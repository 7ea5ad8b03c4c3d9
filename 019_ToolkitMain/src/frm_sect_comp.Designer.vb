Partial Class frm_sect_comp
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'Cet appel est requis par Windows Form Designer.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False

        'Ajoutez du code d'initialisation après l'appel à InitializeComponent

    End Sub

    'La méthode substituée Dispose permet de nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try

    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Dim IsInitializing As Boolean

    'Déclaration des variables de la section composite
    Private mPi As Single = 3.1415927F

End Class
