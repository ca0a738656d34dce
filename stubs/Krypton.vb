' Stand-in for the Krypton Toolkit (ComponentFactory.Krypton.Toolkit), which no registry here serves:
' plain WinForms controls with only the members that DeskMorph's form uses. Palettes are kept, not drawn.

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        SparkleBlue
    End Enum

    Public Enum LabelStyle
        NormalPanel
    End Enum

    ' The content of a button or check box; its Text is the owner's Text.
    Public Class ContentValues
        Private ReadOnly owner As Control

        Public Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        Public Property Text() As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    Public Class KryptonForm
        Inherits Form
        Public Property PaletteMode As PaletteMode
        Public Property TextExtra As String
    End Class

    Public Class KryptonButton
        Inherits Button
        Public Property PaletteMode As PaletteMode
        Public ReadOnly Property Values As New ContentValues(Me)
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox
        Public Property PaletteMode As PaletteMode
        Public Property LabelStyle As LabelStyle
        Public ReadOnly Property Values As New ContentValues(Me)
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements System.ComponentModel.ISupportInitialize
        Public Property PaletteMode As PaletteMode

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class

    Public Class KryptonTextBox
        Inherits TextBox
        Public Property PaletteMode As PaletteMode
    End Class

End Namespace
