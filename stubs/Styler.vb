' Stand-in for Styler's progress bar, which no registry here serves: a WinForms ProgressBar that
' accepts the transparent BackColor the designer sets, with the Theme that DeskMorph's form uses.

Namespace Styler

    Public Enum ProgressBarTheme
        Blue
    End Enum

    Public Class ProgressBar
        Inherits System.Windows.Forms.ProgressBar
        Public Property Theme As ProgressBarTheme

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub
    End Class

End Namespace
